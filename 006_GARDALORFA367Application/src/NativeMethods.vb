Imports System.Runtime.InteropServices
Imports System.Text

''' <summary>
''' Windows API declarations used by the program (shlwapi).
''' </summary>
Friend Module NativeMethods

    ''' <summary>
    ''' HRESULT_FROM_WIN32(ERROR_NO_ASSOCIATION).
    ''' </summary>
    Private Const E_NO_ASSOCIATION As Integer = &H80070483

    <DllImport("shlwapi.dll", CharSet:=CharSet.Unicode, EntryPoint:="AssocQueryStringW")>
    Private Function NativeAssocQueryString(ByVal flags As Integer, ByVal str As Integer, ByVal pszAssoc As String, ByVal pszExtra As String, ByVal pszOut As StringBuilder, ByRef pcchOut As UInteger) As Integer
    End Function

    ''' <summary>
    ''' Reads a file association string (ASSOCSTR) for an extension such as ".csv". With pszOut
    ''' Nothing, pcchOut receives the required length in characters, including the terminating null.
    ''' Where the system has no shlwapi (not Windows), no association is known and pcchOut stays as
    ''' it is.
    ''' </summary>
    Friend Function AssocQueryString(ByVal flags As Integer, ByVal str As Integer, ByVal pszAssoc As String, ByVal pszExtra As String, ByVal pszOut As StringBuilder, ByRef pcchOut As UInteger) As Integer
        Try
            Return NativeAssocQueryString(flags, str, pszAssoc, pszExtra, pszOut, pcchOut)
        Catch ex As DllNotFoundException
            Return E_NO_ASSOCIATION
        Catch ex As EntryPointNotFoundException
            Return E_NO_ASSOCIATION
        End Try
    End Function

End Module
