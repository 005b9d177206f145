''' <summary>
''' Drives ClassFolderSelect.Form as a modal dialog through ShowOn. ShowOn arms WhenOpen with the
''' test's steps before ShowDialog blocks, so the steps run on the message loop once the dialog is
''' visible, and the dialog's result comes back after it closes. Steps move through folders by
''' setting the list's selection and passing keys straight to Key処理. The tests then check what the
''' dialog wrote into the TextBox it was given, along with its title, result, drive list and the
''' paths handed to explorer.exe.
''' </summary>
Public Class FolderSelectTests
    ''' <summary>Opens the dialog on box as Html's 参照 does, runs steps once it is shown, and returns how it closed.</summary>
    Private Function ShowOn(ByVal box As TextBox, ByVal steps As Action(Of ClassFolderSelect.Form)) As DialogResult
        ' TextControl is both where the dialog starts and where it writes each folder it moves to,
        ' so box.Text can be read after every key.
        Dim f As New ClassFolderSelect.Form With {.TextControl = box}
        ' WhenOpen must be armed first, because ShowDialog does not return until the form closes;
        ' its timer then finds the visible dialog.
        WhenOpen(steps)
        Return f.ShowDialog()
    End Function

    Private Sub Press(ByVal f As ClassFolderSelect.Form, ByVal key As Keys)
        ' The key, modifiers included (Control Or S), goes directly to the form's key handling
        ' instead of through a key event.
        f.Key処理(New KeyEventArgs(key))
    End Sub

    <Fact>
    Public Sub ListsSubfoldersAndWritesEachFolderWalkedTo()
        Dim root As String = NewFolder()
        Directory.CreateDirectory(Path.Combine(root, "a"))
        Directory.CreateDirectory(Path.Combine(root, "b"))
        Dim box As New TextBox With {.Text = root}
        Dim listed As String = "", title As String = "", seen As New List(Of String)

        ShowOn(box, Sub(f)
                        ' The names are sorted so the listing's order doesn't matter; "a,b" shows
                        ' that entries are bare folder names, not full paths.
                        listed = String.Join(",", f.ListBoxフォルダ.Items.Cast(Of String).OrderBy(Function(n) n))
                        title = f.Text
                        f.ListBoxフォルダ.SelectedItem = "a"
                        ' Enter walks into the selected folder, so box.Text becomes root/a.
                        Press(f, Keys.Enter)
                        seen.Add(box.Text)
                        ' Space goes back up, and box.Text returns to root.
                        Press(f, Keys.Space)
                        seen.Add(box.Text)
                        f.OKclose()
                    End Sub)
        Assert.Equal("a,b", listed)
        Assert.Equal(Path.GetFileName(root), title)
        Assert.Equal({Path.Combine(root, "a"), root}, seen)
    End Sub

    ''' <summary>
    ''' After stepping into a, Escape cancels and box.Text goes back to the starting root, while
    ''' Control+S confirms with OK and keeps root/a.
    ''' </summary>
    <Theory>
    <InlineData(Keys.Escape, False)>
    <InlineData(Keys.Control Or Keys.S, True)>
    Public Sub CancelPutsTheStartingPathBackAndOkKeepsTheNewOne(ByVal key As Keys, ByVal keeps As Boolean)
        Dim root As String = NewFolder()
        Directory.CreateDirectory(Path.Combine(root, "a"))
        Dim box As New TextBox With {.Text = root}

        Dim result As DialogResult = ShowOn(box, Sub(f)
                                                     f.ListBoxフォルダ.SelectedItem = "a"
                                                     Press(f, Keys.Enter)
                                                     Press(f, key)
                                                 End Sub)
        Assert.Equal(If(keeps, DialogResult.OK, DialogResult.Cancel), result)
        Assert.Equal(If(keeps, Path.Combine(root, "a"), root), box.Text)
    End Sub

    <Fact>
    Public Sub AStartPathThatDoesNotExistFallsBackToDocuments()
        ' The folder "gone" is never created, so the dialog falls back to Documents
        ' (SpecialFolder.Personal), even though OK closes it with no other step.
        Dim box As New TextBox With {.Text = Path.Combine(NewFolder(), "gone")}

        ShowOn(box, Sub(f) f.OKclose())
        Assert.Equal(Environment.GetFolderPath(Environment.SpecialFolder.Personal), box.Text)
    End Sub

    <Fact>
    Public Sub HomeOpensTheDriveFormAndThePickedRootIsListed()
        Dim box As New TextBox With {.Text = NewFolder()}
        Dim entries As String() = {}
        ' Armed before ShowOn, so its timer is already running when Home opens this second modal
        ' form from inside the first one's steps.
        WhenOpen(Of ClassFolderSelect.FormFolder_Drive)(Sub(d)
                                          entries = d.ListBoxドライブ.Items.Cast(Of String).ToArray()
                                          d.ListBoxドライブ.SelectedItem = "/"
                                          ' Were the root not listed, the drive form would open again: that one is closed unpicked.
                                          WhenOpen(Of ClassFolderSelect.FormFolder_Drive)(Sub(again) again.Close())
                                          ' OnClick runs the list's Click handler, so 決定 stores
                                          ' "/" as 結果path and closes the form; "/" comes from
                                          ' GetLogicalDrives on a file system rooted there.
                                          Raise(d.ListBoxドライブ, "OnClick", EventArgs.Empty)
                                      End Sub)

        ShowOn(box, Sub(f)
                        Press(f, Keys.Home)
                        f.OKclose()
                    End Sub)
        Assert.Contains("/", entries)
        For Each special As Environment.SpecialFolder In {Environment.SpecialFolder.Desktop, Environment.SpecialFolder.Personal,
                                                          Environment.SpecialFolder.MyPictures, Environment.SpecialFolder.MyMusic}
            Assert.Contains(Environment.GetFolderPath(special), entries)
        Next
        Assert.Equal("/", box.Text)
    End Sub

    <Fact>
    Public Sub MenuEOpensTheListedFolder()
        Dim log As String = RecordingExplorer()
        Dim root As String = NewFolder()

        ShowOn(New TextBox With {.Text = root}, Sub(f)
                                                    f.エクスプローラ_ToolStripMenuItem1.PerformClick()
                                                    f.OKclose()
                                                End Sub)
        ' explorer.exe gets the path in quotes, and the shell strips them, so the logged line is
        ' the bare folder.
        Assert.Equal({root}, LogLines(log, 1))
    End Sub
End Class
