' Copies marked regions of one template HTML file into the other HTML files of a folder. A region
' runs from <!--name--> to <!--/name-->. Loading a template scans it with the nested 領域検索 class
' into ListBox領域名 and 手本領域list, two lists kept index-aligned. The transfer button walks every
' .html/.htm file in the folder, and in its subfolders when the check box is on, and replaces each
' region whose name it finds with the template's content; only files where something was replaced
' are rewritten and listed. The folder comes from the command line, drag and drop, typing or a
' picker, and rebuilding the file list also points a FileSystemWatcher at it. 領域検索 is stateful: a
' find call records positions that the following replace or content call reads.
Imports System.IO

Public Class Form1
    Private 設定path As String
    Private 手本Text As String
    ''' <summary>
    ''' Template content of each region, in the same order as the names in ListBox領域名; file処理 reads
    ''' both by the same index, so 手本準備 clears and fills them together.
    ''' </summary>
    Private 手本領域list As New List(Of String)
    ''' <summary>
    ''' Absolute template path, rebuilt by 手本準備; the transfer compares each file's full path with it
    ''' to skip the template itself.
    ''' </summary>
    Private 手本path As String
    ''' <summary>
    ''' One instance serves both the template scan and every target file, so its positions are
    ''' overwritten on each call.
    ''' </summary>
    Private 領域 As New 領域検索

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load


        'コマンドラインからのファイル+フォルダ読み込み
        For Each arg In My.Application.CommandLineArgs
            ' An argument starting with "charset=" in any case sets the encoding from the rest,
            ' e.g. "charset=utf-8" gives "utf-8"; "/S" in any case includes subfolders; anything
            ' else is treated as a path, and a later path overrides an earlier one.
            If arg.ToLower.IndexOf("charset=") = 0 Then
                ComboBox_charset.Text = arg.Substring(Len("charset="))
            ElseIf arg.ToUpper = "/S" Then
                CheckBoxサブフォルダも対象.Checked = True
            Else
                PathSet(arg)
            End If
        Next

        ' With no folder set, the sample folder beside the program is used. When a folder is set
        ' but no template is listed, the list is rebuilt and the template name saved at the last
        ' close is restored.
        If TextBox対象フォルダ.Text = "" Then
            PathSet(Path.Combine(My.Application.Info.DirectoryPath, "sample"))

        ElseIf ComboBox手本ファイル.Items.Count = 0 Then
            手本ファイルlistUp()
            ComboBox手本ファイル.Text = My.Settings.手本ファイル
        End If

        手本準備()

    End Sub

    Private Sub Form1_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        Buttonショートカット作成.Select()

    End Sub


    Private Sub Form1_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        My.Settings.手本ファイル = ComboBox手本ファイル.Text
        ' Under Mono, a setting never set since its default is saved empty, so the charset is set too.
        My.Settings.charset = ComboBox_charset.Text

    End Sub

    Private Sub PathSet(ByVal path As String)


        ' A .html/.htm path sets the folder to its directory and selects that file as the
        ' template. Any other path must be an existing folder, whose first listed file becomes the
        ' template. Paths that exist as neither are ignored.
        If IsHtmlFile(path) Then
            If File.Exists(path) Then
                'TextBox対象フォルダは呼応して変更される
                TextBox対象フォルダ.Text = IO.Path.GetDirectoryName(path)
                手本ファイルlistUp()
                ComboBox手本ファイル.Text = IO.Path.GetFileName(path)
            End If
        Else
            If Directory.Exists(path) Then

                TextBox対象フォルダ.Text = path
                手本ファイルlistUp()
                If ComboBox手本ファイル.Items.Count > 0 Then
                    ' Setting SelectedIndex raises SelectedIndexChanged, which reloads the
                    ' template through 手本準備.
                    ComboBox手本ファイル.SelectedIndex = 0
                End If
            End If
        End If


    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub
    Public Sub FileSystemWatch()

        Try
            ' Runs each time the list is rebuilt; if the folder path is rejected, the exception is
            ' shown in a message box and the listing goes on.
            FileSystemWatcher1.Path = TextBox対象フォルダ.Text

        Catch ex As Exception
            Beep()
            MsgBox(ex.Message)
        End Try
    End Sub


    Private Sub FileSystemWatcher1_Created(ByVal sender As Object, ByVal e As FileSystemEventArgs) _
    Handles FileSystemWatcher1.Created

        FileSystemWatcherSub(e.FullPath)

    End Sub
    Private Sub FileSystemWatcher1_Deleted(ByVal sender As Object, ByVal e As FileSystemEventArgs) _
  Handles FileSystemWatcher1.Deleted

        FileSystemWatcherSub(e.FullPath)

    End Sub
    Private Sub FileSystemWatcher1_Changed(ByVal sender As Object, ByVal e As FileSystemEventArgs) _
  Handles FileSystemWatcher1.Changed

        FileSystemWatcherSub(e.FullPath)

    End Sub

    Private Sub FileSystemWatcherSub(ByVal path As String)
        If IsHtmlFile(path) Then
            System.Media.SystemSounds.Asterisk.Play()
            ' Relisting clears the items, so the current template name is saved first and selected
            ' again afterwards.
            Dim htmlFile As String = ComboBox手本ファイル.Text
            手本ファイルlistUp()
            ComboBox手本ファイル.SelectedItem = htmlFile
        End If
    End Sub

    Private Sub Buttonショートカット作成_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonショートカット作成.Click
        With New Form_ショートカット作成
            ' Gives the dialog a reference back to this form before showing it modally.
            .FM1 = Me
            .ShowDialog()

        End With
    End Sub


    Private Sub Form1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter

        DragEnterSub(e)

    End Sub

    Private Sub Form1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop

        Dim path As String

        path = DragDropGetPath(e)
        ' An empty result means the drop held no usable path, and nothing changes.
        If path <> "" Then
            設定path = path
            PathSet(path)
            Me.Refresh()
        End If

    End Sub

    ''' <summary>
    ''' Unlike a drop on the form, the dropped path goes straight into the folder box and only the
    ''' list is rebuilt.
    ''' </summary>
    Private Sub TextBox対象フォルダ_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TextBox対象フォルダ.DragDrop
        'コントロール内部にドロップされた時に実行される
        TextBox対象フォルダ.Text = DragDropGetPath(e)
        手本ファイルlistUp()

    End Sub

    Private Sub TextBox対象フォルダ_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TextBox対象フォルダ.DragEnter
        'コントロール内にドラッグされた時に実行される
        DragEnterSub(e)

    End Sub

    Private Sub 手本ファイルlistUp()

        Dim dir基本path As String = TextBox対象フォルダ.Text
        Dim path As String
        Dim paths() As String


        ' Leaves the previous list as it is while the folder box holds no existing folder, e.g.
        ' while a path is being typed.
        If Not Directory.Exists(dir基本path) Then Exit Sub
        FileSystemWatch()

        Me.Cursor = Cursors.WaitCursor

        With ComboBox手本ファイル
            .Items.Clear()
            paths = System.IO.Directory.GetFiles(dir基本path, "*.*", GetSerchOption)    'サブフォルダも入れると他フォルダからのコピーが競合でエラー

            For Each path In paths
                If IsHtmlFile(path) Then
                    ' Items are stored relative to the folder, so the combo shows short names; 絶対化
                    ' turns them back into full paths.
                    .Items.Add(Path相対化(path))
                End If
            Next

        End With
        Me.Cursor = Cursors.Default


    End Sub

    Private Function GetSerchOption() As SearchOption
        If CheckBoxサブフォルダも対象.Checked Then
            Return SearchOption.AllDirectories
        Else
            Return SearchOption.TopDirectoryOnly
        End If
    End Function


    ''' <summary>
    ''' Assumes the path starts with the folder text. A trailing separator, as a root like "C:\" has,
    ''' is not counted. Example: folder "C:\site" is 7 characters, so "C:\site\a.html" gives Mid
    ''' from 9, which is "a.html".
    ''' </summary>
    Private Function Path相対化(ByVal path As String) As String
        Dim ichi As Integer
        ichi = Len(TextBox対象フォルダ.Text.TrimEnd("\"c, "/"c))
        Return Mid(path, ichi + 2)

    End Function

    ''' <summary>
    ''' Rereads the template first, so the copied content is what the template file holds at the
    ''' moment of the click.
    ''' </summary>
    Private Sub Button転写実行_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button転写実行.Click
        Dim paths() As String
        Dim path As String

        手本準備()

        ListBoxMsg.Items.Clear()

        paths = System.IO.Directory.GetFiles(TextBox対象フォルダ.Text, "*.*", GetSerchOption)    'サブフォルダも入れると他フォルダからのコピーが競合でエラー
        For Each path In paths
            ' Exact string comparison with 手本path, which 絶対化 builds from the same folder text.
            If path <> 手本path Then
                If IsHtmlFile(path) Then
                    file処理(path)

                End If
            End If
        Next


    End Sub

    Private Sub file処理(ByVal path As String)
        Dim htm As String
        Dim ct As Integer = 0
        Dim i As Integer
        Dim 領域名, htm手本 As String


        ' The file is read, and later written, with the encoding named in the charset box.
        htm = TextRead(path, ComboBox_charset.Text)
        With ListBox領域名
            'windowsにファイル名の_ではじまるnameがあると参照できない
            For i = 0 To .Items.Count - 1

                領域名 = .Items.Item(i)
                htm手本 = 手本領域list(i)

                ' For each template region name, only the first matching pair in the file is
                ' replaced. The result feeds the next search, so later regions see earlier
                ' changes.
                If 領域.検索(htm, 領域名) Then
                    htm = 領域.置換(htm手本)
                    ct += 1
                End If
            Next
            ' A file is written back only if at least one region was found, so files without
            ' matching markers stay untouched and unlisted.
            If ct > 0 Then

                ListBoxMsg.Items.Add(Path相対化(path))
                TextWrite(path, htm, ComboBox_charset.Text)
            End If
        End With
    End Sub

    Private Function 絶対化(ByVal file As String) As String

        ' Path.Combine returns file unchanged when it is already rooted.
        Return Path.Combine(TextBox対象フォルダ.Text, file)

    End Function

    Private Sub 手本準備()
        Dim 領域word As String


        手本path = 絶対化(ComboBox手本ファイル.Text)
        ' With a missing template the method returns before clearing, so both lists keep what the
        ' previous template put there.
        If Not File.Exists(手本path) Then Exit Sub


        手本Text = TextRead(手本path, ComboBox_charset.Text)
        手本領域list.Clear()
        ListBox領域名.Items.Clear()

        領域word = 領域.最初に何かを検索(手本Text)

        ' An empty result means the template has no complete region, and the lists stay empty.
        If 領域word = "" Then
            Exit Sub
        End If

        ' Each found name and its content are added together, which keeps the two lists
        ' index-aligned.
        Do
            ListBox領域名.Items.Add(領域word)
            手本領域list.Add(領域.get領域文字列())
            領域word = 領域.次の何かを検索()

        Loop Until 領域word = ""


    End Sub

    Private Sub Button手本準備_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        手本準備()
    End Sub
    Private Sub ComboBox手本ファイル_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox手本ファイル.SelectedIndexChanged

        手本準備()

    End Sub
    Private Sub ListBox領域名_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox領域名.SelectedIndexChanged
        '領域名選択による表示部分変更
        If Not CanFocus Then Exit Sub
        If 手本領域list.Count = 0 Then Exit Sub

        Dim idx As Integer

        idx = ListBox領域名.SelectedIndex
        Dim 名称 As String

        名称 = ListBox領域名.SelectedItem

        Msg.Text = "<!--" & 名称 & "--> から <!--/" & 名称 & "--> までを以下の手本部分と同じにします"

        ' Index is -1 when nothing is selected; the upper bound check keeps it inside 手本領域list.
        If idx < 0 Or 手本領域list.Count <= idx Then
            Exit Sub
        End If

        TextBoxMsg.Text = 手本領域list(idx)

    End Sub

    Private Sub ListBoxMsg_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBoxMsg.Click
        'ブラウザ起動
        Dim path As String

        If ListBoxMsg.SelectedItem Is Nothing Then Exit Sub
        path = 絶対化(ListBoxMsg.SelectedItem)
        ProcessStart(path)

    End Sub


    Private Sub Button手本ファイル_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button手本ファイル.Click
        'ブラウザ起動
        Dim path As String

        path = 絶対化(ComboBox手本ファイル.Text)

        If File.Exists(path) Then
            ProcessStart(path)
        End If


    End Sub


    Private Sub Button更新_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        手本準備()

    End Sub


    Private Sub TextBox対象フォルダ_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox対象フォルダ.TextChanged

        ' Only typing in the focused box starts the timer. Changes made from code, such as in
        ' PathSet, relist directly.
        If TextBox対象フォルダ.Focused Then
            Timer1.Start()
        End If
    End Sub

    Private Sub Button対象フォルダ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button対象フォルダ.Click
        If Directory.Exists(TextBox対象フォルダ.Text) Then
            ProcessStart(TextBox対象フォルダ.Text)
        End If
    End Sub

    Private Sub Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help.Click
        OpenHelp("help")
    End Sub

    Private Function IsHtmlFile(ByVal path As String) As Boolean
        Dim ext As String
        ' The check ignores case, so "A.HTM" counts. GetExtension takes only the last extension,
        ' so "a.html.bak" does not.
        ext = IO.Path.GetExtension(path).ToLower
        Return ext = ".html" OrElse ext = ".htm"

    End Function

    Private Sub Button領域指定タグ入力補助_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button領域指定タグ入力補助.Click
        With New Form領域名クリップ
            .Show()
        End With
    End Sub

    Private Sub ComboBox_charset_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_charset.SelectedIndexChanged
        If Me.ComboBox_charset.Focused Then
            手本準備()
        End If
    End Sub

    Private Sub CheckBoxサブフォルダも対象_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxサブフォルダも対象.CheckedChanged
        手本ファイルlistUp()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The timer fires once per start; the folder is relisted only if the typed text names an
        ' existing folder.
        Timer1.Stop()

        If Directory.Exists(TextBox対象フォルダ.Text) Then
            System.Media.SystemSounds.Asterisk.Play()
            手本ファイルlistUp()
        End If

    End Sub

    Private Sub フォルダ参照(ByVal con As Control)

        Dim client As Point
        Dim form As ClassFolderSelect.Form

        ' Places the picker just below the control by converting its bottom-left corner to screen
        ' coordinates.
        client = PointToScreen(New Point(con.Left, con.Top + con.Height))

        form = New ClassFolderSelect.Form
        With form
            .TextControl = con
            .Location = client
            .MaxDisplayItem = 10
            .ShowDialog()
        End With


    End Sub
    ''' <summary>
    ''' After the modal picker closes, the list is rebuilt from whatever the folder box now holds.
    ''' </summary>
    Private Sub Button_Folder参照_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Folder参照.Click
        フォルダ参照(TextBox対象フォルダ)
        手本ファイルlistUp()

    End Sub



    ''' <summary>
    ''' Positions are 1-based, as used by InStr and Mid. 領域先頭 is the first character after the
    ''' opening marker and 領域末次 the first character of the closing marker, so a region's content is
    ''' Mid(text, 領域先頭, 領域末次 - 領域先頭).
    ''' </summary>
    Public Class 領域検索
        'ファイルパス限定メソッドの独立

        Dim 対象text As String
        Dim 領域先頭 As Integer
        Dim 領域末次 As Integer

        Dim 次検索位置 As Integer


        ''' <summary>
        ''' Returns False when the opening marker is missing or has no closing marker after it. The
        ''' close is searched from 領域先頭, so a closing marker before the opener does not count.
        ''' </summary>
        Public Function 検索(ByVal txt As String, ByVal 検索語 As String) As Boolean
            対象text = txt
            Dim s As String = "<!--" & 検索語 & "-->"
            Dim i As Integer
            i = InStr(txt, s)
            If i = 0 Then Return False
            領域先頭 = i + Len(s)

            s = "<!--/" & 検索語 & "-->"
            i = InStr(領域先頭, txt, s)
            If i = 0 Then Return False
            領域末次 = i

            Return True

        End Function
        ''' <summary>
        ''' Keeps everything up to and including the opening marker, and everything from the closing
        ''' marker on. For "a&lt;!--x--&gt;b&lt;!--/x--&gt;", 領域先頭 is 10 and 領域末次 is 11, so 置換("Z")
        ''' joins "a&lt;!--x--&gt;", "Z" and "&lt;!--/x--&gt;".
        ''' </summary>
        Public Function 置換(ByVal 交換文字列 As String) As String

            '先頭      zzzzz<!--yyy-->          aaa                <!--/yyy-->末尾
            'text     <------------------>    ここを交換         <----------->

            Return Mid(対象text, 1, 領域先頭 - 1) & 交換文字列 & Mid(対象text, 領域末次)

        End Function

        ''' <summary>
        ''' Restarts the scan at position 1; call this once per text, then 次の何かを検索 until it returns
        ''' "".
        ''' </summary>
        Public Function 最初に何かを検索(ByVal txt As String) As String
            対象text = txt
            次検索位置 = 1
            Return 次の何かを検索()
        End Function
        ''' <summary>
        ''' Takes the text between the next "&lt;!--" and "--&gt;" as a name and returns it only if
        ''' a matching "&lt;!--/name--&gt;" follows. Otherwise the scan resumes just after that
        ''' opening marker, so plain comments and stray closing markers are skipped. For
        ''' "&lt;!--a--&gt;x&lt;!--/a--&gt;": name "a", 領域先頭 9, close at 10, next position 19,
        ''' beyond the 18 characters, so the following call returns "".
        ''' </summary>
        Public Function 次の何かを検索() As String

            Dim 検索語, 単語 As String
            Dim 単語文字位置, 検索開始位置 As Integer
            Dim 先頭位置 As Integer

            Do

                If 次検索位置 > Len(対象text) Then
                    Return ""
                End If

                先頭位置 = 次検索位置

                '------------単語先頭検索-------------
                検索語 = "<!--"

                単語文字位置 = InStr(次検索位置, 対象text, 検索語)
                If 単語文字位置 = 0 Then
                    Return ""
                End If


                検索開始位置 = 単語文字位置 + Len(検索語)

                '------------単語検索-------------
                検索語 = "-->"
                単語文字位置 = InStr(検索開始位置, 対象text, 検索語)

                If 単語文字位置 = 0 Then
                    Return ""
                End If

                領域先頭 = 単語文字位置 + Len(検索語)

                単語 = Mid(対象text, 検索開始位置, 単語文字位置 - 検索開始位置)


                ' On success the scan position has moved past the closing marker. Regions nested
                ' inside a found region are therefore not listed, but a repeated name later in the
                ' text is listed again.
                If 対応領域末を検索(単語) Then
                    Return 単語
                Else
                    次検索位置 = 領域先頭
                    'そのまんま==while再開
                End If
            Loop

        End Function
        Private Function 対応領域末を検索(ByVal 単語 As String) As Boolean
            Dim 検索語 As String
            Dim 単語文字位置 As Integer

            検索語 = "<!--/" & 単語 & "-->"

            '前回の単語の先頭と、今回の単語の末尾検索開始位置が近づく危険性ある
            単語文字位置 = InStr(領域先頭, 対象text, 検索語)
            If 単語文字位置 = 0 Then
                Return False
            End If
            領域末次 = 単語文字位置
            次検索位置 = 領域末次 + Len(検索語)

            Return True

        End Function
        Function get領域文字列() As String
            ' Reads positions from the last successful 検索 or region scan.
            Return Mid(対象text, 領域先頭, 領域末次 - 領域先頭)
        End Function

    End Class

End Class
