' Loads versioned fee tables and answers version queries for the RVG and GKG subclasses.
' LoadTables takes the list of api_GebuehrenTabelle held in webData.ProductInfo, falls back to an
' embedded resource deserialized with Deserializers.GetRvgGKGList when that list is Nothing or has
' three or fewer entries, and writes the result back. Each entry goes into TabelleVersionen keyed
' by enum_value and into TabelleVersionNachDatum keyed by its start date. GetDefaultVersion and
' GetVersions read these lists, so LoadTables must run first; XVal is an independent number
' parser.
Imports System.Text
Imports GARDALOR.FA367.Toolbox
Imports GARDALOR.Recht.Api

Public MustInherit Class RVG_GKG_Base

    ''' <summary>
    ''' Version key to table; RVG_Gebuehren in the subclass reads the matrix and minimum fee from
    ''' here.
    ''' </summary>
    Private _TabelleVersionen As SortedList(Of Integer, api_GebuehrenTabelle)
    ''' <summary>
    ''' Start date to version key, sorted ascending so GetDefaultVersion can scan from the newest
    ''' date down.
    ''' </summary>
    Private _TabelleVersionNachDatum As SortedList(Of Date, Integer)

    Protected Sub New()
    End Sub
    ''' <summary>
    ''' Overwritten with the titles of whichever instance last read GetVersions.
    ''' </summary>
    Public Shared _TabellenBezeichnungen As Dictionary(Of Integer, String)
    Public Property TabelleVersionen() As SortedList(Of Integer, api_GebuehrenTabelle)
        Get
            Return _TabelleVersionen
        End Get
        Set(value As SortedList(Of Integer, api_GebuehrenTabelle))
            _TabelleVersionen = value
        End Set
    End Property
    Public Property TabelleVersionNachDatum() As SortedList(Of Date, Integer)
        Get
            Return _TabelleVersionNachDatum
        End Get
        Set(value As SortedList(Of Date, Integer))
            _TabelleVersionNachDatum = value
        End Set
    End Property
    ''' <summary>
    ''' Decodes the bytes as UTF-8.
    ''' </summary>
    Private Function UnicodeBytesToString(bytes As Byte()) As String

        Return Encoding.UTF8.GetString(bytes)

    End Function
    ''' <summary>
    ''' The lists are created only when still Nothing, so a second call adds to them and the
    ''' duplicate keys make Add throw into the catch below. A Which other than "GKG" or "RVG" loads
    ''' an empty list and adds nothing.
    ''' </summary>
    Public Sub LoadTables(Which As String)
        If TabelleVersionen Is Nothing Then
            TabelleVersionen = New SortedList(Of Integer, api_GebuehrenTabelle)
            TabelleVersionNachDatum = New SortedList(Of Date, Integer)
        End If

        'nach Deserialisierung in RvgGkg einpassen''''''''''''''''''''''''''''''
        Dim Tabellenliste As List(Of api_GebuehrenTabelle)
        If Which = "GKG" Then
            Tabellenliste = webData.ProductInfo.gkg

            ' Any failure in reading or deserializing the resource is ignored, and the list from
            ' ProductInfo, possibly Nothing or short, is used as it is.
            If Tabellenliste Is Nothing OrElse Tabellenliste.Count <= 3 Then
                Try
                    'string wird in diesen Fällen sofort gebraucht und nur hier!
                    Dim GKG = My.Resources.GKG25
                    Dim GkgResource = UnicodeBytesToString(GKG)
                    Tools.log_beltenix("GKG_STR=" & GkgResource, Nothing, "Check-Log for GKG_STR in RVG_GKG_Base.Loadtables")
                    Tabellenliste = Deserializers.GetRvgGKGList(GkgResource)
                    webData.ProductInfo.gkg = Tabellenliste
                Catch ex As Exception

                End Try
            End If

        ElseIf Which = "RVG" Then
            Tabellenliste = webData.ProductInfo.rvg
            If Tabellenliste Is Nothing OrElse Tabellenliste.Count <= 3 Then
                Try
                    'string wird in diesen Fällen sofort gebraucht
                    Dim RVG = My.Resources.rvg25
                    Dim RvgResource = UnicodeBytesToString(RVG)
                    Tools.log_beltenix("RVG_STR=" & RvgResource, Nothing, "Check-Log in RVG_GKG_Base.Loadtables")
                    Tabellenliste = Deserializers.GetRvgGKGList(RvgResource)
                    webData.ProductInfo.rvg = Tabellenliste

                Catch ex As Exception

                End Try
            End If

        Else
            Tabellenliste = New List(Of api_GebuehrenTabelle)
        End If
        Try
            If Tabellenliste IsNot Nothing Then
                For Each entry In Tabellenliste
                    ' Undated entries get 1800-01-01, so they sort first and serve as the fallback
                    ' for any date. Two entries with the same enum_value or date make Add throw;
                    ' the catch logs it and stops the loop, keeping the entries added so far, and
                    ' the version of the failing entry may already be in TabelleVersionen without
                    ' its date.
                    If entry.valid_from.HasValue Then
                        TabelleVersionen.Add(entry.enum_value, entry)
                        TabelleVersionNachDatum.Add(entry.valid_from.Value, entry.enum_value)
                    Else
                        TabelleVersionen.Add(entry.enum_value, entry)
                        TabelleVersionNachDatum.Add(CDate("01.01.1800"), entry.enum_value)
                    End If

                Next
            End If

        Catch ex As Exception
            Tools.log_beltenix("", ex, "Exception in RVG_GKG_Base.Loadtables")
        End Try
    End Sub
    ''' <summary>
    ''' Accepts both "1.234,56" and "1,234.56": whichever separator comes first is dropped as
    ''' grouping, then a comma is turned into a dot, both giving 1234.56. "1.5" has no comma, so
    ''' only commas are removed and it stays 1.5. Val reads up to the first character it cannot
    ''' parse, so non-numeric text gives 0.
    ''' </summary>
    Public Shared Function XVal(psValue As String) As Double
        Dim _newval As String
        _newval = psValue
        If InStr(_newval, ".") > 0 Then
            If InStr(_newval, ".") < InStr(_newval, ",") Then
                _newval = Replace(_newval, ".", "")
            Else
                _newval = Replace(_newval, ",", "")
            End If
        End If
        Dim _pos As Integer = InStr(_newval, ",")
        If _pos > 0 Then
            _newval = Left(_newval, _pos - 1) & "." & Mid(_newval, _pos + 1)
        End If
        Return Val(_newval)
    End Function

    ''' <summary>
    ''' Scans the dates from newest to oldest and returns the version of the latest start date not
    ''' after datum; a date before every start date gets the earliest version, and no tables give 0.
    ''' Example: starts 2013-08-01 for version 1 and 2021-01-01 for version 2, so datum 2020-05-05
    ''' returns 1.
    ''' </summary>
    Public Function GetDefaultVersion(datum As Date) As Integer
        If TabelleVersionNachDatum Is Nothing OrElse TabelleVersionNachDatum.Count = 0 Then Return 0
        For i = TabelleVersionNachDatum.Keys.Count - 1 To 0 Step -1
            If datum >= TabelleVersionNachDatum.Keys(i) Then
                Return TabelleVersionNachDatum.Values(i)
            End If
        Next

        Return TabelleVersionNachDatum.Values(0)
    End Function


    Public ReadOnly Property GetVersions As Dictionary(Of Integer, String)
        Get
            ' The titles are built from this instance's tables on each call, and the Shared field
            ' keeps the list built last. It treats keys 0 to Count - 1 as version numbers.
            Dim bezeichnungen As New Dictionary(Of Integer, String)
            For i = 0 To TabelleVersionNachDatum.Keys.Count - 1
                ' Requires TabelleVersionen to hold every key from 0 to Count - 1; a missing key
                ' throws KeyNotFoundException.
                bezeichnungen.Add(i, TabelleVersionen(i).title)
            Next
            _TabellenBezeichnungen = bezeichnungen
            Return bezeichnungen

        End Get
    End Property

End Class

Public Class TabellenVersionen

End Class
