' Reads attributes from the XmlReader's current node. ReadPath accepts only a pfad attribute and
' throws on any other. ReadAttributes collects the requested names and only reports unknown ones,
' and ReadSingleAttribute wraps it for one name.
Imports System.Xml

Namespace FA367.DocServer
    Public Class xmlTools


        ''' <summary>
        ''' liest das Attribut "pfad" vom aktuellen XmlReader
        ''' </summary>
        Public Shared Function ReadPath(ByVal xmlRead As XmlReader) As String
            Dim pPath As String = ""

            With xmlRead
                If .AttributeCount > 0 Then
                    ' MoveToNextAttribute leaves the reader on an attribute rather than on the
                    ' element. Attributes with an empty name or value are skipped.
                    While .MoveToNextAttribute
                        If Not IsNothing(.Name) AndAlso .Name <> "" AndAlso Not IsNothing(.Value) AndAlso .Value <> "" Then
                            ' Names match regardless of case, so with several pfad attributes that
                            ' differ only in case, the last one wins.
                            Select Case LCase(.Name)
                                Case "pfad"
                                    pPath = .Value
                                Case Else
                                    reporting.WriteError("Fehler in xmlTools.ReadPath: Falsches Attribut: " + .Name, Nothing)
                                    Throw New ApplicationException("Fehler in xmlTools.ReadPath: Falsches Attribut: " + .Name)
                            End Select
                        End If
                    End While
                End If

            End With

            Return pPath

        End Function

        Public Shared Function ReadAttributes(ByVal xmlRead As XmlReader, ByVal Attributes As String()) As Dictionary(Of String, String)
            Dim ret As New Dictionary(Of String, String)

            If Attributes.Length = 0 Then Return ret

            With xmlRead
                If .AttributeCount > 0 Then
                    While .MoveToNextAttribute
                        If Not IsNothing(.Name) AndAlso .Name <> "" AndAlso Not IsNothing(.Value) AndAlso .Value <> "" Then

                            For i = 0 To Attributes.Length - 1
                                If LCase(.Name) = LCase(Attributes(i)) Then
                                    ret.Add(Attributes(i), .Value)
                                    ' The GoTo skips the error report for a matched attribute. Two
                                    ' attributes that differ only in case map to the same key, and
                                    ' the second Add throws.
                                    GoTo NextVBa
                                End If
                            Next

                            'falls man hierher gekommen ist, ist das Attribut in der Funktionsuebergabe nicht enthalten
                            reporting.WriteError("Fehler in xmlTools.ReadAttributes: Falsches Attribut: '" + .Name + "', Wert = '" + .Value + "'", Nothing)
                        End If
NextVBa:
                    End While
                End If

            End With

            Return ret

        End Function

        Public Shared Function ReadSingleAttribute(ByVal xmlRead As XmlReader, ByVal AttributeName As String) As String
            ' Throws KeyNotFoundException when the attribute is absent or has an empty value.
            Return ReadAttributes(xmlRead, New String() {AttributeName})(AttributeName)
        End Function


    End Class

End Namespace
