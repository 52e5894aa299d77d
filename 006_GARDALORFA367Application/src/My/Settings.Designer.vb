Option Strict On
Option Explicit On

Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "16.10.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)

#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
        Private Shared addedHandler As Boolean

        Private Shared addedHandlerLockObject As New Object

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Private Shared Sub AutoSaveSettings(sender As Global.System.Object, e As Global.System.EventArgs)
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub
#End If
#End Region

        Public Shared ReadOnly Property [Default]() As MySettings
            Get

#If _MyType = "WindowsForms" Then
                If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial")>  _
        Public Property BASEOUT_headerFontName() As String
            Get
                Return CType(Me("BASEOUT_headerFontName"),String)
            End Get
            Set
                Me("BASEOUT_headerFontName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial")>  _
        Public Property BASEOUT_tableFontName() As String
            Get
                Return CType(Me("BASEOUT_tableFontName"),String)
            End Get
            Set
                Me("BASEOUT_tableFontName") = value
            End Set
        End Property

        ''' <summary>
        ''' The Bundesbank's page of the base rates, opened from the menu Informationen (Links).
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.bundesbank.de/de/bundesbank/organisation/agb-und-regelungen/basiszinssatz-607820")>  _
        Public Property BasiszinssaetzeBundesbankURL() As String
            Get
                Return CType(Me("BasiszinssaetzeBundesbankURL"),String)
            End Get
            Set
                Me("BasiszinssaetzeBundesbankURL") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property BuchungsTextAnwaltsgebuehr_aussergerichtlich() As String
            Get
                Return CType(Me("BuchungsTextAnwaltsgebuehr_aussergerichtlich"),String)
            End Get
            Set
                Me("BuchungsTextAnwaltsgebuehr_aussergerichtlich") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property BuchungsTextAnwaltsgebuehr_Mahnbescheid() As String
            Get
                Return CType(Me("BuchungsTextAnwaltsgebuehr_Mahnbescheid"),String)
            End Get
            Set
                Me("BuchungsTextAnwaltsgebuehr_Mahnbescheid") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property BuchungsTextAnwaltsgebuehr_Vollstreckungsbescheid() As String
            Get
                Return CType(Me("BuchungsTextAnwaltsgebuehr_Vollstreckungsbescheid"),String)
            End Get
            Set
                Me("BuchungsTextAnwaltsgebuehr_Vollstreckungsbescheid") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property BuchungsTextAnwaltsgebuehr_Instanz1() As String
            Get
                Return CType(Me("BuchungsTextAnwaltsgebuehr_Instanz1"),String)
            End Get
            Set
                Me("BuchungsTextAnwaltsgebuehr_Instanz1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property BuchungsTextAnwaltsgebuehr_Instanz2() As String
            Get
                Return CType(Me("BuchungsTextAnwaltsgebuehr_Instanz2"),String)
            End Get
            Set
                Me("BuchungsTextAnwaltsgebuehr_Instanz2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property BuchungsTextAnwaltsgebuehr_Instanz3() As String
            Get
                Return CType(Me("BuchungsTextAnwaltsgebuehr_Instanz3"),String)
            End Get
            Set
                Me("BuchungsTextAnwaltsgebuehr_Instanz3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property DocumentFolder() As String
            Get
                Return CType(Me("DocumentFolder"),String)
            End Get
            Set
                Me("DocumentFolder") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property FMColumns() As String
            Get
                Return CType(Me("FMColumns"),String)
            End Get
            Set
                Me("FMColumns") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property FMColumnsAskOnChange() As Boolean
            Get
                Return CType(Me("FMColumnsAskOnChange"),Boolean)
            End Get
            Set
                Me("FMColumnsAskOnChange") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property FMColumnsStandard() As String
            Get
                Return CType(Me("FMColumnsStandard"),String)
            End Get
            Set
                Me("FMColumnsStandard") = value
            End Set
        End Property

        ''' <summary>
        ''' The column widths of the file list's saved views, e.g. "A:24;70;180;|B:24;0;200;".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property FMColumnsViews() As String
            Get
                Return CType(Me("FMColumnsViews"), String)
            End Get
            Set
                Me("FMColumnsViews") = Value
            End Set
        End Property

        ''' <summary>
        ''' The file list's root folders used last, newest first, separated by "|".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property FM_FolderMRU() As String
            Get
                Return CType(Me("FM_FolderMRU"), String)
            End Get
            Set
                Me("FM_FolderMRU") = Value
            End Set
        End Property

        ''' <summary>
        ''' The statements opened or saved last (Datei > Zuletzt geöffnet), newest first, separated
        ''' by "|".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property FileMRU() As String
            Get
                Return CType(Me("FileMRU"), String)
            End Get
            Set
                Me("FileMRU") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property FM_ColumnWidthUseDefault() As Boolean
            Get
                Return CType(Me("FM_ColumnWidthUseDefault"),Boolean)
            End Get
            Set
                Me("FM_ColumnWidthUseDefault") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property FM_ColumnWidthUseSaved() As Boolean
            Get
                Return CType(Me("FM_ColumnWidthUseSaved"),Boolean)
            End Get
            Set
                Me("FM_ColumnWidthUseSaved") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property FM_MaxSubDirs() As Integer
            Get
                Return CType(Me("FM_MaxSubDirs"),Integer)
            End Get
            Set
                Me("FM_MaxSubDirs") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property FM_ShowSums() As Boolean
            Get
                Return CType(Me("FM_ShowSums"),Boolean)
            End Get
            Set
                Me("FM_ShowSums") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property FM_ShowVideos() As Boolean
            Get
                Return CType(Me("FM_ShowVideos"),Boolean)
            End Get
            Set
                Me("FM_ShowVideos") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property FM_ShowZahlungenVerbuchen() As Boolean
            Get
                Return CType(Me("FM_ShowZahlungenVerbuchen"),Boolean)
            End Get
            Set
                Me("FM_ShowZahlungenVerbuchen") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property FM_Show_Aktualisierung() As Boolean
            Get
                Return CType(Me("FM_Show_Aktualisierung"),Boolean)
            End Get
            Set
                Me("FM_Show_Aktualisierung") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property FM_Show_Debitor() As Boolean
            Get
                Return CType(Me("FM_Show_Debitor"),Boolean)
            End Get
            Set
                Me("FM_Show_Debitor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property FM_Show_ErrorMessage() As Boolean
            Get
                Return CType(Me("FM_Show_ErrorMessage"),Boolean)
            End Get
            Set
                Me("FM_Show_ErrorMessage") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property FM_Show_FileLastWriteTime() As Boolean
            Get
                Return CType(Me("FM_Show_FileLastWriteTime"),Boolean)
            End Get
            Set
                Me("FM_Show_FileLastWriteTime") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property FM_Show_FileSize() As Boolean
            Get
                Return CType(Me("FM_Show_FileSize"),Boolean)
            End Get
            Set
                Me("FM_Show_FileSize") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property FM_Show_FullPath() As Boolean
            Get
                Return CType(Me("FM_Show_FullPath"),Boolean)
            End Get
            Set
                Me("FM_Show_FullPath") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property FM_Show_InSachen() As Boolean
            Get
                Return CType(Me("FM_Show_InSachen"),Boolean)
            End Get
            Set
                Me("FM_Show_InSachen") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property FM_Show_Mieternummer() As Boolean
            Get
                Return CType(Me("FM_Show_Mieternummer"),Boolean)
            End Get
            Set
                Me("FM_Show_Mieternummer") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property FM_Show_Objekt() As Boolean
            Get
                Return CType(Me("FM_Show_Objekt"),Boolean)
            End Get
            Set
                Me("FM_Show_Objekt") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property FM_Show_Vertragsnummer() As Boolean
            Get
                Return CType(Me("FM_Show_Vertragsnummer"),Boolean)
            End Get
            Set
                Me("FM_Show_Vertragsnummer") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Falsetries() As Integer
            Get
                Return CType(Me("Falsetries"),Integer)
            End Get
            Set
                Me("Falsetries") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("WhiteSmoke")>  _
        Public Property GridViewAlternateCellStyleBackColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("GridViewAlternateCellStyleBackColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("GridViewAlternateCellStyleBackColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property GridViewAlternateCellStyleForeColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("GridViewAlternateCellStyleForeColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("GridViewAlternateCellStyleForeColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property GridViewDefaultCellStyleBackColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("GridViewDefaultCellStyleBackColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("GridViewDefaultCellStyleBackColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property GridViewDefaultCellStyleForeColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("GridViewDefaultCellStyleForeColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("GridViewDefaultCellStyleForeColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property JournalColumns() As String
            Get
                Return CType(Me("JournalColumns"),String)
            End Get
            Set
                Me("JournalColumns") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2000-01-01")>  _
        Public Property LAC() As Date
            Get
                Return CType(Me("LAC"),Date)
            End Get
            Set
                Me("LAC") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property LicenseKey() As String
            Get
                Return CType(Me("LicenseKey"),String)
            End Get
            Set
                Me("LicenseKey") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("20")>  _
        Public Property LogoDistanceX() As Double
            Get
                Return CType(Me("LogoDistanceX"),Double)
            End Get
            Set
                Me("LogoDistanceX") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("20")>  _
        Public Property LogoDistanceY() As Double
            Get
                Return CType(Me("LogoDistanceY"),Double)
            End Get
            Set
                Me("LogoDistanceY") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property LogoPosition() As Byte
            Get
                Return CType(Me("LogoPosition"),Byte)
            End Get
            Set
                Me("LogoPosition") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property LogoSize100() As Boolean
            Get
                Return CType(Me("LogoSize100"),Boolean)
            End Get
            Set
                Me("LogoSize100") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public Property LogoSizeX() As Double
            Get
                Return CType(Me("LogoSizeX"),Double)
            End Get
            Set
                Me("LogoSizeX") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("50")>  _
        Public Property LogoSizeY() As Double
            Get
                Return CType(Me("LogoSizeY"),Double)
            End Get
            Set
                Me("LogoSizeY") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Logo_Filename() As String
            Get
                Return CType(Me("Logo_Filename"),String)
            End Get
            Set
                Me("Logo_Filename") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property NOAC() As Integer
            Get
                Return CType(Me("NOAC"),Integer)
            End Get
            Set
                Me("NOAC") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property OfferCreateMail() As Boolean
            Get
                Return CType(Me("OfferCreateMail"),Boolean)
            End Get
            Set
                Me("OfferCreateMail") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property OptionPrintAusgabeZinssatzAbsolut() As Boolean
            Get
                Return CType(Me("OptionPrintAusgabeZinssatzAbsolut"),Boolean)
            End Get
            Set
                Me("OptionPrintAusgabeZinssatzAbsolut") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property OptionPrintDelayedPayment() As Boolean
            Get
                Return CType(Me("OptionPrintDelayedPayment"),Boolean)
            End Get
            Set
                Me("OptionPrintDelayedPayment") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property OptionPrintGlaeubigerBankdaten() As Boolean
            Get
                Return CType(Me("OptionPrintGlaeubigerBankdaten"),Boolean)
            End Get
            Set
                Me("OptionPrintGlaeubigerBankdaten") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property OptionPrintIbanAusgeben() As Boolean
            Get
                Return CType(Me("OptionPrintIbanAusgeben"),Boolean)
            End Get
            Set
                Me("OptionPrintIbanAusgeben") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property OptionPrintOrientationLandscape() As Boolean
            Get
                Return CType(Me("OptionPrintOrientationLandscape"),Boolean)
            End Get
            Set
                Me("OptionPrintOrientationLandscape") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property OptionPrintOutputMode() As Byte
            Get
                Return CType(Me("OptionPrintOutputMode"),Byte)
            End Get
            Set
                Me("OptionPrintOutputMode") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property OptionPrintRaBankdaten() As Boolean
            Get
                Return CType(Me("OptionPrintRaBankdaten"),Boolean)
            End Get
            Set
                Me("OptionPrintRaBankdaten") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property OptionPrintTitleAuszug() As String
            Get
                Return CType(Me("OptionPrintTitleAuszug"),String)
            End Get
            Set
                Me("OptionPrintTitleAuszug") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property OptionPrintTitleForderungsaufstellung() As String
            Get
                Return CType(Me("OptionPrintTitleForderungsaufstellung"),String)
            End Get
            Set
                Me("OptionPrintTitleForderungsaufstellung") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property OptionPrintTitleZahlungsplan() As String
            Get
                Return CType(Me("OptionPrintTitleZahlungsplan"),String)
            End Get
            Set
                Me("OptionPrintTitleZahlungsplan") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property OptionPrintWeiterenText() As String
            Get
                Return CType(Me("OptionPrintWeiterenText"),String)
            End Get
            Set
                Me("OptionPrintWeiterenText") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property OptionPrintWeiterenTextAusgeben() As Boolean
            Get
                Return CType(Me("OptionPrintWeiterenTextAusgeben"),Boolean)
            End Get
            Set
                Me("OptionPrintWeiterenTextAusgeben") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property OptionPrintZusatzText() As String
            Get
                Return CType(Me("OptionPrintZusatzText"),String)
            End Get
            Set
                Me("OptionPrintZusatzText") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property OptionPrintZusatzTextAusgeben() As Boolean
            Get
                Return CType(Me("OptionPrintZusatzTextAusgeben"),Boolean)
            End Get
            Set
                Me("OptionPrintZusatzTextAusgeben") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property RA_BANK() As String
            Get
                Return CType(Me("RA_BANK"),String)
            End Get
            Set
                Me("RA_BANK") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property RA_BIC() As String
            Get
                Return CType(Me("RA_BIC"),String)
            End Get
            Set
                Me("RA_BIC") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property RA_EMAIL() As String
            Get
                Return CType(Me("RA_EMAIL"),String)
            End Get
            Set
                Me("RA_EMAIL") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property RA_Fax() As String
            Get
                Return CType(Me("RA_Fax"),String)
            End Get
            Set
                Me("RA_Fax") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("DE07 1234 1234 1234 1234 12")>  _
        Public Property RA_IBAN() As String
            Get
                Return CType(Me("RA_IBAN"),String)
            End Get
            Set
                Me("RA_IBAN") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property RA_NAME() As String
            Get
                Return CType(Me("RA_NAME"),String)
            End Get
            Set
                Me("RA_NAME") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property RA_PLZ_ORT() As String
            Get
                Return CType(Me("RA_PLZ_ORT"),String)
            End Get
            Set
                Me("RA_PLZ_ORT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property RA_Strasse() As String
            Get
                Return CType(Me("RA_Strasse"),String)
            End Get
            Set
                Me("RA_Strasse") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property RA_Telefon() As String
            Get
                Return CType(Me("RA_Telefon"),String)
            End Get
            Set
                Me("RA_Telefon") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property RA_Zusatz() As String
            Get
                Return CType(Me("RA_Zusatz"),String)
            End Get
            Set
                Me("RA_Zusatz") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("LightGray")>  _
        Public Property Ratenzahlungsplan_PastEntriesColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Ratenzahlungsplan_PastEntriesColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Ratenzahlungsplan_PastEntriesColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("LightGreen")>  _
        Public Property Ratenzahlungsplan_CurrentEntriesColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Ratenzahlungsplan_CurrentEntriesColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Ratenzahlungsplan_CurrentEntriesColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property Ratenzahlungsplan_FutureEntriesColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Ratenzahlungsplan_FutureEntriesColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Ratenzahlungsplan_FutureEntriesColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property RemoveLink() As Boolean
            Get
                Return CType(Me("RemoveLink"),Boolean)
            End Get
            Set
                Me("RemoveLink") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("test@example.com")>  _
        Public Property Sender_EMail() As String
            Get
                Return CType(Me("Sender_EMail"),String)
            End Get
            Set
                Me("Sender_EMail") = value
            End Set
        End Property

        ''' <summary>
        ''' The release the user chose to skip in the update dialog ("skip this version"); the
        ''' update check no longer offers it.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SkipUpdateVersion() As String
            Get
                Return CType(Me("SkipUpdateVersion"),String)
            End Get
            Set
                Me("SkipUpdateVersion") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property UserCode() As String
            Get
                Return CType(Me("UserCode"),String)
            End Get
            Set
                Me("UserCode") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Demo")>  _
        Public Property VX27ID() As String
            Get
                Return CType(Me("VX27ID"),String)
            End Get
            Set
                Me("VX27ID") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ZinsVerrechnungenAusgebenImQuerformat() As Boolean
            Get
                Return CType(Me("ZinsVerrechnungenAusgebenImQuerformat"),Boolean)
            End Get
            Set
                Me("ZinsVerrechnungenAusgebenImQuerformat") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property tries() As Integer
            Get
                Return CType(Me("tries"),Integer)
            End Get
            Set
                Me("tries") = value
            End Set
        End Property

        ''' <summary>
        ''' Which column width choice of the journal is active: 0 automatic, 1 automatic with
        ''' headers, 2 standard, 3 saved widths.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("2")>
        Public Property JournalColumnWidthMode() As Integer
            Get
                Return CType(Me("JournalColumnWidthMode"), Integer)
            End Get
            Set
                Me("JournalColumnWidthMode") = Value
            End Set
        End Property
    End Class
End Namespace
