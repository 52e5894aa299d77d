Partial Class dxMain
    Inherits DevExpress.XtraBars.FluentDesignSystem.FluentDesignForm

    ''' <summary>
    ''' Declared WithEvents so methods with a Handles clause receive this menu item's events.
    ''' </summary>
    Friend WithEvents MenuHilfeStefanSolremexEDVBeratungImInternetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
