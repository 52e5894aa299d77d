''' <summary>
''' Upgrades stored user settings and saves them straight away.
''' </summary>
Public Module SettingsMigration
    Public Sub UpgradeSettings()
        My.Settings.Upgrade()
        My.Settings.Save()
    End Sub
End Module
