''' <summary>
''' Shown in the posting editor for manually entered interest (interest on the claim or on costs)
''' in place of the interest-rate panel: the interest is booked as an amount, and the booked
''' interest itself bears no interest (§ 289 BGB).
''' </summary>
Public Class ucEditAddInterestInfo
    Inherits UserControl

    Private ReadOnly grpInfo As New GroupBox
    Private ReadOnly lblInfo As New Label
    Private _buchung As InterestedAmount

    Public Sub New()
        Me.Size = New Size(303, 114)
        grpInfo.Text = "Zinsen manuell"
        grpInfo.Dock = DockStyle.Fill
        lblInfo.Dock = DockStyle.Fill
        lblInfo.Text = "Die Zinsen werden als Betrag gebucht. Berechnen Sie sie z.B. mit dem Zinsrechner und übernehmen Sie das Ergebnis." & vbCrLf &
                       "Auf gebuchte Zinsen fallen keine weiteren Zinsen an (§ 289 BGB)."
        grpInfo.Controls.Add(lblInfo)
        Me.Controls.Add(grpInfo)
    End Sub

    Public Property posting As InterestedAmount
        Get
            Return _buchung
        End Get
        Set(value As InterestedAmount)
            _buchung = value
        End Set
    End Property

    ''' <summary>
    ''' A manual interest posting carries no interest rate of its own.
    ''' </summary>
    Public Sub SaveData(ByVal Buchung As Posting)
        _buchung = Buchung
        Buchung.SetNoInterestRate()
    End Sub

End Class
