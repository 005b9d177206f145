Module Module1
    ''' <summary>
    ''' Opens a folder in the file manager. explorer.exe is started with the quoted path, since a
    ''' folder handed to Process.Start alone is not opened everywhere.
    ''' </summary>
    Public Sub ProcessStart(ByVal path As String)
        Process.Start("explorer.exe", """" & path & """")
    End Sub
End Module
