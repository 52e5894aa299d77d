' Shared helpers for the application: text normalization for name comparisons, fixed choice lists
' for combo boxes, row access and coloring for WinForms and DevExpress grids, and fire-and-forget
' HTTP calls to a remote service. Log cleans an error message and passes it to Test as the URL
' suffix. Test and Test2 each build a URL from Toolbox.globals.baseL, a license string assembled
' by LicenseTest, an optional user code and the application version, then send a request with a
' short timeout. Every network exception is swallowed, so callers never see failures. The only
' shared state they read is My.Settings, My.Forms and the application license.
Imports System.Globalization
Imports System.Net
Imports System.Text
Imports GARDALOR.FA367.Toolbox
Imports GARDALOR.Recht.Api
Imports DevExpress.XtraGrid.Views.Grid
Imports DocServerMy = GARDALOR.FA367.Application.My

Public Class Tools
  ''' <summary>
  ''' Returns "" for Nothing or empty input. Otherwise it lowercases, turns umlauts into two
  ''' letters, drops accents and removes separators, so "Müller-Lüdenscheid (Süd)" becomes
  ''' "muellerluedenscheidsued" and "José" becomes "jose".
  ''' </summary>
  Public Shared Function CleanString(ByVal input As String) As String
    If String.IsNullOrEmpty(input) Then
      Return String.Empty
    End If

    ' Umlauts must be replaced before FormD decomposition, because decomposition splits "ä" into
    ' "a" plus a combining mark and the next step would drop the mark, giving "a" instead of "ae".
    Dim decomposed = input.ToLower.Replace("ä", "ae").Replace("ö", "oe").Replace("ü", "ue").Normalize(NormalizationForm.FormD)
    ' FormD leaves accented letters such as "é" as a base letter followed by a NonSpacingMark, so
    ' filtering these marks keeps only the base letters.
    Dim withoutMarks = decomposed.Where(Function(c) Char.GetUnicodeCategory(c) <> UnicodeCategory.NonSpacingMark)
    Dim cleaned As String = New String(withoutMarks.ToArray())

    ' Removes spaces, hyphens, commas, semicolons, slashes and parentheses, so "Meier-Schulz,
    ' Anna" and "meier schulz anna" both give "meierschulzanna". Periods and other punctuation are
    ' kept.
    Return cleaned.ToLower.Replace("ä", "ae").Replace("ö", "oe").Replace("ü", "ue").Replace("ß", "ss").Replace(" ", "").Replace("-", "").Replace(",", "").Replace(";", "").Replace("/", "").Replace("(", "").Replace(")", "").ToLower
  End Function

  ''' <summary>
  ''' Plain holder that pairs a Version with an optional date and a release-notes URL. It has no
  ''' behavior of its own.
  ''' </summary>
  Public Class VersionDate
    Public Version As Version
    Public datum As Date?
    Public RealeaseNotesUrl As String
  End Class

#Region "ComboBoxen füllen"

  ''' <summary>
  ''' Clear runs first so repeated calls do not duplicate entries. The leading empty entry lets the
  ''' user choose no title.
  ''' </summary>
  Public Shared Sub LoadTitel(ByVal cbo As ComboBox)
    With cbo.Items
      .Clear()
      .Add("")
      .Add("Dr.")
      .Add("Prof.")
      .Add("Prof. Dr.")
      .Add("Prof. Dr. Dr.")
    End With
  End Sub

  Public Shared Sub LoadAnrede(ByVal cbo As ComboBox)
    With cbo.Items
      .Clear()
      .Add("")
      .Add("Herr")
      .Add("Frau")
      .Add("Firma")
    End With

  End Sub

  ''' <summary>
  ''' Unlike the title and salutation lists, there is no empty entry, so index 0 is always "D".
  ''' </summary>
  Public Shared Sub LoadCboCountries(ByRef cbo As ComboBox)
    With cbo.Items
      .Clear()
      .Add("D")
      .Add("A")
      .Add("CZ")
      .Add("DK")
      .Add("EE")
      .Add("ES")
      .Add("F")
      .Add("FIN")
      .Add("GB")
      .Add("HU")
      .Add("IS")
      .Add("P")
      .Add("L")
      .Add("LT")
      .Add("LV")
      .Add("NO")
      .Add("PL")
      .Add("RO")
      .Add("SI")
    End With
  End Sub

#End Region

End Class

