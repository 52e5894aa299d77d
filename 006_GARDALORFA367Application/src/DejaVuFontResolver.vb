Imports PdfSharp.Fonts

''' <summary>
''' Gives PdfSharp the font files where it cannot ask Windows for them (under Mono): every family
''' the PDF output names is drawn with the machine's DejaVu fonts, a serif family such as
''' "Times New Roman" with DejaVu Serif, a fixed-width one with DejaVu Sans Mono and any other
''' ("Arial", "Tahoma") with DejaVu Sans. A bold or italic face the machine lacks is simulated
''' from the regular one. Without DejaVu fonts it answers Nothing and PdfSharp asks the platform.
''' </summary>
Public Class DejaVuFontResolver
    Implements IFontResolver

    Private Shared ReadOnly FontFolders As String() = {"/usr/share/fonts/truetype/dejavu", "/usr/share/fonts/dejavu", "/usr/local/share/fonts"}

    Public Function ResolveTypeface(familyName As String, isBold As Boolean, isItalic As Boolean) As FontResolverInfo Implements IFontResolver.ResolveTypeface
        Dim name As String = If(familyName, "").ToLowerInvariant
        Dim family As String = "DejaVuSans"
        If name.Contains("mono") OrElse name.Contains("courier") OrElse name.Contains("consolas") Then
            family = "DejaVuSansMono"
        ElseIf name.Contains("times") OrElse name.Contains("georgia") OrElse name.Contains("garamond") OrElse name.Contains("cambria") OrElse (name.Contains("serif") AndAlso Not name.Contains("sans")) Then
            family = "DejaVuSerif"
        End If
        ' The face with both styles first, then with one of them, then the regular face; what the
        ' found face lacks is simulated.
        For Each style In {(isBold, isItalic), (isBold, False), (False, isItalic), (False, False)}
            Dim file As String = FindFace(family, style.Item1, style.Item2)
            If file IsNot Nothing Then Return New FontResolverInfo(file, isBold AndAlso Not style.Item1, isItalic AndAlso Not style.Item2)
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' The face name is the font file's path, e.g. /usr/share/fonts/truetype/dejavu/DejaVuSerif-Bold.ttf.
    ''' </summary>
    Public Function GetFont(faceName As String) As Byte() Implements IFontResolver.GetFont
        Return IO.File.ReadAllBytes(faceName)
    End Function

    ''' <summary>
    ''' DejaVu names its styles Bold, Italic (Serif) or Oblique (Sans, Sans Mono) and BoldItalic or
    ''' BoldOblique.
    ''' </summary>
    Private Shared Function FindFace(family As String, bold As Boolean, italic As Boolean) As String
        Dim slant As String = If(family = "DejaVuSerif", "Italic", "Oblique")
        Dim style As String = If(bold, "Bold", "") & If(italic, slant, "")
        Dim fileName As String = family & If(style = "", "", "-" & style) & ".ttf"
        For Each folder In FontFolders
            Dim path As String = IO.Path.Combine(folder, fileName)
            If IO.File.Exists(path) Then Return path
        Next
        Return Nothing
    End Function

End Class
