Imports System.Runtime.InteropServices

Namespace FA367.Toolbox
''' <summary>
''' E-Mail über Simple MAPI (MAPI32.DLL) an den Standard-Mailclient übergeben.
''' </summary>
Public Class MAPI

    ''' <summary>
    ''' Sequential layout with ANSI strings gives the field order and string form Simple MAPI
    ''' expects. Being a class, the message goes to MAPISendMail by reference as a pointer. Strings
    ''' left unset are marshalled as null pointers.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Ansi)>
    Private Class MapiMessage
        Public reserved As Integer
        Public subject As String
        Public noteText As String
        Public messageType As String
        Public dateReceived As String
        Public conversationID As String
        Public flags As Integer
        Public originator As IntPtr
        Public recipCount As Integer
        Public recips As IntPtr
        Public fileCount As Integer
        Public files As IntPtr
    End Class

    ''' <summary>
    ''' One entry per recipient, copied into the unmanaged array that MapiMessage.recips points to.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Ansi)>
    Private Class MapiRecipDesc
        Public reserved As Integer
        Public recipClass As Integer
        Public name As String
        Public address As String
        Public eIDSize As Integer
        Public entryID As IntPtr
    End Class

    ''' <summary>
    ''' SendMailDirect passes IntPtr.Zero for the session and window, and flags 0, so neither a
    ''' logon prompt nor a compose dialog is requested.
    ''' </summary>
    <DllImport("MAPI32.DLL", CharSet:=CharSet.Ansi)>
    Private Shared Function MAPISendMail(ByVal sess As IntPtr, ByVal hwnd As IntPtr, ByVal message As MapiMessage, ByVal flg As Integer, ByVal rsv As Integer) As Integer
    End Function

    ''' <summary>
    ''' Recipient class for primary (To) recipients.
    ''' </summary>
    Private Const MAPI_TO As Integer = 1
    Private ReadOnly _recipients As New List(Of String)

    Public Sub AddRecipientTo(ByVal email As String)
        _recipients.Add(email)
    End Sub

    ''' <summary>
    ''' Sendet ohne Dialog; wirft eine Ausnahme, wenn MAPI die Mail nicht annimmt.
    ''' </summary>
    Public Sub SendMailDirect(ByVal subject As String, ByVal body As String)
        Dim size As Integer = Marshal.SizeOf(GetType(MapiRecipDesc))
        ' One block holds all entries back to back, so entry i starts at recips + i * size.
        Dim recips As IntPtr = Marshal.AllocHGlobal(size * _recipients.Count)
        Try
            For i As Integer = 0 To _recipients.Count - 1
                ' fDeleteOld is False because the block is freshly allocated and holds no earlier
                ' structure.
                Marshal.StructureToPtr(New MapiRecipDesc With {.recipClass = MAPI_TO, .name = _recipients(i), .address = "SMTP:" & _recipients(i)}, New IntPtr(recips.ToInt64() + i * size), False)
            Next
            Dim msg As New MapiMessage With {.subject = subject, .noteText = body, .recipCount = _recipients.Count, .recips = recips}
            Dim result As Integer = MAPISendMail(IntPtr.Zero, IntPtr.Zero, msg, 0, 0)
            ' Result 0 is success and 1 is a user abort, so only codes above 1 throw; a cancel by
            ' the user returns quietly.
            If result > 1 Then Throw New InvalidOperationException("MAPISendMail: Fehler " & result)
        Finally
            ' In Finally, so the recipient block is released even when the send throws.
            Marshal.FreeHGlobal(recips)
        End Try
    End Sub

End Class
End Namespace
