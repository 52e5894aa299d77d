' At form load, walks the accordion tree recursively and hooks one shared click handler onto each
' element. A click then selects the navigation page whose name matches the clicked element's name,
' ignoring case and the first three characters.
Imports DevExpress.XtraBars.Navigation

Public Class dxKonfig

    Private Sub acAllgemeinAnwaltsdaten_Click(sender As Object, e As EventArgs) Handles acAllgemeinAnwaltsdaten.Click

    End Sub

    Private Sub frmKonfig_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        AddAccordionHandlers(AccordionControl1)
    End Sub

    Private Sub AddAccordionHandlers(element As Object)
        If TypeOf element Is AccordionControlElement Then
            AddHandler DirectCast(element, AccordionControlElement).Click, AddressOf accordionElement_Click
        End If

        ' Elements is called late-bound on Object, so both the control and its elements are walked
        ' down to nested groups.
        For Each subElement In element.Elements
            AddAccordionHandlers(subElement)
        Next
    End Sub

    Private Sub accordionElement_Click(sender As Object, e As EventArgs)
        If TypeOf sender Is AccordionControlElement Then
            Dim clickedElement As AccordionControlElement = DirectCast(sender, AccordionControlElement)

            For Each page As NavigationPage In NavigationFrame1.Pages
                ' Both names lose their first three characters before comparing, so "pg_Daten" and
                ' "ac_Daten" match.
                If page.Name.ToLower.Substring(3) = sender.name.tolower.substring(3) Then
                    NavigationFrame1.SelectedPage = page
                    ' Only the first matching page is selected.
                    Exit For
                End If
            Next
        End If
    End Sub
End Class
