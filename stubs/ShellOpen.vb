' Stand-in for the Windows shell's "open this document in its associated program". Mono 6.8 here
' tries to run a document itself and never falls back to xdg-open, so under Mono on Linux the
' document goes to xdg-open, which opens it in the desktop's default viewer. Elsewhere it is
' handed to Process.Start as before.

Module basShellOpen

    ''' <summary>
    ''' 文書を関連付けられたプログラムで開く。Linux では xdg-open に渡す（\ は / に直す）
    ''' </summary>
    Public Sub Open_Document(ByVal strPath As String)
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            System.Diagnostics.Process.Start("xdg-open", """" & strPath.Replace("\", "/") & """")
        Else
            System.Diagnostics.Process.Start(strPath)
        End If
    End Sub

End Module
