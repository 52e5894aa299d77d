' Installs a COM message filter that makes outgoing calls retry while the server reports it is
' busy, then restores the previous filter. Register and Revoke share the saved filter and a flag,
' so repeated calls to either one do nothing until the other runs.
Imports System.Runtime.InteropServices

' Implementing IOleMessageFilter interface.
' See http://msdn.microsoft.com/library/de/ms228772.aspx

Friend Class WordMessageFilter
    Implements IOleMessageFilter
    <DllImport("ole32.dll")>
    Private Shared Function CoRegisterMessageFilter(ByVal newFilter As IOleMessageFilter, ByRef oldFilter As IOleMessageFilter) As Integer
    End Function
    Private Const SERVERCALL_ISHANDLED As Integer = 0
    Private Const SERVERCALL_RETRYLATER As Integer = 2
    Private Const PENDINGMSG_WAITDEFPROCESS As Integer = 2
    Private Const MaxWaitMilliseconds As Integer = 60000
    Private Shared _oldFilter As IOleMessageFilter = Nothing
    ''' <summary>
    ''' Set only after a successful registration, so a failed or throwing Register leaves it False
    ''' and a later call tries again.
    ''' </summary>
    Private Shared _registered As Boolean = False
    'Call the CoRegisterMessageFilter function and pass the object's implementation 
    'of the IOleMessageFilter interface 
    Friend Shared Sub Register()
        If _registered = False Then
            Try
                Dim _old As IOleMessageFilter = Nothing
                Dim hr As Integer = CoRegisterMessageFilter(New WordMessageFilter, _old)
                If hr = 0 Then
                    ' Store the old filter so the same filter can be registred to replace it when it is revoked.
                    _oldFilter = _old
                    _registered = True
                End If
            Catch ex As Exception
            End Try
        End If

    End Sub

    'Restore (revoke) the previous filter.
    Friend Shared Sub Revoke()
        If _registered = True Then
            Try
                Dim _old As IOleMessageFilter = Nothing
                CoRegisterMessageFilter(_oldFilter, _old)
            Catch ex As Exception
            End Try
            ' State is cleared even if restoring throws, so the next Register starts fresh.
            _oldFilter = Nothing
            _registered = False
        End If
    End Sub

    Public Function HandleInComingCall(ByVal dwCallType As Integer, ByVal hTaskCaller As IntPtr, ByVal dwTickCount As Integer, ByVal lpInterfaceInfo As IntPtr) As Integer Implements IOleMessageFilter.HandleInComingCall
        ' Every incoming call is accepted.
        Return SERVERCALL_ISHANDLED
    End Function

    ' Implement the IOleMessageFilter interface.
    Public Function RetryRejectedCall(ByVal hTaskCallee As System.IntPtr, ByVal dwTickCount As Integer, ByVal dwRejectType As Integer) As Integer Implements IOleMessageFilter.RetryRejectedCall
        ' Returning 200 asks COM to retry after 200 ms, and -1 cancels the call. For example,
        ' reject type 2 at 1500 ticks gives 200, while 60000 ticks or any other reject type gives
        ' -1.
        If dwRejectType = SERVERCALL_RETRYLATER AndAlso dwTickCount < MaxWaitMilliseconds Then
            Return 200
        Else
            Return -1
        End If
    End Function

    Public Function MessagePending(ByVal hTaskCallee As System.IntPtr, ByVal dwTickCount As Integer, ByVal dwPendingType As Integer) As Integer Implements IOleMessageFilter.MessagePending
        ' COM keeps waiting and gives default processing to messages that arrive meanwhile.
        Return PENDINGMSG_WAITDEFPROCESS
    End Function

End Class
