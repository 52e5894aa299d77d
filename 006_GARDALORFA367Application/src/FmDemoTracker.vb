Option Strict On
Option Explicit On

Imports GARDALOR.FA367.Toolbox
Imports GARDALOR.FA367.FManager
Imports Microsoft.Win32
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Zeitraum-Tracker der Demoversion.
''' </summary>
''' <remarks>
''' Misst die Frist vom ersten Aufruf der App an (28 Tage).
''' Zwei Stellen gegen den "Reset"-Trick:
''' Registry (SaveSetting/GetSetting) und eine versteckte kodierte Datei.
''' Geht die Zeit rueckwaerts oder liegt das Ende zu weit in der Zukunft,
''' wird blockiert (sichere Seite).
''' </remarks>
Public NotInheritable Class FmDemoTracker

   ''' <summary>
   ''' These names and XorK must stay unchanged, or values stored earlier are no longer found or
   ''' decode to other dates.
   ''' </summary>
   Private Const RegApp As String = "MSWinState"
   Private Const RegSection As String = "Cache"
   Private Const PdOrdner As String = "Microsoft\Windows\Caches"
   Private Const XorK As Long = 6000857718992154672L
   ''' <summary>
   ''' Stored as the end date when blocking. It lies in the past and the earliest end wins, so a
   ''' block persists on later calls.
   ''' </summary>
   Private Shared ReadOnly TotMarke As New Date(1999, 12, 31)

   Private Sub New()
   End Sub


   ''' <summary>
   ''' Liefert das Datum des ersten Aufrufs (Ablauftag minus 28 Tage) und schreibt
   ''' Registry und Datei fort; bei Widerspruch wird blockiert.
   ''' </summary>
   ''' <returns>Aufrufdatum.</returns>
   Public Shared Function ErsterGebrauch() As Date

      Dim heute As Date = Date.Today
      Dim regEnde As Date? = LiesReg("E") ' Ablaufzeitpunkt aus Registry
      Dim regSeen As Date? = LiesReg("S") ' letzter beobachteter Zeitpunkt aus Registry
      Dim dateiEnde As Date? = Nothing
      Dim dateiSeen As Date? = Nothing
      LiesDatei(dateiEnde, dateiSeen)
      ' Widerspruch "Zeit geht rueckwaerts": der spaeteste beobachtete Zeitpunkt
      ' ueber beide Stellen liegt nach heute -> blockieren.
      Dim aeltesterSeen As Date? = AeltestesNothingIgnorieren(regSeen, dateiSeen, True)
      If aeltesterSeen.HasValue AndAlso heute < aeltesterSeen.Value Then Return Blockieren() ' Zuruecksetzen -> blockieren
      ' The earlier end over both stores wins, so deleting or altering one store cannot extend
      ' the trial.
      Dim ende As Date? = AeltestesNothingIgnorieren(regEnde, dateiEnde, False)
      If Not ende.HasValue Then ende = DateAdd(DateInterval.Day, 28, heute) ' Erster Aufruf -> Ende = heute + 28 Tage
      ' Example: an end stored on day 1 is day 29. With the clock set back to day 0, 29 > 0 +
      ' 28 blocks.
      If CDate(ende) > DateAdd(DateInterval.Day, 28, heute) Then Return Blockieren()
      Dim gesehen As Date = If(aeltesterSeen.HasValue AndAlso aeltesterSeen.Value > heute, CDate(aeltesterSeen), heute)
      ' Both stores are rewritten on each call, so a deleted one is restored from the other.
      SchreibeReg("E", CDate(ende))
      SchreibeReg("S", gesehen)
      SchreibeDatei(CDate(ende), gesehen)
      ' Example: a first call on day 3 stores end day 31 and returns day 3, as do later calls.
      Return DateAdd(DateInterval.Day, -28, CDate(ende)) ' Aufrufdatum

   End Function

   Private Shared Function Blockieren() As Date ' Blockieren: Ende auf TotMarke, Aufruf = TotMarke - 28 Tage
      SchreibeReg("E", TotMarke)
      SchreibeReg("S", Date.Today)
      SchreibeDatei(TotMarke, Date.Today)
      Return DateAdd(DateInterval.Day, -28, TotMarke)
   End Function

   Private Shared Function AeltestesNothingIgnorieren(ByVal a As Date?, ByVal b As Date?, ByVal spaetestes As Boolean) As Date?
      If Not a.HasValue Then Return b
      If Not b.HasValue Then Return a
      Return If(spaetestes, If(a.Value > b.Value, a, b), If(a.Value < b.Value, a, b))
   End Function

   Private Shared Function Schluessel() As String
      ' All users of one machine and domain get the same key and share the file, while registry
      ' values stay per user.
      Dim basis As String = (Environment.MachineName & "|" & Environment.UserDomainName).ToUpperInvariant()
      Using sha As SHA256 = SHA256.Create()
         Return BitConverter.ToString(sha.ComputeHash(Encoding.UTF8.GetBytes(basis))).Replace("-", "").Substring(0, 16)
      End Using
   End Function

   Private Shared Function Kodiere(ByVal d As Date) As String
      Return Convert.ToString(d.Ticks Xor XorK, 16)
   End Function

   Private Shared Function Dekodiere(ByVal s As String) As Date?
      Try
         ' Invalid hex or ticks outside the Date range give Nothing, which is treated as no
         ' stored value.
         Return New Date(Convert.ToInt64(s, 16) Xor XorK)
      Catch
         Return Nothing
      End Try
   End Function

   Private Shared Function LiesReg(ByVal feld As String) As Date?
      Try
         Dim Wert As String = GetSetting(RegApp, RegSection, Schluessel() & feld, "")
         If Wert = "" Then Return Nothing
         Return Dekodiere(Wert)
      Catch
         Return Nothing
      End Try
   End Function

   Private Shared Sub SchreibeReg(ByVal feld As String, ByVal d As Date)
      Try : SaveSetting(RegApp, RegSection, Schluessel() & feld, Kodiere(d)) : Catch : End Try
   End Sub

   Private Shared Function DateiPfad() As String
      Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), PdOrdner, Schluessel() & ".dat")
   End Function

   Private Shared Sub LiesDatei(ByRef ende As Date?, ByRef seen As Date?)
      ende = Nothing : seen = Nothing
      Try
         Dim p As String = DateiPfad()
         If Not File.Exists(p) Then Return
         Dim Zeilen() As String = File.ReadAllLines(p)
         If Zeilen.Length >= 1 Then ende = Dekodiere(Zeilen(0))
         If Zeilen.Length >= 2 Then seen = Dekodiere(Zeilen(1))
      Catch
      End Try
   End Sub

   Private Shared Sub SchreibeDatei(ByVal ende As Date, ByVal seen As Date)
      Try
         Dim p As String = DateiPfad()
         Directory.CreateDirectory(Path.GetDirectoryName(p))
         File.WriteAllLines(p, {Kodiere(ende), Kodiere(seen)})
      Catch
      End Try
   End Sub
End Class
