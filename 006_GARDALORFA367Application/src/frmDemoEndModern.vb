' Builds, entirely in code, a fixed-size dialog that thanks the user for trying the program and
' invites them to order a licence. InitializeModernComponent lays out a four-row table: a coloured
' header, a white content panel with text, captioned links and a mail link, an order button and a
' close button. Small factory helpers give the labels, links and buttons a shared style and draw
' the cart icon. Clicks are passed on to WebCalls, olMail or OpenUrl. When the form is first
' shown, its name is passed to Tools.Test2.
Imports System.Drawing.Drawing2D

Public Class frmDemoEndModern
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Read-only palette shared by the builder and the helpers; _greenHover, _softBlue and
    ''' _lineGray are used only for button borders and hover states.
    ''' </summary>
    Private ReadOnly _darkBlue As Color = Color.FromArgb(36, 84, 70)
    Private ReadOnly _softBlue As Color = Color.FromArgb(232, 241, 236)
    Private ReadOnly _pageBack As Color = Color.FromArgb(243, 246, 244)
    Private ReadOnly _green As Color = Color.FromArgb(27, 119, 76)
    Private ReadOnly _greenHover As Color = Color.FromArgb(20, 139, 86)
    Private ReadOnly _lineGray As Color = Color.FromArgb(213, 224, 218)

    Public Sub New()

        ' No designer layout exists, so every visible control comes from this call, which must run
        ' before the form is shown.
        InitializeModernComponent()
    End Sub

    Private Sub InitializeModernComponent()
        ' Together with ResumeLayout(False) at the end, this batches all the control additions
        ' into a single layout pass.
        Me.SuspendLayout()
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = _pageBack
        Me.ClientSize = New Size(560, 420)
        Me.MinimumSize = New Size(560, 420)
        Me.StartPosition = FormStartPosition.CenterParent
        ' A fixed border with no maximize or minimize box keeps the window at the size that the
        ' absolute child coordinates below expect.
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Text = "Forderungsaufstellung - kostenlose Testlizenz"

        Dim root As New TableLayoutPanel With {
            .Dock = DockStyle.Fill,
            .ColumnCount = 1,
            .RowCount = 4,
            .Padding = New Padding(16),
            .BackColor = _pageBack
        }
        ' Row heights are 72 for the header, 54 for the order button and 42 for the close button,
        ' and the content row takes the rest: at 96 DPI, 420 minus 32 of padding minus 168 leaves
        ' 220.
        root.RowStyles.Add(New RowStyle(SizeType.Absolute, 72))
        root.RowStyles.Add(New RowStyle(SizeType.Percent, 100))
        root.RowStyles.Add(New RowStyle(SizeType.Absolute, 54))
        root.RowStyles.Add(New RowStyle(SizeType.Absolute, 42))
        Me.Controls.Add(root)

        ' The header labels are placed absolutely, with the title at y 10 and the subtitle under
        ' it at y 42.
        Dim head As Panel = CreatePanel(_darkBlue)
        head.Dock = DockStyle.Fill
        root.Controls.Add(head, 0, 0)

        Dim title As New Label With {
            .AutoSize = True,
            .Font = New Font("Segoe UI", 15.0F, FontStyle.Bold),
            .ForeColor = Color.White,
            .Location = New Point(18, 10),
            .Text = "Vielen Dank fürs Ausprobieren"
        }
        head.Controls.Add(title)

        Dim subtitle As New Label With {
            .AutoSize = True,
            .Font = New Font("Segoe UI", 8.75F, FontStyle.Regular),
            .ForeColor = Color.FromArgb(213, 230, 222),
            .Location = New Point(20, 42),
            .Text = "Gefällt Ihnen die Forderungsaufstellung? Jetzt Lizenz bestellen!"
        }
        head.Controls.Add(subtitle)

        Dim section As Panel = CreatePanel(Color.White)
        section.Dock = DockStyle.Fill
        ' The margins separate the content panel from the header and the order button. Its Padding
        ' does not move the children, because they use absolute locations and are not docked.
        section.Margin = New Padding(0, 16, 0, 12)
        section.Padding = New Padding(18)
        root.Controls.Add(section, 0, 1)

        AddSectionTitle(section, "Nächste Schritte", 18, 16)
        AddPlainText(section,
                     "Volle Funktionalität, einmaliger Preis, dauerhafte Lizenz!" & vbCrLf &
                     "Eine Professional Lizenz entfernt die Einschränkungen der Testlizenz und kann dauerhaft genutzt werden." & vbCrLf &
                     "Weitere Informationen, Downloads und Versionshinweise finden Sie online.", 20, 48, 490, 60)
        ' Each info entry takes 44 pixels: a caption at y and the link 18 below, so the rows at
        ' 128, 172 and 216 stack evenly. The shown URL is only the link text; the handler decides
        ' what actually opens.
        AddInfoLink(section, "Produktseite", "https://produkt.example", 20, 128, AddressOf Produkt_LinkClicked)
        AddInfoLink(section, "Bestellseite", "https://produkt.example/bestellung/", 20, 172, AddressOf Bestellung_LinkClicked)
        AddInfoLink(section, "Musterfirma", "https://firma.example", 20, 216, AddressOf SolremexDe_LinkClicked)

        ' A second column at x 280 lines up the question text and the mail link with the first two
        ' info rows.
        Dim questionText As New Label With {
            .AutoSize = False,
            .Font = New Font("Segoe UI", 8.5F, FontStyle.Regular),
            .ForeColor = Color.DimGray,
            .Location = New Point(280, 128),
            .Size = New Size(230, 42),
            .Text = "Fragen zur Lizenz oder Bestellung?"
        }
        section.Controls.Add(questionText)
        AddLink(section, "E-Mail an it@firma.example", 280, 172, AddressOf Mail_LinkClicked)

        Dim btnOrder As Button = CreateCommandButton("Lizenz bestellen", _green, Color.White, True)
        btnOrder.Image = CreateCartIcon(Color.White)
        btnOrder.ImageAlign = ContentAlignment.MiddleLeft
        btnOrder.Padding = New Padding(18, 0, 18, 0)
        btnOrder.TextAlign = ContentAlignment.MiddleCenter
        AddHandler btnOrder.Click, AddressOf btnOrder_Click
        root.Controls.Add(btnOrder, 0, 2)

        Dim btnClose As Button = CreateCommandButton("Schließen", Color.White, Color.DimGray, False)
        ' DialogResult OK closes the modal dialog without a click handler. Because this button is
        ' both the accept and the cancel button, Enter and Escape also close with OK.
        btnClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.AcceptButton = btnClose
        Me.CancelButton = btnClose
        root.Controls.Add(btnClose, 0, 3)

        Me.ResumeLayout(False)
    End Sub

    ''' <summary>
    ''' Only the back colour is set here; callers set Dock and margins themselves.
    ''' </summary>
    Private Function CreatePanel(backColor As Color) As Panel
        Return New Panel With {.BackColor = backColor}
    End Function

    Private Sub AddSectionTitle(parent As Control, text As String, x As Integer, y As Integer)
        Dim label As New Label With {
            .AutoSize = True,
            .Font = New Font("Segoe UI", 10.0F, FontStyle.Bold),
            .ForeColor = _darkBlue,
            .Location = New Point(x, y),
            .Text = text
        }
        parent.Controls.Add(label)
    End Sub

    Private Sub AddPlainText(parent As Control, text As String, x As Integer, y As Integer, width As Integer, height As Integer)
        Dim label As New Label With {
            .AutoSize = False,
            .Font = New Font("Segoe UI", 9.0F, FontStyle.Regular),
            .ForeColor = Color.FromArgb(45, 45, 45),
            .Location = New Point(x, y),
            .Size = New Size(width, height),
            .Text = text
        }
        parent.Controls.Add(label)
    End Sub

    ''' <summary>
    ''' VisitedLinkColor equals LinkColor, so clicked links never change colour. The link stores no
    ''' target, and clicking it runs whatever handler the caller passes in.
    ''' </summary>
    Private Function AddLink(parent As Control, text As String, x As Integer, y As Integer, handler As LinkLabelLinkClickedEventHandler) As LinkLabel
        Dim link As New LinkLabel With {
            .AutoSize = True,
            .Font = New Font("Segoe UI", 8.75F, FontStyle.Regular),
            .LinkColor = _darkBlue,
            .ActiveLinkColor = Color.FromArgb(47, 119, 91),
            .VisitedLinkColor = _darkBlue,
            .Location = New Point(x, y),
            .Text = text
        }
        AddHandler link.LinkClicked, handler
        parent.Controls.Add(link)
        Return link
    End Function

    ''' <summary>
    ''' The caption has a fixed size of 220x18, which is why the link is placed exactly 18 below it;
    ''' url is used only as display text.
    ''' </summary>
    Private Sub AddInfoLink(parent As Control, label As String, url As String, x As Integer, y As Integer, handler As LinkLabelLinkClickedEventHandler)
        Dim caption As New Label With {
            .AutoSize = False,
            .Font = New Font("Segoe UI", 8.25F, FontStyle.Regular),
            .ForeColor = Color.Gray,
            .Location = New Point(x, y),
            .Size = New Size(220, 18),
            .Text = label
        }
        parent.Controls.Add(caption)
        AddLink(parent, url, x, y + 18, handler)
    End Sub

    ''' <summary>
    ''' The primary flag selects the look: a primary button has no border and hovers in _greenHover,
    ''' while a secondary one gets a 1-pixel _lineGray border and a _softBlue hover. Dock Fill with
    ''' a 12-pixel bottom margin makes the order button 42 high and the close button 30.
    ''' </summary>
    Private Function CreateCommandButton(text As String, backColor As Color, foreColor As Color, primary As Boolean) As Button
        Dim btn As New Button With {
            .Dock = DockStyle.Fill,
            .Margin = New Padding(0, 0, 0, 12),
            .BackColor = backColor,
            .ForeColor = foreColor,
            .FlatStyle = FlatStyle.Flat,
            .Cursor = Cursors.Hand,
            .Font = New Font("Segoe UI Semibold", 9.75F, FontStyle.Bold),
            .Text = text,
            .UseVisualStyleBackColor = False
        }
        btn.FlatAppearance.BorderColor = If(primary, backColor, _lineGray)
        btn.FlatAppearance.BorderSize = If(primary, 0, 1)
        btn.FlatAppearance.MouseOverBackColor = If(primary, _greenHover, _softBlue)
        Return btn
    End Function

    ''' <summary>
    ''' Draws on a transparent 24x24 bitmap with one colour for both strokes and fills: a handle at
    ''' y 5, a basket outline between y 9 and 15, and two 3-pixel wheels at y 18.
    ''' </summary>
    Private Function CreateCartIcon(color As Color) As Bitmap
        Dim bmp As New Bitmap(24, 24)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.SmoothingMode = SmoothingMode.AntiAlias
            Using pen As New Pen(color, 2.0F)
                pen.StartCap = LineCap.Round
                pen.EndCap = LineCap.Round
                pen.LineJoin = LineJoin.Round
                g.DrawLine(pen, 4, 5, 7, 5)
                g.DrawLine(pen, 7, 5, 10, 15)
                g.DrawLine(pen, 10, 15, 19, 15)
                g.DrawLine(pen, 11, 9, 20, 9)
                g.DrawLine(pen, 20, 9, 18, 15)
            End Using
            Using brush As New SolidBrush(color)
                g.FillEllipse(brush, 9, 18, 3, 3)
                g.FillEllipse(brush, 17, 18, 3, 3)
            End Using
        End Using
        Return bmp
    End Function

    ''' <summary>
    ''' Shown fires once, after the first display.
    ''' </summary>
    Private Sub frmDemoEndModern_Shown(sender As System.Object, e As System.EventArgs) Handles Me.Shown
        Tools.Test2("DemoEndModern")
    End Sub

    ''' <summary>
    ''' The order button and the order link call the same method, so both behave identically.
    ''' </summary>
    Private Sub btnOrder_Click(sender As System.Object, e As System.EventArgs)
        WebCalls.BestellSeite()
    End Sub

    Private Sub Bestellung_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        WebCalls.BestellSeite()
    End Sub

    Private Sub Produkt_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        WebCalls.Fa367()
    End Sub

    ''' <summary>
    ''' Unlike the other links, this one opens a fixed address through OpenUrl instead of a WebCalls
    ''' method.
    ''' </summary>
    Private Sub SolremexDe_LinkClicked(ByVal sender As System.Object, ByVal e As LinkLabelLinkClickedEventArgs)
        OpenUrl("https://firma.example")

    End Sub

    ''' <summary>
    ''' The mail is prefilled with the address, the subject and a body made of a greeting, a
    ''' question line and blank lines for the user's own text. The final False and Nothing are
    ''' passed unchanged.
    ''' </summary>
    Private Sub Mail_LinkClicked(ByVal sender As System.Object, ByVal e As LinkLabelLinkClickedEventArgs)
        olMail.CreateMail("it@firma.example", "Forderungsaufstellung DEMO", "Sehr geehrter Herr Mustermann," & vbCrLf & vbCrLf &
                                                                       "wir haben folgende Frage zur Forderungsaufstellung:" & vbCrLf & vbCrLf & vbCrLf &
                                                                       "Mit freundlichen Grüßen" & vbCrLf, False, Nothing)
    End Sub

    ''' <summary>
    ''' The string goes straight to Process.Start; any exception is shown in an informational
    ''' message box, so a failed launch never escapes the click handler.
    ''' </summary>
    Private Sub OpenUrl(ByVal url As String)
        Try
            Process.Start(url)
        Catch ex As Exception
            MsgBox("Der Aufruf konnte nicht gestartet werden:" & vbCrLf & ex.Message, MsgBoxStyle.Information, "Link öffnen")
        End Try
    End Sub

End Class
