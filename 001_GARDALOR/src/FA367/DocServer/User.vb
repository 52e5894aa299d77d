' Holds display data for a user and decides whether extra features may be shown. HasAdminRights
' returns True when the current Windows process identity is in the built-in Administrators role,
' and otherwise falls back to the ShowExtras application setting. The constructors leave UserID
' empty, take it from Environment.UserName, or store the given value.
Option Compare Binary
Option Explicit On
Option Strict On
Option Infer Off
Imports System.Security.Principal
Imports XMLExtensions

Namespace FA367.DocServer
Public Class User
    Public Property NlKurz() As String
        Get
            Return _nlKurz
        End Get
        Set(ByVal value As String)
            _nlKurz = value
        End Set
    End Property

    Public Property FullName() As String
        Get
            Return _fullName
        End Get
        Set(ByVal value As String)
            _fullName = value
        End Set
    End Property

    Public Property ShortName() As String
        Get
            Return _shortName
        End Get
        Set(ByVal value As String)
            _shortName = value
        End Set
    End Property

    Public Property UserID() As String
        Get
            Return _UserID
        End Get
        Set(ByVal value As String)
            _UserID = value
        End Set
    End Property

    Private _erledigt As Boolean
    Public Property erledigt() As Boolean
        Get
            Return _erledigt
        End Get
        Set(ByVal Value As Boolean)
            _erledigt = Value
        End Set
    End Property

    Function HasAdminRights() As Boolean
        Dim identity As WindowsIdentity, principal As WindowsPrincipal
        ' The check uses the identity the process runs under, not the UserID stored in this
        ' object.
        identity = WindowsIdentity.GetCurrent()
        principal = New WindowsPrincipal(identity)
        ' Membership in the local administrators role gives rights.
        If principal.IsInRole(WindowsBuiltInRole.Administrator) Then
            Return True
        End If

        Return My.Settings.ShowExtras
    End Function

    Private _shortName As String
    Private _fullName As String
    Private _nlKurz As String
    Private _UserID As String

    ''' <summary>
    ''' New() with no argument resolves to this overload and leaves UserID as Nothing. Only True
    ''' copies the Windows login name.
    ''' </summary>
    Public Sub New(Optional UseCurrentUser As Boolean = False)
        If UseCurrentUser Then
            Me.UserID = Environment.UserName
        End If
    End Sub

    Public Sub New(UserID As String)
        Me.UserID = UserID
    End Sub
End Class
End Namespace
