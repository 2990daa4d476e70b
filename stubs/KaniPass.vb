' Stand-in for the outside licence component (basKaniPass and its dialog frmKaniPass). It takes
' no pass code and never answers registered (1): it only counts the trial from the first start,
' whose date it keeps in the program's INI file, and sets intUserComplet to 0 while fewer than
' intFreeDay days have passed and to -1 after.

Module basKaniPass

    Public intFreeDay As Integer
    Public strProductID1 As String
    Public strProductID2 As String
    Public intPassHoushiki As Integer
    Public strMemberHP As String
    Public intUserComplet As Integer = -1

    ''' <summary>
    ''' 試用の残り日数を返し、intUserComplet を決める（試用中 0、期限切れ -1）。
    ''' 初回起動日がなければ今日を記録する。読めない日付や未来の日付は期限切れとする
    ''' </summary>
    Public Function Check_FreeDay() As Integer
        Dim strIniFN As String = Get_AppPath2() & "\" & Get_AppExeName2() & ".ini"
        Dim sbDate As New System.Text.StringBuilder(256)
        Dim dtFirst As Date
        Dim intPassed As Integer = -1

        If GetPrivateProfileString("KaniPass", "FirstDay", "", sbDate, sbDate.Capacity, strIniFN) = 0 Then
            WritePrivateProfileString("KaniPass", "FirstDay", Date.Today.ToString("yyyy/MM/dd"), strIniFN)
            intPassed = 0
        ElseIf Date.TryParseExact(sbDate.ToString, "yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, dtFirst) Then
            intPassed = (Date.Today - dtFirst).Days
        End If

        intUserComplet = If(intPassed >= 0 AndAlso intPassed < intFreeDay, 0, -1)
        Return intFreeDay - intPassed
    End Function

End Module

Public Class frmKaniPass
    Inherits Form

    Private lbMessage As New Label With {.Location = New Point(12, 12), .Size = New Size(320, 40)}
    Private WithEvents cmdClose As New Button With {.Text = "閉じる", .Location = New Point(246, 60), .Size = New Size(86, 28)}

    Public Sub New()
        Text = "ライセンス"
        ClientSize = New Size(344, 100)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        StartPosition = FormStartPosition.CenterParent
        Controls.Add(lbMessage)
        Controls.Add(cmdClose)
        AcceptButton = cmdClose
    End Sub

    Private Sub frmKaniPass_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim intLeft As Integer = Check_FreeDay()
        If intUserComplet = 0 Then
            lbMessage.Text = "試用中です。試用期間は残り " & intLeft.ToString & " 日です。"
        Else
            lbMessage.Text = "試用期間が終了しました。"
        End If
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdClose.Click
        Close()
    End Sub

End Class
