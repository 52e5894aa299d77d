' Keeps three logs of DateUser stamps: printouts, saves and Mahnschreiben. The first and last
' helpers treat the end of each list as the newest entry, so entries must be appended in time
' order. Each helper returns Nothing when its list is empty. The properties are read-only but
' return the live lists, so callers add entries to them directly.
Imports GARDALOR.EVVONEX.DocServer

Namespace EVVONEX.DocServer
Public Class controlling
    Private _printed As New List(Of DateUser)
    Private _saved As New List(Of DateUser)
    Private _mahnschreiben As New List(Of DateUser)

    Public ReadOnly Property Saved As List(Of DateUser)
        Get
            Return _saved
        End Get
    End Property

    Public ReadOnly Property Mahnschreiben As List(Of DateUser)
        Get
            Return _mahnschreiben
        End Get
    End Property

    Public ReadOnly Property Printed As List(Of DateUser)
        Get
            Return _printed
        End Get
    End Property

    ''' <summary>
    ''' The last entry is at index Count - 1. Callers must handle Nothing, which is returned when
    ''' nothing has been printed.
    ''' </summary>
    Public Function lastPrintOut() As DateUser
        Dim i As Integer = _printed.Count
        If i > 0 Then
            Return _printed.Item(i - 1)
        Else
            Return Nothing
        End If
    End Function

    Public Function lastSaved() As DateUser
        Dim i As Integer = _saved.Count
        If i > 0 Then
            Return _saved.Item(i - 1)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Index 0 holds the oldest save only as long as entries are appended in time order.
    ''' </summary>
    Public Function firstSaved() As DateUser
        If _saved.Count > 0 Then
            Return _saved.Item(0)
        Else
            Return Nothing
        End If
    End Function

    Public Function lastMahnschreiben() As DateUser
        Dim i As Integer = _mahnschreiben.Count
        If i > 0 Then
            Return _mahnschreiben.Item(i - 1)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Returns Nothing when there are no entries, just like lastMahnschreiben.
    ''' </summary>
    Public Function firstMahnschreiben() As DateUser
        If _mahnschreiben.Count > 0 Then
            Return _mahnschreiben.Item(0)
        Else
            Return Nothing
        End If
    End Function

End Class
End Namespace
