''' <summary>
''' Runs Html部分転写.Form1 against pages written into a fresh temp folder. Page writes a file in a
''' chosen encoding, creating its subfolder first. Open shows Form1, sets the charset and the
''' subfolder checkbox, then raises OnDragDrop with the template path, so the form loads the
''' template as if it had been dropped, with those settings already in place. The tests check that a
''' transfer copies each template region (the text between &lt;!--name--&gt; and &lt;!--/name--&gt;)
''' into the pages that hold the same region. They also cover region search, calls to explorer.exe,
''' settings kept across starts, shortcut arguments and the clipboard tag helper.
''' </summary>
Public Class HtmlTests
    ''' <summary>
    ''' Two regions, menu and foot; the &lt;p&gt;手本&lt;/p&gt; between them is not part of any
    ''' region.
    ''' </summary>
    Private Const Template As String = "<!--menu-->新メニュー<!--/menu--><p>手本</p><!--foot-->新しい足<!--/foot-->"
    ''' <summary>
    ''' xUnit makes a new instance for each test, so each test gets its own empty folder.
    ''' </summary>
    Private ReadOnly dir As String = NewFolder()

    Private Function Page(ByVal name As String, Optional ByVal text As String = Template, Optional ByVal charset As String = "UTF-8") As String
        Dim path As String = IO.Path.Combine(dir, name)
        Directory.CreateDirectory(IO.Path.GetDirectoryName(path))
        File.WriteAllText(path, text, System.Text.Encoding.GetEncoding(charset))
        Return path
    End Function

    ''' <summary>Form1 shown with the charset and subfolders set, then the template dropped on it.</summary>
    Private Function Open(ByVal template As String, Optional ByVal charset As String = "UTF-8", Optional ByVal subfolders As Boolean = False) As Html部分転写.Form1
        Dim f As New Html部分転写.Form1
        f.Show()
        f.ComboBox_charset.Text = charset
        f.CheckBoxサブフォルダも対象.Checked = subfolders
        ' A FileDrop data object holding only the template path, which DragDropGetPath returns as
        ' its first path.
        Raise(f, "OnDragDrop", New DragEventArgs(New DataObject(DataFormats.FileDrop, {template}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
        Return f
    End Function

    <Theory>
    <InlineData("UTF-8")>
    <InlineData("Shift_JIS")>
    Public Sub TransferCopiesTheTemplatesRegionsIntoThePagesThatHaveThem(ByVal charset As String)
        Dim tpl As String = Page("tpl.html", Template, charset)
        Dim old As String = Page("old.html", "<h1>日本語</h1><!--menu-->古い<!--/menu-->本文", charset)
        Dim none As String = Page("none.html", "<h1>領域なし</h1>", charset)
        Dim opened As String = Page("open.html", "<!--menu-->閉じない", charset)
        Dim read = Function(path As String) File.ReadAllText(path, System.Text.Encoding.GetEncoding(charset))

        Using f As Html部分転写.Form1 = Open(tpl, charset)
            f.Button転写実行.PerformClick()
            ' Only old.html holds a closed menu region, so it is the only page listed and
            ' rewritten.
            Assert.Equal({"old.html"}, f.ListBoxMsg.Items.Cast(Of String))
        End Using
        ' 古い is replaced by 新メニュー, and the text outside the region stays byte for byte in the
        ' page's charset.
        Assert.Equal("<h1>日本語</h1><!--menu-->新メニュー<!--/menu-->本文", read(old))
        Assert.Equal("<h1>領域なし</h1>", read(none))
        ' The menu region is never closed here, so the page is left untouched.
        Assert.Equal("<!--menu-->閉じない", read(opened))
        ' The template itself is never written.
        Assert.Equal(Template, read(tpl))
    End Sub

    <Fact>
    Public Sub WithSubfoldersAPageInASubfolderIsChanged()
        Dim tpl As String = Page("tpl.html")
        ' This page sits only in a subfolder, so it is reached only because subfolders is True,
        ' and it is listed by its path relative to the folder.
        Dim inner As String = Page(Path.Combine("sub", "b.html"), "<!--foot-->古い<!--/foot-->")

        Using f As Html部分転写.Form1 = Open(tpl, subfolders:=True)
            f.Button転写実行.PerformClick()
            Assert.Equal({Path.Combine("sub", "b.html")}, f.ListBoxMsg.Items.Cast(Of String))
        End Using
        Assert.Equal("<!--foot-->新しい足<!--/foot-->", File.ReadAllText(inner))
    End Sub

    <Fact>
    Public Sub ChoosingARegionNameShowsItsContent()
        Using f As Html部分転写.Form1 = Open(Page("tpl.html"))
            ' Region names appear in document order; index 1 is foot, whose inner text is shown.
            Assert.Equal({"menu", "foot"}, f.ListBox領域名.Items.Cast(Of String))
            f.ListBox領域名.SelectedIndex = 1
            Assert.Equal("新しい足", f.TextBoxMsg.Text)
        End Using
    End Sub

    <Fact>
    Public Sub APageWrittenIntoTheFolderShowsInTheTemplateList()
        Page("tpl.html")
        ' A folder text that ends with a separator, as a drive root's does, still gives whole names.
        Using f As Html部分転写.Form1 = Open(dir & Path.DirectorySeparatorChar)
            Assert.Equal("tpl.html", f.ComboBox手本ファイル.Text)
            Page("new.html")
            ' The page is written after the form opened, and it shows up without any further
            ' action, so Eventually pumps messages for up to five seconds until it does.
            Assert.True(Eventually(Function() f.ComboBox手本ファイル.Items.Contains("new.html")))
        End Using
    End Sub

    <Theory>
    <InlineData("<!--note--><!--a-->x<!--/a--><!--b-->y<!--/b-->", "a,b")>
    <InlineData("<!--a--><!--b-->y<!--/b--><!--/a-->", "a")>
    Public Sub RegionSearchSkipsUnclosedCommentsAndYieldsOnlyOuterRegions(ByVal text As String, ByVal names As String)
        ' In the first case <!--note--> has no <!--/note-->, so it is skipped and a and b follow.
        ' In the second, b lies inside a, so only a is yielded. The loop ends when "" comes back.
        Dim search As New Html部分転写.Form1.領域検索
        Dim found As New List(Of String)
        Dim name As String = search.最初に何かを検索(text)
        Do While name <> ""
            found.Add(name)
            name = search.次の何かを検索()
        Loop
        Assert.Equal(names, String.Join(",", found))
    End Sub

    <Fact>
    Public Sub TemplatePageFolderHelpAndAChangedPageAreHandedToExplorer()
        Dim log As String = RecordingExplorer()
        Dim tpl As String = Page("tpl.html")
        Dim old As String = Page("old.html", "<!--menu--><!--/menu-->")

        Using f As Html部分転写.Form1 = Open(tpl)
            f.Button手本ファイル.PerformClick()
            f.Button対象フォルダ.PerformClick()
            f.Help.PerformClick()
            f.Button転写実行.PerformClick()
            ' A click on the list's blank space, with nothing selected, opens nothing.
            Raise(f.ListBoxMsg, "OnClick", EventArgs.Empty)
            f.ListBoxMsg.SelectedIndex = 0
            Raise(f.ListBoxMsg, "OnClick", EventArgs.Empty)
            Dim help As String = Path.Combine(Path.GetDirectoryName(GetType(Html部分転写.Form1).Assembly.Location), "help.html")
            ' Four launches: the template, the folder, help.html beside the program (OpenHelp) and
            ' the selected changed page. Both sides are sorted because the processes may write in
            ' any order.
            Assert.Equal({tpl, dir, help, old}.OrderBy(Function(p) p), LogLines(log, 4).OrderBy(Function(p) p))
        End Using
    End Sub

    <Fact>
    Public Sub AFolderChosenWith参照IsListed()
        Dim tpl As String = Page(Path.Combine("site", "a.html"))
        ' 参照 opens this dialog at dir; the steps enter site and confirm with Control+S.
        WhenOpen(Of ClassFolderSelect.Form)(Sub(d)
                                                d.ListBoxフォルダ.SelectedItem = "site"
                                                d.Key処理(New KeyEventArgs(Keys.Enter))
                                                d.Key処理(New KeyEventArgs(Keys.Control Or Keys.S))
                                            End Sub)
        Using f As New Html部分転写.Form1
            f.Show()
            f.TextBox対象フォルダ.Text = dir
            f.Button_Folder参照.PerformClick()
            Assert.Equal(Path.GetDirectoryName(tpl), f.TextBox対象フォルダ.Text)
            ' The template list is refilled from the new folder.
            Assert.Equal({"a.html"}, f.ComboBox手本ファイル.Items.Cast(Of String))
        End Using
    End Sub

    <Fact>
    Public Sub FolderCharsetAndTemplateComeBackAtTheNextStart()
        ' A second page makes the restore prove it picks other.html rather than just any page.
        Page("tpl.html", charset:="Shift_JIS")
        Dim other As String = Page("other.html", "<!--side--><!--/side-->", "Shift_JIS")

        ' Closing the form keeps the folder, charset and template; a new Form1 with nothing
        ' dropped brings them back and reads other.html's region side.
        Open(other, "Shift_JIS").Close()
        Using again As New Html部分転写.Form1
            again.Show()
            Assert.Equal(dir, again.TextBox対象フォルダ.Text)
            Assert.Equal("Shift_JIS", again.ComboBox_charset.Text)
            Assert.Equal("other.html", again.ComboBox手本ファイル.Text)
            Assert.Equal({"side"}, again.ListBox領域名.Items.Cast(Of String))
        End Using
    End Sub

    <Fact>
    Public Sub AShortcutCarriesTheArgumentsThatStartTheProgramAsItIsNow()
        Dim tpl As String = Page("tpl.html")
        ' A random name keeps the shortcut from clashing with an existing desktop file.
        Dim name As String = "Html部分転写-test-" & Path.GetRandomFileName()
        ' Armed before the click, since the button opens this form modally.
        WhenOpen(Of Html部分転写.Form_ショートカット作成)(Sub(s)
                                                             s.TextBox名前.Text = name
                                                             s.Button作成.PerformClick()
                                                         End Sub)
        Using f As Html部分転写.Form1 = Open(tpl, "Shift_JIS", True)
            f.Buttonショートカット作成.PerformClick()
        End Using
        Dim lnk As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Desktop), name & ".lnk")
        Dim lines As String() = File.ReadAllLines(lnk)
        ' The file holds one name=value line for each member set by Button作成_Click. It is deleted
        ' before the asserts so that a failing assert leaves nothing on the desktop.
        File.Delete(lnk)
        Assert.Contains("TargetPath=" & Application.ExecutablePath, lines)
        ' The charset, then /S from the checked subfolder box, then the quoted folder and template
        ' path joined, which equals tpl.
        Assert.Contains("Arguments=charset=Shift_JIS /S """ & tpl & """", lines)
    End Sub

    <Fact>
    Public Sub TheTagHelperPutsEachTagOnTheClipboard()
        Using f As New Html部分転写.Form1
            f.Show()
            f.Button領域指定タグ入力補助.PerformClick()
            ' PerformClick has already returned, so the tag form was shown without blocking and
            ' can be found among the open forms.
            Using clip As Html部分転写.Form領域名クリップ = Application.OpenForms.OfType(Of Html部分転写.Form領域名クリップ).Single()
                clip.TextBox領域名.Text = "nav"
                clip.Button開始タグ.PerformClick()
                Assert.Equal("<!--nav-->", Clipboard.GetText())
                clip.Button終了タグ.PerformClick()
                Assert.Equal("<!--/nav-->", Clipboard.GetText())
            End Using
        End Using
    End Sub
End Class
