Partial Class dxMain
    Inherits DevExpress.XtraBars.FluentDesignSystem.FluentDesignForm

End Class
