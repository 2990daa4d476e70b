' Keeps up to ten mail templates in module-wide parallel arrays, loads them from and saves them to
' an INI file named after the executable, and fills numbered placeholders in a body.
' Get_TemplateData must run before the name lookups, which search only the arrays.
' Put_TemplateData writes one edited slot back.
Option Strict On
Option Explicit On
Imports System


Module basMailTemplate
    ''' <summary>
    ''' The loops here use slots 1 to 10 of these parallel arrays and do not touch index 0.
    ''' </summary>
    Public strMailTempName(10) As String
    Public strMailTempSubject(10) As String
    Public strMailTempHonbun(10) As String

    Public strNowTempData As String

    Public strInsertData(100) As String
    Public intInsertDataCount As Integer = 0

    ''' <summary>
    ''' Overwrites every slot from section Option, keys MailTempName1 through MailTempHonbun10,
    ''' passing an empty default for missing keys; returns 0 in every case.
    ''' </summary>
    Public Function Get_TemplateData() As Integer
        Get_TemplateData = 0
        Dim sb As New System.Text.StringBuilder
        Dim ret As Integer
        Dim strDir As String
        Dim strINFOFileName As String
        Dim intI As Integer

        sb.Capacity = 2048

        ' バイナリデータがある場所
        strDir = basNetKyoutuu.Get_AppPath2
        ' データ格納フォルダの最後が「\」で終わっていない時は追加する
        If Not strDir.EndsWith("\") Then strDir = strDir & "\"
        '

        strINFOFileName = strDir & basNetKyoutuu.Get_AppExeName2 & ".ini"
        '
        For intI = 1 To 10
            'テンプレート名=
            ret = basNetKyoutuu.GetPrivateProfileString("Option", "MailTempName" & intI.ToString, "", sb, sb.Capacity, strINFOFileName)
            strMailTempName(intI) = sb.ToString
            'テンプレート名2=
            ret = basNetKyoutuu.GetPrivateProfileString("Option", "MailTempSubject" & intI.ToString, "", sb, sb.Capacity, strINFOFileName)
            strMailTempSubject(intI) = sb.ToString
            'テンプレート名
            ret = basNetKyoutuu.GetPrivateProfileString("Option", "MailTempHonbun" & intI.ToString, "", sb, sb.Capacity, strINFOFileName)
            ' Bodies are stored on one INI line, so the full-width marker ￥ｎ stands for a line
            ' break: 'A￥ｎB' becomes A, CRLF, B.
            strMailTempHonbun(intI) = sb.ToString.Replace("￥ｎ", vbCrLf)
        Next
        '
    End Function
    ''' <summary>
    ''' Returns the body of the first slot, in order 1 to 10, whose name equals strWName, or an
    ''' empty string when none matches; an empty strWName matches the first empty name.
    ''' </summary>
    Public Function Get_TemplateData_From_Name(ByVal strWName As String) As String
        Dim intI As Integer

        Get_TemplateData_From_Name = ""
        For intI = 1 To 10
            If strMailTempName(intI) = strWName Then
                Get_TemplateData_From_Name = strMailTempHonbun(intI)
                Exit For
            End If
        Next
    End Function

    Public Function Get_TemplateSubject_From_Name(ByVal strWName As String) As String
        Dim intI As Integer

        Get_TemplateSubject_From_Name = ""
        For intI = 1 To 10
            If strMailTempName(intI) = strWName Then
                Get_TemplateSubject_From_Name = strMailTempSubject(intI)
                Exit For
            End If
        Next
    End Function
    ''' <summary>
    ''' Value n of the comma-separated strwData replaces the full-width placeholder ％n in strWBase.
    ''' </summary>
    Public Function Insert_Data(ByVal strWBase As String, ByVal strwData As String) As String
        Dim intI As Integer
        Dim intWCount As Integer
        Insert_Data = ""
        Dim strData() As String
        Dim strTWData As String
        strData = strwData.Split(","c)
        If strData.Length > 0 Then
            intWCount = strData.Length
            Insert_Data = strWBase
            ' Going from the highest number down replaces ％１０ before ％１, which would otherwise
            ' match its first two characters. A value that contains a lower-numbered placeholder
            ' is replaced again on a later pass.
            For intI = intWCount To 1 Step -1

                strTWData = "％" & StrConv(intI.ToString, VbStrConv.Wide)
                Insert_Data = Insert_Data.Replace(strTWData, strData(intI - 1))
            Next
        End If
    End Function
    ''' <summary>
    ''' Writes slot intWCode under keys ending in that number, and turns line breaks in the body
    ''' back into ￥ｎ; an intWCode outside 0 to 10 raises an index error.
    ''' </summary>
    Public Function Put_TemplateData(ByVal intWCode As Integer) As Integer
        Dim sb As New System.Text.StringBuilder
        Dim ret As Integer
        Dim strDir As String
        Dim strINFOFileName As String

        Put_TemplateData = 0
        sb.Capacity = 256

        ' バイナリデータがある場所
        strDir = basNetKyoutuu.Get_AppPath2
        ' データ格納フォルダの最後が「\」で終わっていない時は追加する
        If Not strDir.EndsWith("\") Then strDir = strDir & "\"

        strINFOFileName = strDir & basNetKyoutuu.Get_AppExeName2 & ".ini"

        'テンプレート名=
        ret = basNetKyoutuu.WritePrivateProfileString("Option", "MailTempName" & intWCode.ToString, strMailTempName(intWCode), strINFOFileName)
        'テンプレート名2=
        ret = basNetKyoutuu.WritePrivateProfileString("Option", "MailTempSubject" & intWCode.ToString, strMailTempSubject(intWCode), strINFOFileName)
        'テンプレート名
        ret = basNetKyoutuu.WritePrivateProfileString("Option", "MailTempHonbun" & intWCode.ToString, strMailTempHonbun(intWCode).Replace(vbCrLf, "￥ｎ"), strINFOFileName)

    End Function

End Module
