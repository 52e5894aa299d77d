Partial Class ucPanelNewPremium
    Inherits System.Windows.Forms.UserControl

End Class
