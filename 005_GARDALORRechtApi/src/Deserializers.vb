' Wraps Json.NET deserialization of API payloads so callers get Nothing instead of an exception on
' empty or malformed JSON. On failure, the exception type name is logged through the toolbox.
Imports Newtonsoft.Json
Imports GARDALOR.FA367.Toolbox

Public Class Deserializers

    Friend Shared Function GetRvgGKGList(ByVal jsonString As String) As List(Of api_GebuehrenTabelle)
        Dim ret As List(Of api_GebuehrenTabelle) = Nothing
        ' Empty input skips parsing and returns Nothing.
        If jsonString <> "" Then
            Try
                ret = JsonConvert.DeserializeObject(Of List(Of api_GebuehrenTabelle))(jsonString)
            Catch ex As Exception
                Tools.log_beltenix(ex.GetType.Name, Nothing, "Exception in Deserializers.GetRvgGKGList")
            End Try
        End If
        Return ret
    End Function

    Friend Shared Function GetProduct(ByVal jsonString As String) As api_product
        Dim ret As api_product = Nothing
        If jsonString <> "" Then
            Try
                ret = JsonConvert.DeserializeObject(Of api_product)(jsonString)
            Catch ex As Exception
                Tools.log_beltenix(ex.GetType.Name, Nothing, "Exception in Deserializers.GetProduct")
            End Try
        End If
        Return ret
    End Function

    ''' <summary>
    ''' Generic form used by api_handler and ApiRetriever; for a value-type T the failure result is
    ''' that type's default value rather than Nothing.
    ''' </summary>
    Public Shared Function DeserializeApiObject(Of T)(ByVal jsonString As String) As T
        Dim ret As T
        ret = Nothing
        Dim tName As String = GetType(T).Name
        If jsonString <> "" Then
            Try
                ret = JsonConvert.DeserializeObject(Of T)(jsonString)
            Catch ex As Exception
                Tools.log_beltenix(ex.GetType.Name, Nothing, "Exception in Deserializers.DeserializeApiObject")
                ' An error message box appears only when a specific file exists on the local
                ' machine; otherwise the failure is only logged.
                If IO.File.Exists("P:\BELTENIX367\Forderungsaufstellung\CreateSetup2021.bat") Then MsgBox("Fehler beim Deserialisieren: " & ex.Message)
            End Try

        End If

        Return ret
    End Function


End Class
