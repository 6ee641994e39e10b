''' <summary>
''' The trial period and the licence check. The trial runs 30 days from the install date kept,
''' encoded, in My.Settings.InstallDate; a licence is a name, a serial and an unlock code kept in
''' My.Settings.RegName, RegSerial and RegistrationKey.
''' </summary>
Public Module mReg

    ''' <summary>
    ''' Length of the trial, and of a temporary licence, in days.
    ''' </summary>
    Private Const TrialDays As Integer = 30

    ''' <summary>
    ''' Public half of the key that signs unlock codes. The private half is kept by no one, so no
    ''' unlock code can be made from anything in this program.
    ''' </summary>
    Private Const PublicKey As String = "<RSAKeyValue><Modulus>" & _
        "ncJFFLOrSPBASOqHT2Y2UbuYusWJkmLdtnwnHaDAtuPJA72MuF9e2/7cdHHoe4n/78SxIGmTQz9aU761ne9vL0Th" & _
        "pH6Lxf+bPVhf+XwZDucET03yJEKpFZ7014+PyYhhnO5ulAZ+30vGQSFEelUn1ytG7dVuweYWV+vbj6wYbsolz1Qt" & _
        "2ZX9qnv7QMyGXC1GwS0oIg+v9MOXTod6dGWbwPXqgKaP7wzljujXQpbi1DKbiUF/aSgdAwYxqUt1+fDLxqZnXvi+" & _
        "Dg0N7ugOnSJUHIwX8t8Ghq1KeePvuYRpr2Oz/oJBK5uYEIpSwGRqQAg11e61rCiEGEXfU24z0b8OdQ==" & _
        "</Modulus><Exponent>AQAB</Exponent></RSAKeyValue>"

    ''' <summary>
    ''' Failed registrations in this run. RegisterGame refuses further tries once it reaches 3.
    ''' </summary>
    Public RegTries As Integer = 0

    ''' <summary>
    ''' The reversible text encoding the install date is stored in. Used without New, as
    ''' Dim A32 As mReg.ModReg.
    ''' </summary>
    Public Structure ModReg
        ' A Structure needs one instance field; the encoding itself keeps no state.
        Private Unused As Byte

        ''' <summary>
        ''' Each character becomes four hex digits of its code mixed with its position, so
        ''' "2007-01-01" gives 40 digits.
        ''' </summary>
        Public Function ConvertA32(ByVal Text As String) As String
            Dim Result As String = ""
            Dim i As Integer
            If Text Is Nothing Then Return ""
            For i = 0 To Text.Length - 1
                Result = Result & Hex(AscW(Text.Chars(i)) Xor Mask(i)).PadLeft(4, "0"c)
            Next i
            Return Result
        End Function

        ''' <summary>
        ''' Undoes ConvertA32. Text it did not make (the setting's default, "", Nothing) gives "",
        ''' whose DayNumber is 0.
        ''' </summary>
        Public Function DecodeA32(ByVal Text As String) As String
            Dim Result As String = ""
            Dim Code As Integer
            Dim i As Integer
            If Text Is Nothing OrElse Text.Length Mod 4 <> 0 Then Return ""
            For i = 0 To Text.Length \ 4 - 1
                If Not Integer.TryParse(Text.Substring(i * 4, 4), Globalization.NumberStyles.AllowHexSpecifier, _
                        Globalization.CultureInfo.InvariantCulture, Code) Then Return ""
                Result = Result & ChrW(Code Xor Mask(i))
            Next i
            Return Result
        End Function

        Private Function Mask(ByVal Position As Integer) As Integer
            Return (Position * 37 + 91) And &HFF
        End Function
    End Structure

    ''' <summary>
    ''' Day ordinal of a "yyyy-MM-dd" date, so the difference of two is a number of days. Text
    ''' that is not such a date gives 0.
    ''' </summary>
    Public Function DayNumber(ByVal DateText As String) As Integer
        Dim Day As Date
        If Not Date.TryParseExact(DateText, "yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture, _
                Globalization.DateTimeStyles.None, Day) Then Return 0
        Return CInt(Day.Ticks \ TimeSpan.TicksPerDay)
    End Function

    ''' <summary>
    ''' Days left of the 30 counted from the decoded install date; below 1 means expired. Applies
    ''' to an unregistered copy and to a temporary licence (RegName "Temporary License", "TempLic"
    ''' or "Test"); a full licence never runs out and gets Integer.MaxValue.
    ''' </summary>
    Public Function GetDaysLeft() As Integer
        Dim A32 As ModReg
        Dim Installed As Integer
        Dim Today As Integer
        If CheckKey("") Then
            If Not (My.Settings.RegName = "Temporary License" Or My.Settings.RegName = "TempLic" Or My.Settings.RegName = "Test") Then
                Return Integer.MaxValue
            End If
        End If
        Installed = DayNumber(A32.DecodeA32(My.Settings.InstallDate))
        Today = DayNumber(Date.Today.ToString("yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture))
        Return TrialDays - (Today - Installed)
    End Function

    ''' <summary>
    ''' True when Key (or, for "", the stored My.Settings.RegistrationKey) is a valid signature
    ''' over the stored RegName and RegSerial. Empty, missing or malformed values are refused.
    ''' </summary>
    Public Function CheckKey(ByVal Key As String) As Boolean
        Dim RegName As String = My.Settings.RegName
        Dim RegSerial As String = My.Settings.RegSerial
        ' VB compares Nothing equal to "", so values lost in an upgrade are refused here too.
        If Key = "" Then Key = My.Settings.RegistrationKey
        If RegName = "" Or RegSerial = "" Or Key = "" Then Return False
        Try
            Using rsa As New Security.Cryptography.RSACryptoServiceProvider
                rsa.FromXmlString(PublicKey)
                Return rsa.VerifyData(Text.Encoding.UTF8.GetBytes(RegName & "|" & RegSerial), "SHA256", _
                    Convert.FromBase64String(Key))
            End Using
        Catch ex As Exception
            ' A key that is not Base64 or not a signature of the right length is simply invalid.
            Return False
        End Try
    End Function

End Module
