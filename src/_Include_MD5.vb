Option Explicit On

Imports System.Web

'********************************************************
'* MD5 摘要 (RFC 1321)，32 位字以 0 到 2^32-1 的 Long 表示
'********************************************************
Public Class _Include_MD5
    Public SytavexPersonal_Host_Class_Object
    Public mdfive
    ''' <summary>
    ''' Filled in New: m_lOnBits(i) has the low i+1 bits set and m_l2Power(i) is 2^i, so
    ''' m_lOnBits(31) is &amp;HFFFFFFFF and m_l2Power(4) is 16.
    ''' </summary>
    Public m_lOnBits(31) As Object
    Public m_l2Power(31) As Object
    '密码与数据的摘要长度
    Public Pmode = 16
    Public Dmode = 32

    Private Response As HttpResponse = HttpContext.Current.Response
    Private Request As HttpRequest = HttpContext.Current.Request
    Private Server As HttpServerUtility = HttpContext.Current.Server
    Private Session As System.Web.SessionState.HttpSessionState = HttpContext.Current.Session

    Public Sub New()
        For i = 0 To 31
            m_l2Power(i) = CLng(2 ^ i)
            m_lOnBits(i) = CLng(2 ^ (i + 1)) - 1
        Next
    End Sub

    Public Sub SytavexPersonal_InitIncludeFiles()
    End Sub

    Public Sub SytavexPersonal_UnloadIncludeFiles()
    End Sub

    Public Sub SytavexPersonal_Page_Init()
        On Error GoTo Err_Handle
        Response.Write("")
        Exit Sub
