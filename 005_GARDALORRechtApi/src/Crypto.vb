Imports System
Imports System.Security.Cryptography
Imports System.Text
Public Class Crypto
    ''' <summary>
    ''' Substitution table: digit d is written as the character at position d+1, so its ten
    ''' characters must stay distinct for decoding.
    ''' </summary>
    Private Shared Codes2 As String = "C7G8DAEHF0"
    ''' <summary>
    ''' Permutation of the eight date digits; each of 1 to 8 must appear exactly once for
    ''' DeScrumbleDate to invert it.
    ''' </summary>
    Private Shared Order As String = "37261485"

    Public Shared Function ScrumbleDate(dat As Date) As String
        Dim tmp As String
        Dim neu As String
        Dim i As Integer

        ' Example: 2024-03-15 gives "20240315"; Order then picks positions 3,7,2,6,1,4,8,5,
        ' yielding digits "21032450" before substitution.
        tmp = Format(dat, "yyyyMMdd")
        neu = ""
        For i = 1 To Len(Order)
            neu += M(tmp, Val(Mid(Order, i, 1)))
        Next i
        Return neu
    End Function

    Public Shared Function DeScrumbleDate(scrumbledDate As String) As Date
        Dim tmp As String
        Dim i As Integer
        Dim x As Integer
        Dim v(8) As String

        tmp = ""
        For i = 1 To 8
            ' Output position i came from date position x, so the digit goes back to slot x; v(0)
            ' stays unused.
            x = CType(Mid(Order, i, 1), Integer)
            v(x) = D(scrumbledDate, i)
        Next i
        For i = 1 To 8
            tmp += v(i)
            If (i = 4 Or i = 6) Then
                tmp += "-"
            End If
        Next
        Dim tmpdat As Date
        ' A character missing from Codes2 decodes to "-1", and an impossible date also fails here,
        ' so bad input yields the fixed fallback.
        If (Date.TryParseExact(tmp, "yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, tmpdat)) Then
            Return tmpdat
        Else
            Return #1980-01-01#
        End If
    End Function

    Private Shared Function M(tmp As String, pos As Integer) As String
        Dim i As Integer

        i = CInt(Val(Mid(tmp, pos, 1))) + 1
        Return Mid(Codes2, i, 1)
    End Function

    Private Shared Function D(tmp As String, pos As Integer) As String
        Dim i As String

        i = Mid(tmp, pos, 1)
        ' InStr is 1-based, so subtracting one restores the digit, which is returned as a string.
        Return (InStr(Codes2, i) - 1)
    End Function

    Public Shared Function SegmentKey(Text As String) As String
        Dim Result As String
        Dim i As Integer

        Result = ""
        ' Example: "ABCDEFGHIJ" becomes "ABCD-EFGH-IJ"; DeSegmentKey undoes this by reading four
        ' characters every five.
        For i = 1 To Len(Text) Step 4
            If (Result <> "") Then Result += "-"
            Result += Mid(Text, i, 4)
        Next i
        Return Result
    End Function

    Public Shared Function DeSegmentKey(Text As String) As String
        Dim Result As String
        Dim i As Integer

        Result = ""
        For i = 1 To Len(Text) Step 5
            Result += Mid(Text, i, 4)
        Next i
        Return Result
    End Function

    Public Shared Sub CreateKeys(ByRef PrivateKey As String, ByRef PublicKey As String)
        Dim RSA As RSACryptoServiceProvider

        RSA = New RSACryptoServiceProvider
        ' The True form includes the private parameters; the False form holds only modulus and
        ' exponent.
        PrivateKey = RSA.ToXmlString(True)
        PublicKey = RSA.ToXmlString(False)
    End Sub

    Public Shared Function MD5StringHash(strString As String, Salz1 As String, Salz2 As String) As String
        Dim arrbyteHashValue2 As Byte()
        Dim objMD5CryptoServiceProvider As MD5CryptoServiceProvider
        Dim arrbyteValueToHash As Byte()
        Dim strHashData As String
        Dim strTmp As String
        Dim i As Integer

        objMD5CryptoServiceProvider = New MD5CryptoServiceProvider
        strHashData = ""
        strTmp = ""
        ' The salts wrap the input, and Encoding.ASCII maps non-ASCII characters to '?' before
        ' hashing.
        arrbyteValueToHash = Encoding.ASCII.GetBytes(Salz1 + strString + Salz2)
        arrbyteHashValue2 = objMD5CryptoServiceProvider.ComputeHash(arrbyteValueToHash)
        For i = 0 To arrbyteHashValue2.Length - 1
            strTmp = Hex(arrbyteHashValue2(i))
            ' Hex drops leading zeros, so padding keeps two uppercase characters per byte for a
            ' 32-character result.
            If Len(strTmp) = 1 Then strTmp = "0" + strTmp
            strHashData += strTmp
        Next
        Return strHashData
    End Function
End Class
