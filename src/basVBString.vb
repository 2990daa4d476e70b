''' <summary>
''' Takes and measures parts of strings by Shift_JIS byte counts, so a character counts as one or
''' two bytes. Each byte function encodes the whole string again, picks a byte range, and decodes
''' that range back to text; no state is shared between calls. The length function counts text
''' elements instead of bytes.
''' </summary>
Module basVBString
    Public Function WAKO_LeftB(ByVal stTarget As String, ByVal iByteSize As Integer) As String
        Dim byTarget() As Byte
        Dim cEncoding As System.Text.Encoding
        Dim stRet As String

        'Encodingを作成する
        cEncoding = System.Text.Encoding.GetEncoding("Shift_JIS")

        byTarget = cEncoding.GetBytes(stTarget)
        ' A cut through the middle of a two-byte character leaves a lone byte that does not decode
        ' to the original character.
        stRet = cEncoding.GetString(byTarget, 0, iByteSize)

        WAKO_LeftB = stRet
        Exit Function
    End Function

    Public Function WAKO_LenB(ByVal stTarget As String) As Integer
        Dim byTarget() As Byte
        Dim cEncoding As System.Text.Encoding
        Dim iRet As Integer

        'Encodingを作成する
        cEncoding = System.Text.Encoding.GetEncoding("Shift_JIS")

        byTarget = cEncoding.GetBytes(stTarget)

        ' For example, "aあ" gives 3: one byte for "a" and two for "あ".
        iRet = byTarget.Length
        WAKO_LenB = iRet
        Exit Function
    End Function

    Public Function WAKO_Length(ByVal stTarget As String) As Integer
        Dim Info As System.Globalization.StringInfo
        Dim iRet As Integer

        Info = New System.Globalization.StringInfo(stTarget)
        ' A surrogate pair, or a base character with combining marks, counts as one.
        iRet = Info.LengthInTextElements()

        WAKO_Length = iRet
    End Function

    Public Function WAKO_MidB(ByVal stTarget As String, ByVal iStart As Integer, ByVal iByteSize As Integer) As String
        Dim byTarget() As Byte
        Dim cEncoding As System.Text.Encoding
        Dim stRet As String

        'Encodingを作成する
        cEncoding = System.Text.Encoding.GetEncoding("Shift_JIS")

        byTarget = cEncoding.GetBytes(stTarget)
        ' iStart is 1-based, so it is shifted to a 0-based index. For example, "aあ" with start 2
        ' and size 2 returns "あ".
        stRet = cEncoding.GetString(byTarget, iStart - 1, iByteSize)

        WAKO_MidB = stRet
        Exit Function
    End Function

    Public Function WAKO_RightB(ByVal stTarget As String, ByVal iByteSize As Integer) As String
        Dim byTarget() As Byte
        Dim cEncoding As System.Text.Encoding
        Dim stRet As String

        'Encodingを作成する
        cEncoding = System.Text.Encoding.GetEncoding("Shift_JIS")

        byTarget = cEncoding.GetBytes(stTarget)
        ' The range starts iByteSize bytes before the end. For example, "aあ" with size 2 starts at
        ' byte 1 and returns "あ".
        stRet = cEncoding.GetString(byTarget, byTarget.Length - iByteSize, iByteSize)

        WAKO_RightB = stRet
        Exit Function
    End Function
End Module
