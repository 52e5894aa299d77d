' Declares the designer-managed part of a Windows Forms form. It holds DevExpress spin and text
' editors, labels, check boxes and a copy button, plus private state: a license object, a
' dictionary of GebuehrenController instances keyed by WelcheGebuehrEnum, two DataTables and
' matching DataRowView fields. Dispose releases the designer component container before disposing
' the base form. No field is assigned here, so each one starts as Nothing, False or zero until
' other parts of the class set it.
Imports System.ComponentModel
Imports DevExpress.Spreadsheet
Imports DevExpress.Utils.CommonDialogs
Imports DevExpress.XtraSpreadsheet.Commands
Imports GARDALOR.Common
Imports GARDALOR.Recht.Api
Imports GARDALOR.Recht.Common
Imports GARDALOR.Recht.Gebuehren
Imports GARDALOR.Recht.Gebuehren.RVG
Imports GARDALOR.Toolbox.Base
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmGebuehrenErfassen
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the component
        ' container throws.
        Try
            ' When disposing is False the call comes from finalization, and managed components
            ' must not be touched then. A Nothing container means no components were ever added.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses elsewhere in the partial class bind to these controls'
    ''' events. Reassigning a field moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents spinVerfahrensGebühr As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents SpinGeschäftsgebühr As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents SpinAuslagenpauschale As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtStrwGeschäftsgebühr As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtStrwVerfahrensGebühr As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtStrwAnrechnungVerfahrensgebühr As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtStrwErhöhungsGebühr As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtStrwTerminsgebühr As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtStrwAnrechnungGeschäftsgebühr As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtStrwAuslagenpauschale As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtStreitwert As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents lblSummeNetto As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents lblUmsatzSteuer As Label
    Friend WithEvents spinMwSt As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents chkMwSt As CheckBox
    Friend WithEvents txtStrwEinigungsGebühr As DevExpress.XtraEditors.TextEdit
    Friend WithEvents spinEinigungsGebühr As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents lblEinigungsGebühr As Label
    Friend WithEvents chkEinigungsGebühr As CheckBox
    Friend WithEvents Label18 As Label
    Friend WithEvents numGerichtsGebuehrFaktor As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents btnCopySheet As DevExpress.XtraEditors.SimpleButton

    Private _LicenseObject As LicenseCheck.License
    Private _Initialize As Boolean

    ''' <summary>
    ''' Being a Dictionary, it holds at most one GebuehrenController per WelcheGebuehrEnum value.
    ''' Adding a duplicate key with Add throws.
    ''' </summary>
    Private _dictController As Dictionary(Of WelcheGebuehrEnum, GebuehrenController)
    Private dtAnwaltsGebuehren As DataTable
    Private dtAnrechnung As DataTable
    Private _InstanzController As GebuehrenController.InstanzController

    Private _justShow As Boolean
    Private _StartCount As Integer
    Private _drvGebuehr As DataRowView
    Private _drvAnrechnung As DataRowView
End Class