Partial Public Class Tools
  ''' <summary>
  ''' Loggt die Übergabe an AppInsights.
  ''' </summary>
  ''' <param name="Fehlermeldung">Zu loggender Inhalt.</param>
  Public Shared Sub Log(ByVal Fehlermeldung As String)
    ' The message ends up inside the update service URL, so separators and quotes are removed and
    ' spaces become underscores. Example: "Datei fehlt, C:\a" becomes "Datei_fehlt_C:a" before
    ' URL encoding.
    Dim Meldung = Replace(Fehlermeldung, " ", "_")
    Meldung = Replace(Meldung, ",", "")
    Meldung = Replace(Meldung, ";", "")
    Meldung = Replace(Meldung, "/", "")
    Meldung = Replace(Meldung, "\", "")
    Meldung = Replace(Meldung, """", "")
    Meldung = System.Net.WebUtility.UrlEncode(Meldung)
    ' The result becomes Test's Zusatz argument, so it is appended right after the version value
    ' in the request URL.
    Tools.Test("_" & My.User.Name & "__ERR__" & Meldung)
  End Sub

  ''' <summary>
  ''' Only Nothing is mapped to "". Any other string, including "", is returned unchanged.
  ''' </summary>
  Friend Shared Function SafeString(ByVal NullableString As String) As String
    If NullableString Is Nothing Then
      Return ""
    Else
      Return NullableString
    End If
  End Function
End Class

Partial Public Class Tools

  ''' <summary>
  ''' The function name serves as the result variable, so an empty selection returns an empty list.
  ''' Rows whose DataBoundItem is not a DataRowView, or is Nothing, throw inside the Try and are
  ''' skipped without notice.
  ''' </summary>
  Public Shared Function GetSelected(ByVal dataGridView As DataGridView) As List(Of DataRow)

    GetSelected = New List(Of DataRow)

    If dataGridView.SelectedRows Is Nothing OrElse dataGridView.SelectedRows.Count = 0 Then
      Return GetSelected
    End If

    For Each DataGridViewRow As DataGridViewRow In dataGridView.SelectedRows
      Dim dataRow As DataRow = Nothing
      Try
        dataRow = DirectCast(DirectCast(DataGridViewRow.DataBoundItem, DataRowView).Row, DataRow)
      Catch ex As Exception

      End Try

      If dataRow IsNot Nothing Then
        GetSelected.Add(dataRow)
      End If
    Next
  End Function

  ''' <summary>
  ''' Reads the focused CurrentRow rather than the selection, and returns Nothing when there is
  ''' none. Unlike GetSelected, it throws if the bound item is not a DataRowView.
  ''' </summary>
  Public Shared Function GetFirstSelectedDataRow(ByVal dataGridView As DataGridView) As DataRow

    If dataGridView.CurrentRow Is Nothing Then
      Return Nothing
    Else
      Return DirectCast(DirectCast(dataGridView.CurrentRow.DataBoundItem, DataRowView).Row, DataRow)
    End If

  End Function
End Class

Partial Public Class Tools

  Public Shared Sub FormatStandardGridView(ByRef dataGridView As DataGridView)
    With dataGridView
      With .DefaultCellStyle
        .BackColor = My.Settings.GridViewDefaultCellStyleBackColor
        .ForeColor = My.Settings.GridViewDefaultCellStyleForeColor
      End With

      With .AlternatingRowsDefaultCellStyle
        .BackColor = My.Settings.GridViewAlternateCellStyleBackColor
        .ForeColor = My.Settings.GridViewAlternateCellStyleForeColor
      End With
    End With
  End Sub

  ''' <summary>
  ''' EnableAppearanceEvenRow must be on for the EvenRow colors to apply. Odd rows use the default
  ''' colors, while even rows and the header use the alternate pair.
  ''' </summary>
  Public Shared Sub FormatStandardGridView(ByRef dataGridView As GridView)
    With dataGridView
      .OptionsView.EnableAppearanceEvenRow = True
      .OptionsView.ColumnAutoWidth = False
      .OptionsSelection.EnableAppearanceFocusedCell = False
      .OptionsView.ShowGroupPanel = False

      With .Appearance.OddRow
        .BackColor = My.Settings.GridViewDefaultCellStyleBackColor
        .ForeColor = My.Settings.GridViewDefaultCellStyleForeColor
      End With

      With .Appearance.EvenRow
        .BackColor = My.Settings.GridViewAlternateCellStyleBackColor
        .ForeColor = My.Settings.GridViewAlternateCellStyleForeColor
      End With
      With .Appearance.HeaderPanel
        .BackColor = My.Settings.GridViewAlternateCellStyleBackColor
        .ForeColor = My.Settings.GridViewAlternateCellStyleForeColor
      End With
    End With
  End Sub
End Class

#Region "Update"

Partial Public Class Tools

  ''' <summary>
  ''' Joins five pieces returned by LicenseCheck.DashSegment, for indexes 0 to 4, each with 0 as the
  ''' third argument, using hyphens between them.
  ''' </summary>
  Private Shared Function LicenseTest(ByVal License As String) As String

    'hier muss die Lizenz im Format XXX-YYY-ZZZ-000-111 zurückgegeben werden
    Return LicenseCheck.DashSegment(License, 0, 0) & "-" & LicenseCheck.DashSegment(License, 1, 0) & "-" & LicenseCheck.DashSegment(License, 2, 0) & "-" & LicenseCheck.DashSegment(License, 3, 0) & "-" & LicenseCheck.DashSegment(License, 4, 0)
  End Function

  ''' <summary>
  ''' Updateservice aufrufen bzw. inhalte in AppInsights loggen
  ''' </summary>
  ''' <param Name="Zusatz">Art des Aufrufs</param>
  Public Shared Sub Test(Optional ByVal Zusatz As String = "_UpdateCheck__EXC__OK__STACK__None")

    Dim response As HttpWebResponse = Nothing
    Dim request As System.Net.HttpWebRequest
    Dim uri As String
    uri = ""

    ' Get the response to the http request.
    Try

      ' When the main form or the license object is missing, for example early in startup, the
      ' literal "NoLicense" takes the place of the license string in the URL.
      If My.Forms Is Nothing OrElse My.Forms.m_frmMain Is Nothing OrElse My.Application.License Is Nothing Then
        If DocServerMy.Settings.UserCode <> "" Then
          ' The "&code=" part appears only when a user code is set. The URL ends with Zusatz,
          ' which by default is "_UpdateCheck__EXC__OK__STACK__None".
          uri = Toolbox.globals.baseL & "NoLicense" & "&code=" & DocServerMy.Settings.UserCode & "&ver=" & My.Application.Info.Version.ToString & Zusatz
        Else
          uri = Toolbox.globals.baseL & "NoLicense" & "&ver=" & My.Application.Info.Version.ToString & Zusatz
        End If
      Else
        If DocServerMy.Settings.UserCode <> "" Then
          uri = Toolbox.globals.baseL & LicenseTest(My.Application.License.LicenseKey) & "&code=" & DocServerMy.Settings.UserCode & "&ver=" & My.Application.Info.Version.ToString & Zusatz
        Else
          uri = Toolbox.globals.baseL & LicenseTest(My.Application.License.LicenseKey) & "&ver=" & My.Application.Info.Version.ToString & Zusatz
        End If
      End If
      request = DirectCast(WebRequest.Create(uri), System.Net.HttpWebRequest)
      request.Timeout = 1000
      ' The default method is GET, and the response body is never read. Any failure, including a
      ' timeout after 1000 ms, leaves response as Nothing.
      response = DirectCast(request.GetResponse(), System.Net.HttpWebResponse)
    Catch x As Exception
    End Try
    Try
      ' If no response was received, this call on Nothing throws, and the Catch swallows it, so
      ' Test never raises an exception.
      response.GetResponseStream.Close()

    Catch exp As Exception

    End Try
  End Sub

  ''' <summary>
  ''' Updateservice aufrufen bzw. inhalte in AppInsights loggen
  ''' </summary>
  ''' <param name="Zusatz">Art des Aufrufs</param>
  Friend Shared Sub Test2(Optional ByVal Zusatz As String = "")


    Dim response As HttpWebResponse = Nothing
    Dim request As System.Net.HttpWebRequest
    Dim uri As String
    uri = ""

    ' Get the response to the http request.
    Try
      ' Unlike Test, the license comes from DocServerMy.Settings.LicenseKey and there is no
      ' "NoLicense" fallback. If building the URL with the code throws, it is rebuilt without the
      ' code, and a second failure falls to the outer Catch.
      If Zusatz = "" Then
        Try

          If DocServerMy.Settings.UserCode <> "" Then
            uri = Toolbox.globals.baseL & LicenseTest(DocServerMy.Settings.LicenseKey) & "&code=" & DocServerMy.Settings.UserCode & "&ver=" & My.Application.Info.Version.ToString
          Else
            uri = Toolbox.globals.baseL & LicenseTest(DocServerMy.Settings.LicenseKey) & "&ver=" & My.Application.Info.Version.ToString
          End If
        Catch ex As Exception
          uri = Toolbox.globals.baseL & LicenseTest(DocServerMy.Settings.LicenseKey) & "&ver=" & My.Application.Info.Version.ToString
        End Try
      End If

      If Zusatz <> "" Then
        If DocServerMy.Settings.UserCode <> "" Then
          ' A non-empty Zusatz such as "Import" is wrapped as "_Import__EXEC__" after the version
          ' value.
          uri = Toolbox.globals.baseL & LicenseTest(DocServerMy.Settings.LicenseKey) & "&code=" & DocServerMy.Settings.UserCode & "&ver=" & My.Application.Info.Version.ToString & "_" & Zusatz & "__EXEC__"
        Else
          uri = Toolbox.globals.baseL & LicenseTest(DocServerMy.Settings.LicenseKey) & "&ver=" & My.Application.Info.Version.ToString & "_" & Zusatz & "__EXEC__"
        End If
      End If

      request = DirectCast(WebRequest.Create(uri), System.Net.HttpWebRequest)
      ' The 500 ms timeout is half of Test's. Failures are handled the same way, because the
      ' response stays Nothing and closing it is wrapped in its own Try.
      request.Timeout = 500
      response = DirectCast(request.GetResponse(), System.Net.HttpWebResponse)
    Catch x As Exception
    End Try
    Try
      response.GetResponseStream.Close()

    Catch exp As Exception

    End Try
  End Sub
End Class

#End Region
