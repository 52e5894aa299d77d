' Lazily sets up process-wide shared state once, under a lock, the first time Configuration or
' NewSession is used. Setup runs in a fixed order: Reporting.Initialize, then reading the
' configuration through Core.GetConfigReader, then InterestManager.Initialize with the configured
' EZB base rates.
Imports System.Threading

Namespace FA367.DocServer
'Every DocServer needs a Server Object to establisch Sessions from.
Public Class Server
    Private Shared ReadOnly initLock As Object = New Object()
    Private Shared WithEvents _Configuration As Configuration = Nothing
    Private Shared _InterestManager As InterestManager

    Private Shared initialized As Boolean = False
    Private Shared initializing As Boolean = False


    ''' <summary>
    ''' The private constructor means the class is used only through its shared members.
    ''' </summary>
    Private Sub New() ' Prevents public default constructor.
    End Sub

    Public Shared ReadOnly Property Configuration As Configuration
        Get
            Initialize()
            Return _Configuration
        End Get
    End Property

    Public ReadOnly Property InterestManager As InterestManager
        Get
            Return _InterestManager
        End Get
    End Property


    ''' <summary>
    ''' Calls after a successful run do nothing, because initialized is then True and _Configuration
    ''' is set.
    ''' </summary>
    Private Shared Sub Initialize()
        ' It is thread safe.
        SyncLock initLock
            ' SyncLock is re-entrant for the same thread, so the initializing flag is what stops a
            ' nested call made during setup from starting a second run. Such a nested call returns
            ' with _Configuration still Nothing.
            If Not initialized And _Configuration Is Nothing And Not initializing Then
                initializing = True

                Reporting.Initialize()
                Try
                    _Configuration = Core.GetConfigReader.GetConfiguration
                Catch ex As Exception
                    Reporting.ErrorMessage("Fehler in Server.Initialize beim Einlesen der Konfiguration:", ex)
                    ' Clearing the flag while initialized stays False lets a later call retry
                    ' reading the configuration.
                    initializing = False
                    Throw New ApplicationException("Fehler in Server.Initialize beim Einlesen der Konfiguration:", ex)
                End Try

                GARDALOR.FA367.DocServer.InterestManager.Initialize(GARDALOR.FA367.DocServer.Configuration.EZBInterestRates)

                initialized = True
                initializing = False
            End If
        End SyncLock
    End Sub

    ''' <summary>
    ''' Any failure, including one from Initialize, is logged and rethrown wrapped in an
    ''' ApplicationException. UseDDE is passed straight to the Session constructor.
    ''' </summary>
    Public Shared Function NewSession(Optional UseDDE As Boolean = True) As Session
        Try
            Initialize()
            Return New Session(UseDDE)
        Catch ex As Exception
            Reporting.ErrorMessage("Fehler bei Server.NewSession: ", ex)
            Throw New ApplicationException("Fehler in Server.NewSession:", ex)
        End Try
    End Function


End Class
End Namespace
