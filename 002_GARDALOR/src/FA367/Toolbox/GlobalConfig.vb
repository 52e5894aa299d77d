' Holds process-wide logging settings: a log file path that LogTools fills on first use, a debug
' mode, and a log level kept in My.Settings. The enums order levels from None (0) to Debug (4), so
' they can be compared numerically.
Imports System.Management
Imports System.Runtime.CompilerServices
Imports System.Windows
Namespace FA367.Toolbox

    Public Module GlobalConfig


        Public Property LogFilePath As String = ""

        Public Property DebugMode As DebugModeEnum = DebugModeEnum.Debug

        Public Property LogLevel As LogLevelEnum
            Get
                Return My.Settings.LogLevel
            End Get
            Set(value As LogLevelEnum)
                ' Saving only on a real change means assigning the current level again does not
                ' write the settings.
                If value <> My.Settings.LogLevel Then
                    My.Settings.LogLevel = value
                    SettingsHelper.SafeSave(My.Settings)
                End If
            End Set
        End Property

        Public Enum LogLevelEnum
            None
            Errors
            Warnings
            Info
            Debug
        End Enum

        Public Enum DebugModeEnum
            Normal
            Debug
            DebugExtended
        End Enum


    End Module

End Namespace
