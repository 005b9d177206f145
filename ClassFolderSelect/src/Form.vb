''' <summary>
''' Lets the user pick a folder for the control held in TextControl by browsing one level at a time
''' in a list, and resizes the window to fit the folder names. Load reads the start path from that
''' control and keeps it in Path保存. Each listing that succeeds writes SelectedPath back to the
''' control, so the control follows navigation as it happens, and FormClosed restores Path保存 unless
''' DialogResult is OK. Clicks and keys open a child folder, the parent folder, FormFolder_Drive or
''' the system folder browser. The row under the mouse is selected by MouseMove while the pointer is
''' inside the list and by Timer1 after it leaves.
''' </summary>
Public Class Form
    Public TextControl As Control       '書き先テキストコントロール
    Public MaxDisplayItem As Integer = 20   '一覧の最大行数
    Dim SelectedPath As String          '現在のパス
    Dim Path保存 As String              '起動時のパス キャンセル時の戻し用
    Dim Client差 As Size                'リストが長さ0の際の ウィンドウサイズデフォルト
    Dim ContextMenuStrip_Opened As Boolean = False  'マウス離すと消える問題
    '起動
    Private Sub FormFolder_指定_Load(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles MyBase.Load
        If TextControl Is Nothing Then Beep()
        SelectedPath = TextControl.Text
        Path保存 = SelectedPath
        ' A start path that does not name an existing folder, including an empty text, is replaced
        ' by the Personal folder, but Path保存 still keeps the original text for cancel.
        If IO.Directory.Exists(SelectedPath) = False Then
            SelectedPath = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        End If
        Client差 = Me.Size - Me.ClientSize
        リストフォルダ()
    End Sub
#Region "その他 Closed Key処理"
    '起動直後
    Private Sub FormFolder_指定_Shown(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub FormFolderSelect_FormClosed(ByVal sender As Object, ByVal e _
                                     As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Stops the hover timer so that it does not tick against a form that is closing.
        Timer1.Stop()
        ' Any close but OKclose, such as Esc or the close box, puts the starting path back.
        If Me.DialogResult <> Windows.Forms.DialogResult.OK Then ButtonCancel_Click(sender, e)
    End Sub
    '全体のキー処理
    Private Sub FormFolder_指定_KeyDown(ByVal sender As Object, ByVal e _
                       As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Key処理(e)
    End Sub
    'キー処理
    Public Sub Key処理(ByVal e As System.Windows.Forms.KeyEventArgs)
        ' KeyData includes modifiers, so Keys.Enter matches only a plain Enter and not
        ' Shift+Enter.
        Dim k As Keys = e.KeyData
        If k = Keys.Enter Then
            子フォルダへ()
        ElseIf k = Keys.Space OrElse k = Keys.Back Then
            親フォルダへ(True)
        ElseIf k = Keys.Home Then
            ドライブ選択()
        ElseIf k = (Keys.Control Or Keys.F) Then
            参照()
        ElseIf k = Keys.Escape Then
            Me.Close()
        ElseIf k = (Keys.Control Or Keys.S) Then
            OKclose()
        Else
            ' Other keys leave e.Handled False so that they reach the focused control as usual.
            Return
        End If
        e.Handled = True
    End Sub
    Public Sub OKclose()
        ' FormClosed checks DialogResult, so it must be OK before Close or the starting path would
        ' be written back.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
#End Region
#Region "コンテキストメニュー ContextMenuStrip"
    '親フォルダへ
    Private Sub 親フォルダへToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
                                                 Handles 親フォルダへToolStripMenuItem.Click
        親フォルダへ(True)
    End Sub
    'ドライブ変更
    Private Sub ドライブ変更ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
                                                 Handles ドライブ変更ToolStripMenuItem.Click
        ドライブ選択()
    End Sub
    'Cancel
    Private Sub Cancel_ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_ToolStripMenuItem1.Click
        ' Closes without OK, so FormClosed restores the starting path.
        Me.Close()
    End Sub
    'OK
    Private Sub OK_ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
                                            Handles OK_ToolStripMenuItem.Click
        OKclose()
    End Sub
    'エクスプローラで開く
    Private Sub エクスプローラ_ToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles エクスプローラ_ToolStripMenuItem1.Click
        ' Uses the folder currently listed, not the row under the cursor.
        Module1.ProcessStart(SelectedPath)
    End Sub
    'フォルダブラウザ
    Private Sub 参照_ToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 参照_ToolStripMenuItem1.Click
        参照()
    End Sub
    'ドライブ選択
    Private Sub Button_Dirve_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                                    Handles Button_Dirve.Click
        ドライブ選択()
    End Sub

    '開いたとき
    Private Sub ContextMenuStrip1_Opened(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextMenuStrip1.Opened
        ContextMenuStrip_Opened = True
    End Sub

    Private Sub ContextMenuStrip1_Closed(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripDropDownClosedEventArgs) Handles ContextMenuStrip1.Closed
        ContextMenuStrip_Opened = False
    End Sub
#End Region
#Region "フォルダ一覧 ListBoxフォルダ"
    ''' <summary>
    ''' Does nothing but reset the cursor when SelectedPath does not exist. Any exception, for
    ''' example from GetDirectories or IsOkFolder, beeps and moves up through 親フォルダへ, which lists
    ''' the parent again.
    ''' </summary>
    Private Sub リストフォルダ()
        Me.Cursor = Cursors.WaitCursor
        If IO.Directory.Exists(SelectedPath) Then
            Dim dir() As String
            Try
                ' The trailing "\" makes a bare drive like "C:" mean its root rather than that
                ' drive's current directory. A root's own separator, as in "/", is trimmed first so
                ' that the root is not read as a UNC path "/\".
                dir = IO.Directory.GetDirectories(SelectedPath.TrimEnd("\"c, "/"c) & "\")
                Dim ウィンドウ幅 As Integer = 0
                With Me.ListBoxフォルダ
                    Dim fnt As System.Drawing.Font = .Font
                    .Items.Clear()
                    Dim itemW As Integer

                    For Each itemName As String In dir
                        ' Hidden folders are left out. Their names are neither measured nor added.
                        If IsOkFolder(itemName) = False Then Continue For
                        Dim folderName As String = System.IO.Path.GetFileName(itemName)
                        ' The trailing space adds a little padding to the measured width of the
                        ' name.
                        itemW = TextRenderer.MeasureText(folderName & " ", fnt).Width
                        ウィンドウ幅 = Math.Max(itemW, ウィンドウ幅)
                        .Items.Add(folderName)
                    Next

                    Dim Items数 As Integer = .Items.Count
                    Dim Control最大高さ As Integer = 0
                    ' Rows are capped at MaxDisplayItem. With 25 folders and a cap of 20, 20 rows
                    ' are sized and the list scrolls. Reaching the cap, even with exactly 20
                    ' folders, adds room for the scrollbar.
                    Items数 = Math.Min(Items数, MaxDisplayItem)
                    'フォーム幅 Control最大高さ
                    If Items数 = MaxDisplayItem Then
                        ウィンドウ幅 = ウィンドウ幅 + SystemInformation.VerticalScrollBarWidth
                    End If
                    Control最大高さ = 0
                    If Items数 > 0 Then
                        ' Half a row is added as a margin. With ItemHeight 16 and 3 rows the
                        ' height is 16 * 3.5 = 56. With no rows it stays 0.
                        Control最大高さ = (.ItemHeight * (Items数 + 0.5))  'マージン含
                    End If
                    ' The list's Top is the space above it, so the client height is that space
                    ' plus the list height.
                    Dim ウィンドウ高さ As Integer = .Top + Control最大高さ

                    Dim title As String
                    title = System.IO.Path.GetFileName(SelectedPath)
                    ' GetFileName of a root such as "C:\" is empty, so the full path is shown as
                    ' the title instead.
                    If title = "" Then title = SelectedPath
                    Me.Text = title
                    '最低幅
                    ウィンドウ幅 = Math.Max(ウィンドウ幅, 最低必要ウィンドウ幅(title))
                    ウィンドウ幅 = Math.Max(ウィンドウ幅, 190)
                    Me.Size = New Size(ウィンドウ幅, ウィンドウ高さ) + Client差

                    '更新系
                    Me.TextControl.Text = SelectedPath
                End With

            Catch ex As Exception
                Beep()
                親フォルダへ(True)
            End Try
        End If
        Me.Cursor = Cursors.Default
    End Sub
    Public Function 最低必要ウィンドウ幅(ByVal tite As String) As Integer
        Dim fnt As System.Drawing.Font = System.Drawing.SystemFonts.CaptionFont
        Dim CaptionW As Integer = TextRenderer.MeasureText(tite, fnt).Width
        Dim CaptionBotton As Size = System.Windows.Forms.SystemInformation.CaptionButtonSize
        ' Caption text plus two caption-button widths, so the title is not cut off, and at least
        ' 152. リストフォルダ then sets a floor of 190.
        Dim w As Integer = CaptionW + CaptionBotton.Width * 2
        w = Math.Max(152, w)
        Return w
    End Function

    ''' <summary>
    ''' Compares by plain string equality with four special folders. An empty branch means a match
    ''' and returns True. 親フォルダへ uses this to show drive selection instead of going up from these
    ''' folders.
    ''' </summary>
    Private Function Isスペシャルフォルダ() As Boolean
        Dim t As String = Me.SelectedPath
        If t = Environment.GetFolderPath(Environment.SpecialFolder.Desktop) Then
        ElseIf t = Environment.GetFolderPath(Environment.SpecialFolder.Personal) Then
        ElseIf t = Environment.GetFolderPath(Environment.SpecialFolder.MyPictures) Then
        ElseIf t = Environment.GetFolderPath(Environment.SpecialFolder.MyMusic) Then
        Else
            Return False
        End If
        Return True
    End Function

#End Region

#Region "一覧クリック 子フォルダへ移動 ListBoxフォルダ_Click"
    Private Sub ListBoxフォルダ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                             Handles ListBoxフォルダ.Click
        子フォルダへ()
    End Sub
    Private Sub ListBoxフォルダ_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBoxフォルダ.SelectedIndexChanged

    End Sub
    '選択項目から子フォルダへ
    Private Sub 子フォルダへ()
        With ListBoxフォルダ
            ' SelectedIndex is -1 when the hover code found no row under the cursor, and then the
            ' click does nothing.
            If .SelectedIndex >= 0 Then
                SelectedPath = System.IO.Path.Combine(SelectedPath, _
                                                    CType(.SelectedItem, String))
                リストフォルダ()
            End If
        End With
    End Sub
#End Region
#Region "親フォルダへ button親"
    '親フォルダへ
    Private Sub Button親_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                            Handles Button親.Click
        親フォルダへ(False)
    End Sub
    ''' <summary>
    ''' When マウス移動指示 is True, the cursor is moved onto the folder just left. Because hovering drives
    ''' the selection, this keeps that folder highlighted. The parent button passes False.
    ''' </summary>
    Private Sub 親フォルダへ(ByVal マウス移動指示 As Boolean)
        If Me.Isスペシャルフォルダ Then
            ドライブ選択()
            Return
        End If

        Dim LastSelected, ParentF As String
        ' For "C:\a\b", LastSelected is "b" and ParentF is "C:\a".
        LastSelected = IO.Path.GetFileName(SelectedPath)
        ParentF = IO.Path.GetDirectoryName(SelectedPath)
        ' GetDirectoryName gives Nothing for a root, and VB's = treats Nothing as "", so a root
        ' opens drive selection.
        If ParentF <> "" Then
            SelectedPath = ParentF
            リストフォルダ()
            If マウス移動指示 = True Then
                マウスを指定項目に(Me.ListBoxフォルダ, LastSelected)
            End If
        Else
            ドライブ選択()
        End If
    End Sub
    'マウスを指定項目に移動
    Public Sub マウスを指定項目に(ByVal lb As ListBox, ByVal selectName As String)
        With lb
            ' If the name is not listed, for example because it is hidden, IndexOf gives -1 and
            ' the selection is cleared.
            Dim ix As Integer = .Items.IndexOf(selectName)
            .SelectedIndex = ix
            .Refresh()
            'カーソル移動
            ix = ix - .TopIndex
            ' Center of the visible row within the list. With Width 200, ItemHeight 16 and a
            ' visible row of 3, the point is (100, 56). Adding Location then gives form client
            ' coordinates for PointToScreen.
            Dim p As Point = New Point(.Width * 0.5, .ItemHeight * (ix + 0.5))
            p += .Location
            Cursor.Position = Me.PointToScreen(p)
        End With
    End Sub
#End Region
#Region "Drive button and menu 一覧選択 "
    'ドライブ選択
    Private Sub ドライブ選択()
        ' This form is hidden while FormFolder_Drive takes its place, at the same location and
        ' size.
        Me.Opacity = 0
        Dim f As New FormFolder_Drive
        With f
            .FormFolder_指定 = Me
            .呼出前のpath = Me.SelectedPath
            .Location = Me.Location
            .Size = Me.Size
            .ShowDialog()
            ' An empty result leaves the current folder and listing as they are.
            If .結果path <> "" Then
                SelectedPath = .結果path
                Me.リストフォルダ()
            End If
        End With
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
        f.Dispose()
        Me.Opacity = 1
        Me.Focus()
    End Sub
    'OORアクセス無視項目
    Public Function IsOkFolder(ByVal path As String) As Boolean
        ' Exceptions from GetAttributes are not caught here. They reach the Catch in リストフォルダ.
        Dim FileAttr As IO.FileAttributes = IO.File.GetAttributes(path & "\")
        If (FileAttr And IO.FileAttributes.Hidden) = IO.FileAttributes.Hidden Then
            Return False
        End If
        Return True
    End Function
    'ドライブ選択
    Private Sub Button_Drive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ドライブ選択()
    End Sub
    '参照
    Private Sub Button_FolderBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        参照()
    End Sub
#End Region
    Private Sub 参照()
        Dim fbd As FolderBrowserDialog = FolderBrowserDialog1
        fbd.SelectedPath = SelectedPath
        'ダイアログを表示する
        Dim r As DialogResult = fbd.ShowDialog()
        ' On OK the form closes at once without listing the chosen folder. Cancel leaves this form
        ' open.
        If r = Windows.Forms.DialogResult.OK Then
            SelectedPath = fbd.SelectedPath
            Me.TextControl.Text = SelectedPath
            OKclose()
        End If
    End Sub

    '一覧 mousemove
    Private Sub マウス位置からix()
        With Me.ListBoxフォルダ
            Dim p As Point = Cursor.Position
            ' Turns the screen position of the cursor into coordinates relative to the list.
            p -= Me.PointToScreen(.Location)
            ' Row under the cursor. With Y = 50 and ItemHeight 23, Int gives 2, so the row is
            ' TopIndex + 2. A cursor above the list gives -1, even when the list is scrolled.
            Dim ix As Integer = .TopIndex + Int(p.Y / .ItemHeight)
            ' Rows below the last item and points to the left, right or above the list give -1,
            ' which clears the selection.
            If ix < 0 Or ix >= .Items.Count Then ix = -1
            If p.X < 0 Or p.X > .Width Or p.Y < 0 Then ix = -1
            .SelectedIndex = ix 'MAX= .Items.Count - 1
        End With
    End Sub
    'マウス移動
    Private Sub ListBoxフォルダ_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
                                        Handles ListBoxフォルダ.MouseMove
        マウス位置からix()
    End Sub
    '一覧をダブルクリックしてOK
    Private Sub ListBoxフォルダ_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles ListBoxフォルダ.DoubleClick
        ' Accepts whatever path TextControl holds at that moment.
        OKclose()
    End Sub
    ''' <summary>
    ''' Runs only between MouseLeave and MouseEnter, so the selection is cleared when the pointer
    ''' leaves the list.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        マウス位置からix()
    End Sub

    Private Sub ListBoxフォルダ_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) _
                                        Handles ListBoxフォルダ.MouseLeave
        ' While the context menu is open, the timer stays off so the highlighted row is kept.
        If ContextMenuStrip_Opened = False Then Timer1.Start()
    End Sub

    Private Sub ListBoxフォルダ_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBoxフォルダ.MouseEnter
        Timer1.Stop()
    End Sub

    ''' <summary>
    ''' No event is wired to this handler. FormClosed calls it to put the starting text back.
    ''' </summary>
    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.TextControl.Text = Path保存 'キャンセルに戻す
    End Sub
End Class
