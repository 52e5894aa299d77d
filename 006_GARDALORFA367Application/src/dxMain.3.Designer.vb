Option Strict On
Option Explicit On

Partial Class dxMain
    Inherits DevExpress.XtraBars.FluentDesignSystem.FluentDesignForm

End Class
