''' <summary>
''' Makes a desktop shortcut that starts this program set up as FM1 is now. Its arguments are the
''' ones Form1_Load reads: charset=, /S, and the template's path.
''' </summary>
Public Class Form_ショートカット作成
    Public FM1 As Form1

    Private Sub Form_ショートカット作成_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim 引数 As String

        TextBox名前.Text = IO.Path.GetFileNameWithoutExtension(FM1.ComboBox手本ファイル.Text)
        引数 = "charset=" & FM1.ComboBox_charset.Text
        If FM1.CheckBoxサブフォルダも対象.Checked Then 引数 &= " /S"
        TextBox引数.Text = 引数 & " """ & IO.Path.Combine(FM1.TextBox対象フォルダ.Text, FM1.ComboBox手本ファイル.Text) & """"
    End Sub

    Private Sub Button作成_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button作成.Click
        Dim path As String
        Dim shortcut As Object

        path = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Desktop), TextBox名前.Text & ".lnk")
        shortcut = CreateObject("WScript.Shell").CreateShortcut(path)
        shortcut.TargetPath = Application.ExecutablePath
        shortcut.Arguments = TextBox引数.Text
        shortcut.WorkingDirectory = Application.StartupPath
        shortcut.Save()
        Me.Close()
    End Sub
End Class
