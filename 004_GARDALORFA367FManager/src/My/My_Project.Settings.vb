' Migrates user settings from an earlier application version via Upgrade, then persists them with
' Save.
Option Strict On

Namespace My

    Partial Friend NotInheritable Class MySettings
    End Class

End Namespace

Public Module SettingsMigration

    Public Sub UpgradeSettings()
        My.Settings.Upgrade()
        My.Settings.Save()
    End Sub

End Module
