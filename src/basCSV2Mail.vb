' Loads and saves mail settings (sender, display name, CC, BCC, signature) in the "Option" section
' of an ini file named after the executable in the application folder, sharing them through
' module-wide fields. Get_Sys fills the fields from the file and Put_Sys writes them back. The
' signature is kept on one line, with line breaks swapped for a marker text and restored on load.
Imports System.Text

Module basCSV2Mail

    Public strDoc(8) As String
    Public strHed(8) As String

    Public strMailFrom As String
    Public strMailCC As String
    Public strMailBCC As String
    Public strMailFromDisp As String
    Public strSign As String

    Function Get_Sys() As Integer

        Dim ret As Integer
        Dim wRet As Integer

        Dim sbuf As New StringBuilder()

        ret = 0

        sbuf.Capacity = 256

        Dim iniFN As String
        Dim appPath1 As String = Get_AppPath2()

        ' Adds a backslash only when missing, so a root path like "C:\" gets no doubled separator.
        If Not appPath1.EndsWith("\") Then
            appPath1 &= "\"
        End If
        iniFN = appPath1 & Get_AppExeName2() & ".ini"

        ' A missing key yields an empty string, and values longer than 255 characters are cut to
        ' fit the 256-character buffer.
        wRet = GetPrivateProfileString("Option", "MailFrom", "", sbuf, sbuf.Capacity, iniFN)
        strMailFrom = sbuf.ToString

        wRet = GetPrivateProfileString("Option", "MailFromDisp", "", sbuf, sbuf.Capacity, iniFN)
        strMailFromDisp = sbuf.ToString

        wRet = GetPrivateProfileString("Option", "MailCC", "", sbuf, sbuf.Capacity, iniFN)
        strMailCC = sbuf.ToString

        wRet = GetPrivateProfileString("Option", "MailBCC", "", sbuf, sbuf.Capacity, iniFN)
        strMailBCC = sbuf.ToString

        wRet = GetPrivateProfileString("Option", "Sign", "", sbuf, sbuf.Capacity, iniFN)
        strSign = sbuf.ToString.Replace("￥ｎ", vbCrLf)

        Return ret
    End Function
    Function Put_Sys() As Integer

        Dim ret As Integer
        Dim wRet As Integer

        ret = 0

        Dim iniFN As String
        Dim appPath1 As String = Get_AppPath2()

        If Not appPath1.EndsWith("\") Then
            appPath1 &= "\"
        End If
        iniFN = appPath1 & Get_AppExeName2() & ".ini"

        wRet = WritePrivateProfileString("Option", "MailFrom", strMailFrom, iniFN)
        wRet = WritePrivateProfileString("Option", "MailFromDisp", strMailFromDisp, iniFN)
        wRet = WritePrivateProfileString("Option", "MailCC", strMailCC, iniFN)
        wRet = WritePrivateProfileString("Option", "MailBCC", strMailBCC, iniFN)
        ' strSign must not be Nothing here, since Replace is called on it.
        wRet = WritePrivateProfileString("Option", "Sign", strSign.Replace(vbCrLf, "￥ｎ"), iniFN)

        Return ret
    End Function
End Module
