' Builds the designer's controls on construction and releases the designer's component container
' on disposal, before the base control cleans up.
Option Explicit On
Option Strict On

Imports GARDALOR.FA367.Base
Imports DevExpress.Data
Imports DevExpress.Printing

Partial Public Class ucPanelNewPremium
    Inherits System.Windows.Forms.UserControl

    'Wird vom Windows Form-Designer benötigt.

    Private Property CreateSummaries As Boolean = True

    Public Sub New()
        InitializeComponent()
    End Sub

    'UserControl überschreibt den Löschvorgang, um Komponenten zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Skipped on the finalizer path (disposing False) and when no container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In Finally, so base cleanup still runs if releasing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
