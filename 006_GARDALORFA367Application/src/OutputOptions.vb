' Holds the print and output settings for a report, and notifies bound views when the output mode
' changes. OptionTitle derives the report heading from OptionPrintOutputMode, preferring a
' user-set title for that mode and otherwise a fixed default. SaveAsMySettings copies a set of
' these properties into My.Settings, and LoadFromMySettings reads the output mode back from there,
' replacing whatever value the object held.
Imports System.ComponentModel
Imports System.Runtime.CompilerServices
Imports System.Runtime.Serialization

Public Class OutputOptions
    Implements INotifyPropertyChanged
    Implements ISerializable

    ''' <summary>
    ''' Backing field for OptionPrintOutputMode; within this class it is written only through that
    ''' property's setter, so every change raises PropertyChanged.
    ''' </summary>
    Private _OptionPrintOutputMode As Byte

    Property OptionMainChoiceZahlungsplan As Boolean

    ''' <summary>
    ''' CallerMemberName supplies the calling member's name, so a call from the
    ''' OptionPrintOutputMode setter raises the event with "OptionPrintOutputMode" without passing
    ''' it explicitly.
    ''' </summary>
    Public Sub NotifyPropertyChanged(<CallerMemberName> Optional ByVal propertyName As String = "")
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub

    Public Property OptionPrintOutputMode As Byte
        Set(value As Byte)
            _OptionPrintOutputMode = value
            ' Only this property raises a notification; the auto-implemented properties change
            ' silently, so bindings to them do not refresh on their own.
            NotifyPropertyChanged()
        End Set
        Get
            Return _OptionPrintOutputMode
        End Get
    End Property

    Property OptionPrintIbanAusgeben As Boolean
    Property OptionPrintAddInterestUntilToday As Boolean
    Property OptionPrintInterestDay As Date?
    Property OptionPrintAddSums As Boolean
    ''' <summary>
    ''' Nullable so that "not chosen" stays distinct from False; SaveAsMySettings relies on this to
    ''' skip writing an unset value.
    ''' </summary>
    Property OptionPrintDelayedPayment As Boolean?

    Property OptionPrintPrintPartialUntil As Date?
    Property OptionPrintBASEOUT_headerFontName As String
    Property OptionPrintBASEOUT_tableFontName As String
    Property OptionPrintWeiterenTextAusgeben As Boolean
    Property OptionPrintWeiterenText As String
    Property OptionPrintZusatzText As String
    Property OptionPrintZusatzTextAusgeben As Boolean
    Property OptionPrintOrientationLandscape As Boolean
    Property OptionPrintAusgabeZinssatzAbsolut As Boolean
    Property OptionTitleForderungsaufstellung As String
    Property OptionTitleAuszug As String
    Property OptionTitleZahlungsplan As String
    Public ReadOnly Property OptionTitle As String
        Get
            ' Modes 0, 1 and 2 each have their own override. For example, mode 1 with
            ' OptionTitleAuszug empty returns the fixed mode-1 text. Any value from 3 to 255
            ' returns the mode-0 default without consulting OptionTitleForderungsaufstellung.
            Select Case OptionPrintOutputMode
                Case 0
                    ' In Visual Basic a Nothing string compares equal to "", so an override that
                    ' was never assigned also falls back to the default.
                    If Not OptionTitleForderungsaufstellung = "" Then
                        Return OptionTitleForderungsaufstellung
                    Else
                        Return("Forderungsaufstellung nach § 367*")
                    End If
                Case 1
                    If Not OptionTitleAuszug = "" Then
                        Return OptionTitleAuszug
                    Else
                        Return("Forderungsaufstellung nach § 367 (Auszug) *")
                    End If
                Case 2
                    If Not OptionTitleZahlungsplan = "" Then
                        Return OptionTitleZahlungsplan
                    Else
                        Return("Zahlungsplan nach § 367 (Auszug) *")
                    End If
                Case Else
                    Return("Forderungsaufstellung nach § 367*")

            End Select
        End Get
    End Property

    Property OptionPrintLogoDistanceX As Double
    Property OptionPrintLogoDistanceY As Double
    Property OptionPrintLogoSizeX As Double
    Property OptionPrintLogoSizeY As Double
    Property OptionPrintLogoSize100 As Boolean
    Property OptionPrintLogo_Filename As Boolean
    Property OptionPrintLogoPosition As Byte
    Property OptionPrintUse_Logo As Boolean

    Sub New()

    End Sub

    ''' <summary>
    ''' Loads the <see cref="OutputOptions"/> from the <see cref="My.Settings"/> and overrides existing values with the values from MySettings!
    ''' </summary>
    Sub LoadFromMySettings()
        With My.Settings
            ' Assigning through the property rather than the field raises PropertyChanged, so
            ' bound views pick up the loaded mode.
            OptionPrintOutputMode = .OptionPrintOutputMode
        End With
    End Sub

    ''' <summary>
    ''' Stores the current options as values in <see cref="My.Settings"/>
    ''' </summary>
    Sub SaveAsMySettings()
        ' Titles, logo settings and interest options are not among the values written here.
        My.Settings.OptionPrintAusgabeZinssatzAbsolut = OptionPrintAusgabeZinssatzAbsolut
        My.Settings.OptionPrintIbanAusgeben = OptionPrintIbanAusgeben
        My.Settings.OptionPrintOrientationLandscape = OptionPrintOrientationLandscape
        My.Settings.OptionPrintOutputMode = OptionPrintOutputMode
        My.Settings.OptionPrintWeiterenText = OptionPrintWeiterenText
        My.Settings.OptionPrintWeiterenTextAusgeben = OptionPrintWeiterenTextAusgeben
        My.Settings.OptionPrintZusatzText = OptionPrintZusatzText
        My.Settings.OptionPrintZusatzTextAusgeben = OptionPrintZusatzTextAusgeben
        My.Settings.BASEOUT_headerFontName = OptionPrintBASEOUT_headerFontName
        My.Settings.BASEOUT_tableFontName = OptionPrintBASEOUT_tableFontName
        ' When the value is unset, the stored setting keeps its previous value rather than being
        ' cleared.
        If OptionPrintDelayedPayment.HasValue Then My.Settings.OptionPrintDelayedPayment = OptionPrintDelayedPayment

    End Sub

    Sub LoadFromFile()

    End Sub
    Sub SaveAsFile()

    End Sub

    ''' <summary>
    ''' RaiseEvent does nothing when no handler is attached, so NotifyPropertyChanged can run before
    ''' any view subscribes.
    ''' </summary>
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Public Sub GetObjectData(info As SerializationInfo, context As StreamingContext) Implements ISerializable.GetObjectData
    End Sub
End Class
