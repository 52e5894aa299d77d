' Installer component run by installation tools, which call its lifecycle overrides in turn. Each
' override writes debug log lines and calls Test with an event tag. Test builds a URL from baseL,
' an install or uninstall action, the optional user code from the settings, the application
' version and the tag, then sends a GET request with a short timeout. Every error there is
' ignored, so reporting never stops or fails the setup.
Imports System.ComponentModel
Imports System.Configuration.Install
Imports System.Security.Permissions
Imports GARDALOR.FA367.Toolbox.LogTools
Imports GARDALOR.FA367.Toolbox.globals
Imports GARDALOR.FA367.Toolbox.GlobalConfig
Imports System.Net

''' <summary>
''' RunInstaller(True) marks this class to be created and run by installer tools such as InstallUtil
''' or setup custom actions.
''' </summary>
<RunInstaller(True)> _
Public Class beltenixInstaller
    Inherits System.Configuration.Install.Installer

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The components container is disposed only on explicit disposal; the Finally makes
            ' base disposal run even if that throws.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    <SecurityPermission(SecurityAction.Demand)> _
    Public Overrides Sub Install(ByVal stateSaver As System.Collections.IDictionary)
        ' The report is sent before the base Install, so it goes out even if the base step then
        ' fails.
        LogMessage("beltenixInstaller: Install", "", LogLevelEnum.Debug, LogLevelEnum.None)
        Test("Install")
        MyBase.Install(stateSaver)
        LogMessage("beltenixInstaller: Install Done", "", LogLevelEnum.Debug, LogLevelEnum.None)
    End Sub

    <SecurityPermission(SecurityAction.Demand)> _
    Public Overrides Sub Commit(ByVal savedState As IDictionary)
        ' The base Commit runs first, and the two reports after it cannot keep the commit from
        ' finishing.
        MyBase.Commit(savedState)
        LogMessage("beltenixInstaller: Commit", "", LogLevelEnum.Debug, LogLevelEnum.None)
        Try
            Test("Commit")
            Test("KEIN-AUTOSTART-BEIM-UPDATE")
        Catch ex As Exception
        End Try

        LogMessage("beltenixInstaller: Commit Done", "", LogLevelEnum.Debug, LogLevelEnum.None)
    End Sub


    <SecurityPermission(SecurityAction.Demand)> _
    Public Overrides Sub Rollback(ByVal savedState As IDictionary)
        LogMessage("beltenixInstaller: Rollback", "", LogLevelEnum.Debug, LogLevelEnum.None)
        ' The base rollback completes before the report is sent.
        MyBase.Rollback(savedState)
        Test("Rollback")

    End Sub

    <SecurityPermission(SecurityAction.Demand)> _
    Public Overrides Sub Uninstall(ByVal savedState As IDictionary)
        LogMessage("beltenixInstaller: Uninstall", "", LogLevelEnum.Debug, LogLevelEnum.None)
        MyBase.Uninstall(savedState)
        ' "Uninstall" is the only tag that selects the SYNELIN-Uninstall action; every other
        ' non-empty tag is reported as SYNELIN-Install with the tag appended.
        Test("Uninstall")
    End Sub

    Protected Overrides Sub OnAfterInstall(savedState As IDictionary)
        LogMessage("beltenixInstaller: OnAfterInstall", "", LogLevelEnum.Debug, LogLevelEnum.None)
        MyBase.OnAfterInstall(savedState)
        ' The report follows the base handler, so it is sent after any AfterInstall event handlers
        ' have run.
        Test("AfterInstall")

    End Sub

    'Only to track Install-Time ...
    Private Shared Sub Test(Optional ByVal Zusatz As String = "")
        ' Declared outside the Try so that the response stream can still be closed once the
        ' request part has finished or failed.
        Dim Response As HttpWebResponse = Nothing
        Dim URL As String = ""
        Try
            If Zusatz = "" Then
                Try
                    ' Reading the settings is guarded, so if UserCode cannot be read the URL is
                    ' built without a code part.
                    If My.Settings.UserCode <> "" Then
                        URL = baseL + "SYNELIN-Install&code=" + My.Settings.UserCode + "&ver=" + My.Application.Info.Version.ToString
                    Else
                        URL = baseL + "SYNELIN-Install&ver=" + My.Application.Info.Version.ToString
                    End If
                Catch ex As Exception
                    URL = baseL + "SYNELIN-Install&ver=" + My.Application.Info.Version.ToString
                End Try

            ElseIf Zusatz = "Uninstall" Then
                Try
                    If My.Settings.UserCode <> "" Then
                        URL = baseL + "SYNELIN-Uninstall&code=" + My.Settings.UserCode + "&ver=" + My.Application.Info.Version.ToString
                    Else
                        URL = baseL + "SYNELIN-Uninstall&ver=" + My.Application.Info.Version.ToString
                    End If
                Catch ex As Exception
                    URL = baseL + "SYNELIN-Uninstall&ver=" + My.Application.Info.Version.ToString
                End Try
            ElseIf Zusatz <> "" Then
                Try
                    If My.Settings.UserCode <> "" Then
                        URL = baseL + "SYNELIN-Install&code=" + My.Settings.UserCode + "&ver=" + My.Application.Info.Version.ToString + "_" + Zusatz + "__EXEC__"
                    Else
                        URL = baseL + "SYNELIN-Install&ver=" + My.Application.Info.Version.ToString + "_" + Zusatz + "__EXEC__"
                    End If
                Catch ex As Exception
                    URL = baseL + "SYNELIN-Install&ver=" + My.Application.Info.Version.ToString + "_" + Zusatz + "__EXEC__"
                End Try
            End If

            Dim r As Net.HttpWebRequest = WebRequest.Create(URL)
            ' A timeout of 500 ms bounds how long setup waits; a timeout raises an exception that
            ' the outer Catch absorbs.
            r.Timeout = 500
            Response = r.GetResponse()


        Catch ex As Exception
            'Nichts machen!
        End Try
        Try
            ' If the request failed, Response is Nothing and this call throws into the empty
            ' Catch; otherwise closing the stream releases the connection.
            Response.GetResponseStream().Close()
        Catch ex As Exception
        End Try

    End Sub

End Class
