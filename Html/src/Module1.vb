Module Module1
    ''' <summary>
    ''' The whole file's text, read in the named encoding (Encoding.GetEncoding).
    ''' </summary>
    Public Function TextRead(ByVal path As String, ByVal charset As String) As String
        Return IO.File.ReadAllText(path, System.Text.Encoding.GetEncoding(charset))
    End Function

    Public Sub TextWrite(ByVal path As String, ByVal text As String, ByVal charset As String)
        IO.File.WriteAllText(path, text, System.Text.Encoding.GetEncoding(charset))
    End Sub

    ''' <summary>
    ''' Opens a page in the default browser or a folder in the file manager. explorer.exe is started
    ''' with the quoted path, since a document handed to Process.Start alone is not opened everywhere.
    ''' </summary>
    Public Sub ProcessStart(ByVal path As String)
        Process.Start("explorer.exe", """" & path & """")
    End Sub

    ''' <summary>
    ''' Opens the page name &amp; ".html" that ships beside the program.
    ''' </summary>
    Public Sub OpenHelp(ByVal name As String)
        ProcessStart(IO.Path.Combine(My.Application.Info.DirectoryPath, name & ".html"))
    End Sub

    Public Sub DragEnterSub(ByVal e As DragEventArgs)
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    ''' <summary>
    ''' The first dropped path, or "" when the drop holds no file.
    ''' </summary>
    Public Function DragDropGetPath(ByVal e As DragEventArgs) As String
        Dim paths() As String = e.Data.GetData(DataFormats.FileDrop)
        If paths Is Nothing OrElse paths.Length = 0 Then Return ""
        Return paths(0)
    End Function
End Module
