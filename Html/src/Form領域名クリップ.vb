''' <summary>
''' Puts the tags that mark a region on the clipboard, in the exact forms 領域検索 looks for.
''' </summary>
Public Class Form領域名クリップ

    Private Sub Button開始タグ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button開始タグ.Click
        Clipboard.SetText("<!--" & TextBox領域名.Text & "-->")
    End Sub

    Private Sub Button終了タグ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button終了タグ.Click
        Clipboard.SetText("<!--/" & TextBox領域名.Text & "-->")
    End Sub
End Class
