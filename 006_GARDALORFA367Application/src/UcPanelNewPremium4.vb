Partial Public Class UcPanelNewPremium
    Inherits System.Windows.Forms.UserControl

End Class
