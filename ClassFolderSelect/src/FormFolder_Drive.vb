Public Class FormFolder_Drive
    Public FormFolder_指定 As Form       '呼出元
    Public 呼出前のpath As String       '呼出時に一覧していたパス
    Public 結果path As String = ""      '選ばれたパス 選ばれなければ空
    '起動
    Private Sub FormFolder_Drive_Load(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles MyBase.Load
        Dim 選択 As String = ""
        With ListBoxドライブ
            .Items.AddRange(IO.Directory.GetLogicalDrives())
            ' The caller sends these four here instead of to their parents, so they are listed too.
            For Each f As Environment.SpecialFolder In New Environment.SpecialFolder() { _
                    Environment.SpecialFolder.Desktop, Environment.SpecialFolder.Personal, _
                    Environment.SpecialFolder.MyPictures, Environment.SpecialFolder.MyMusic}
                .Items.Add(Environment.GetFolderPath(f))
            Next
            ' The entry that holds 呼出前のpath is the longest one it starts with.
            For Each item As String In .Items
                If 呼出前のpath.StartsWith(item) AndAlso item.Length > 選択.Length Then 選択 = item
            Next
        End With
        FormFolder_指定.マウスを指定項目に(ListBoxドライブ, 選択)
    End Sub
    'キー処理
    Private Sub FormFolder_Drive_KeyDown(ByVal sender As Object, ByVal e _
                       As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyData = Keys.Enter Then
            決定()
        ElseIf e.KeyData = Keys.Escape Then
            Me.Close()
        End If
    End Sub
    Private Sub ListBoxドライブ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                             Handles ListBoxドライブ.Click
        決定()
    End Sub
    Private Sub 決定()
        If ListBoxドライブ.SelectedIndex >= 0 Then
            結果path = ListBoxドライブ.SelectedItem
            Me.Close()
        End If
    End Sub
End Class
