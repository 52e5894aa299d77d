''' <summary>
''' Parses the process command line once into shared state and exposes it through shared properties.
''' ReadClds walks Environment.GetCommandLineArgs by position: the first element (the executable)
''' fills _ExePathName, the second ProgramPath, the third ExpandedPath, and every further one is
''' appended to CopySpecs. Most getters call ReadClds lazily on first access, guarded by
''' _ReadClArgsDone, so callers need no explicit initialization call. ProgramPath, ExpandedPath,
''' CopySpecs and SQL are read without that guard, so they keep their defaults until some guarded
''' getter or a direct ReadClds call has run.
''' </summary>
Friend Class CommandLineArguments

#Region "Command"

    Public Shared Property ProgramPath As String
    Public Shared Property ExpandedPath As String
    Public Shared Property CopySpecs As List(Of String) = New List(Of String)
    Private Shared _ReadClArgsDone As Boolean = False

    Public Shared Sub ReadClds()
        Dim Buf As String = ""
        Dim Counter As Integer = 0
        For Each s As String In System.Environment.GetCommandLineArgs
            Counter += 1
            Buf += s + vbCrLf
            Select Case Counter
                Case 1
                    _ExePathName = s
                Case 2
                    ProgramPath = s
                Case 3
                    ExpandedPath = s
                Case Else
                    CopySpecs.Add(s)
            End Select
        Next

        ' Guarded getters test this flag, so after the first parse they return the stored values
        ' without reading the arguments again.
        _ReadClArgsDone = True
    End Sub

#End Region

    Private Shared _DbSetupFile As String = ""
    Friend Shared ReadOnly Property dbSetupFile As String
        Get
            If Not _ReadClArgsDone Then
                ReadClds()
            End If
            Return _DbSetupFile
        End Get
    End Property

    Private Shared _ConfigSwitch As Boolean = False
    Friend Shared ReadOnly Property ConfigSwitch As Boolean
        Get
            If Not _ReadClArgsDone Then
                ReadClds()
            End If
            Return _ConfigSwitch
        End Get
    End Property

    Private Shared _SQL As Boolean = False
    Friend Shared ReadOnly Property SQL As Boolean
        Get
            Return _SQL
        End Get
    End Property

    Private Shared _HideConfigButtons As Boolean = False
    Friend Shared ReadOnly Property HideConfigButtons As Boolean
        Get
            If Not _ReadClArgsDone Then
                ReadClds()
            End If
            Return _HideConfigButtons
        End Get
    End Property


    Private Shared _UserName As String = ""
    Friend Shared ReadOnly Property UserName As String
        Get
            If Not _ReadClArgsDone Then
                ReadClds()
            End If
            Return _UserName
        End Get
    End Property

    Private Shared _Password As String = ""
    Friend Shared ReadOnly Property Password As String
        Get
            If Not _ReadClArgsDone Then
                ReadClds()
            End If

            If _Password <> "" Then
                Return _Password
            Else
                Return ""
            End If
        End Get
    End Property

    Private Shared _ExePathName As String = ""
    Friend Shared ReadOnly Property ExePath As String
        Get
            If Not _ReadClArgsDone Then
                ReadClds()
            End If
            ' Returns only the folder part of the first argument, e.g. "dir\prog.exe" gives "dir";
            ' ExeFile returns the full value.
            Return System.IO.Path.GetDirectoryName(_ExePathName)
        End Get
    End Property

    Friend Shared ReadOnly Property ExeFile As String
        Get
            If Not _ReadClArgsDone Then
                ReadClds()
            End If
            Return _ExePathName
        End Get
    End Property

    Private Shared _SkipDialog As Boolean = False
    ''' <summary>
    ''' The setter writes the field directly and the parse never touches _SkipDialog, so a value set
    ''' before or after the first read is kept.
    ''' </summary>
    Friend Shared Property SkipDialog As Boolean
        Get
            If Not _ReadClArgsDone Then
                ReadClds()
            End If
            Return _SkipDialog
        End Get
        Set(value As Boolean)
            _SkipDialog = value
        End Set
    End Property

    ''' <summary>
    ''' InStr is 1-based and the text after the first "=" is returned: "user=abc" has pos 5 and
    ''' yields "abc", "a=b=c" yields "b=c", and an argument without "=" yields an empty string.
    ''' </summary>
    Private Shared Function GetArgValue(Arg As String) As String

        Dim pos As Integer = InStr(Arg, "=")
        If pos > 0 Then
            Return Mid(Arg, pos + 1)
        Else
            Return ""
        End If
    End Function


End Class