Err_Handle:
        Utilities.VbHelpers.AppendLogLine("" & Err.Description)
    End Sub

    Public Function LShift(ByRef lValue, ByRef iShiftBits)
        If iShiftBits = 0 Then Return lValue
        If iShiftBits > 31 Then Return 0L
        ' Bits that would pass bit 31 are masked off before multiplying, so the result stays
        ' within 32 bits. LShift(&H80000001, 1) keeps 1 and gives 2.
        LShift = (lValue And m_lOnBits(31 - iShiftBits)) * m_l2Power(iShiftBits)
    End Function

    Public Function RShift(ByRef lValue, ByRef iShiftBits)
        If iShiftBits = 0 Then Return lValue
        If iShiftBits > 31 Then Return 0L
        ' Integer division. Values here are never negative, so this acts as a logical right shift.
        RShift = lValue \ m_l2Power(iShiftBits)
    End Function

    Public Function RotateLeft(ByRef lValue, ByRef iShiftBits)
        ' Meant for shifts of 1 to 31. RotateLeft(&H80000000, 1) gives 0 Or 1 = 1.
        RotateLeft = LShift(lValue, iShiftBits) Or RShift(lValue, 32 - iShiftBits)
    End Function

    Public Function AddUnsigned(ByRef lX, ByRef lY)
        ' A Long holds the sum of two 32-bit values without overflow, and the mask reduces it
        ' modulo 2^32.
        AddUnsigned = (lX + lY) And m_lOnBits(31)
    End Function

    Public Function md5_F(ByRef x, ByRef y, ByRef z)
        ' Not on a Long gives a negative number, but And with a nonnegative operand brings the
        ' result back into 0 to 2^32-1. For that reason F and G need no mask.
        md5_F = (x And y) Or ((Not x) And z)
    End Function

    Public Function md5_G(ByRef x, ByRef y, ByRef z)
        md5_G = (x And z) Or (y And (Not z))
    End Function

    Public Function md5_H(ByRef x, ByRef y, ByRef z)
        md5_H = x Xor y Xor z
    End Function

    Public Function md5_I(ByRef x, ByRef y, ByRef z)
        ' Here Not z carries sign bits through the Or and Xor, so the mask is needed to return to
        ' 32 bits.
        md5_I = (y Xor (x Or (Not z))) And m_lOnBits(31)
    End Function

    Public Sub md5_FF(ByRef a, ByRef b, ByRef c, ByRef d, ByRef x, ByRef s, ByRef ac)
        ' One step: a becomes b + rotl(a + F(b,c,d) + x + ac, s) modulo 2^32. Because a is ByRef,
        ' the caller's variable changes.
        a = AddUnsigned(RotateLeft(AddUnsigned(a, AddUnsigned(AddUnsigned(md5_F(b, c, d), x), ac)), s), b)
    End Sub

    Public Sub md5_GG(ByRef a, ByRef b, ByRef c, ByRef d, ByRef x, ByRef s, ByRef ac)
        a = AddUnsigned(RotateLeft(AddUnsigned(a, AddUnsigned(AddUnsigned(md5_G(b, c, d), x), ac)), s), b)
    End Sub

    Public Sub md5_HH(ByRef a, ByRef b, ByRef c, ByRef d, ByRef x, ByRef s, ByRef ac)
        a = AddUnsigned(RotateLeft(AddUnsigned(a, AddUnsigned(AddUnsigned(md5_H(b, c, d), x), ac)), s), b)
    End Sub

    Public Sub md5_II(ByRef a, ByRef b, ByRef c, ByRef d, ByRef x, ByRef s, ByRef ac)
        a = AddUnsigned(RotateLeft(AddUnsigned(a, AddUnsigned(AddUnsigned(md5_I(b, c, d), x), ac)), s), b)
    End Sub

    '消息（UTF-8 字节）补位并附上位长，按 16 个 32 位字一组
    Public Function ConvertToWordArray(ByRef sMessage)
        Dim bytes() As Byte = System.Text.Encoding.UTF8.GetBytes("" & sMessage)
        ' Leaves room for the message, the 0x80 byte and 8 length bytes, rounded up to whole
        ' 64-byte blocks. For example, 3 bytes give 16 words and 56 bytes give 32.
        Dim lWordCount = ((bytes.Length + 8) \ 64 + 1) * 16
        Dim lWordArray(lWordCount - 1) As Object
        For i = 0 To lWordCount - 1
            lWordArray(i) = 0L
        Next
        For i = 0 To bytes.Length
            Dim lByte = If(i < bytes.Length, CLng(bytes(i)), 128L)
            ' The loop runs one step past the data to place 0x80. Byte i goes into word i \ 4 at
            ' bit (i Mod 4) * 8, little-endian.
            lWordArray(i \ 4) = lWordArray(i \ 4) Or LShift(lByte, (i Mod 4) * 8)
        Next
        ' The bit length goes in the last two words. For 3 bytes these are 24 and 0.
        lWordArray(lWordCount - 2) = LShift(CLng(bytes.Length), 3)
        lWordArray(lWordCount - 1) = RShift(CLng(bytes.Length), 29)
        ConvertToWordArray = lWordArray
    End Function

    Public Function WordToHex(ByRef lValue)
        WordToHex = ""
        For lCount = 0 To 3
            ' Low byte first, so &H01020304 gives "04030201".
            WordToHex = WordToHex & Right("0" & Hex(RShift(lValue, lCount * 8) And 255), 2).ToLower()
        Next
    End Function

    Public Function MD5(ByRef sMessage, ByRef mdfive)
        Dim lShifts = New Integer() {7, 12, 17, 22, 5, 9, 14, 20, 4, 11, 16, 23, 6, 10, 15, 21}
        Dim x = ConvertToWordArray(sMessage)
        Dim a = &H67452301L, b = &HEFCDAB89L, c = &H98BADCFEL, d = &H10325476L
        For k = 0 To UBound(x) Step 16
            Dim AA = a, BB = b, CC = c, DD = d
            For i = 0 To 63
                ' floor(|sin(i+1)| * 2^32) yields the RFC constant table; i = 0 gives &HD76AA478.
                Dim ac = CLng(Math.Floor(Math.Abs(Math.Sin(i + 1)) * 2 ^ 32))
                ' Four amounts per round, cycled. For example, i = 17 picks index 5, which is 9.
                Dim s = lShifts((i \ 16) * 4 + i Mod 4)
                Select Case i \ 16
                    Case 0 : md5_FF(a, b, c, d, x(k + i Mod 16), s, ac)
                    ' Rounds two to four pick message words by (5i+1), (3i+5) and 7i modulo 16.
                    ' For example, i = 16 uses word 1 of the block.
                    Case 1 : md5_GG(a, b, c, d, x(k + (5 * i + 1) Mod 16), s, ac)
                    Case 2 : md5_HH(a, b, c, d, x(k + (3 * i + 5) Mod 16), s, ac)
                    Case 3 : md5_II(a, b, c, d, x(k + (7 * i) Mod 16), s, ac)
                End Select
                ' Turns (a, b, c, d) into (d, a, b, c), so the word just updated becomes b for the
                ' next step.
                Dim temp = d : d = c : c = b : b = a : a = temp
            Next
            ' Each block's result is added to the values held before that block.
            a = AddUnsigned(a, AA) : b = AddUnsigned(b, BB) : c = AddUnsigned(c, CC) : d = AddUnsigned(d, DD)
        Next
        If mdfive = 16 Then
            ' The middle 16 digits of the full digest. An empty message gives
            ' d41d8cd98f00b204e9800998ecf8427e in full and 8f00b204e9800998 here.
            MD5 = WordToHex(b) & WordToHex(c)
        Else
            MD5 = WordToHex(a) & WordToHex(b) & WordToHex(c) & WordToHex(d)
        End If
    End Function
End Class
