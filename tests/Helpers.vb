' Xunit would otherwise run the test classes side by side, each showing forms on its own thread.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Helpers
    ''' <summary>A new empty folder under the temp folder.</summary>
    Function NewFolder() As String
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        Directory.CreateDirectory(path)
        Return path
    End Function

    ''' <summary>
    ''' Runs act on the first visible form of type T, for a dialog that the code under test opens
    ''' modally. A form that act leaves open is closed, so a broken dialog fails the test instead of
    ''' hanging it; an exception in act comes out of the ShowDialog that opened the form.
    ''' </summary>
    Sub WhenOpen(Of T As Form)(ByVal act As Action(Of T))
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   Dim f As T = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(o) o.Visible)
                                   If f Is Nothing Then Return
                                   timer.Stop()
                                   Try
                                       act(f)
                                   Finally
                                       If f.Visible Then f.Close()
                                   End Try
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>Calls a control's protected On… method, as the user's click or drop raises it.</summary>
    Sub Raise(ByVal c As Control, ByVal method As String, ByVal e As EventArgs)
        GetType(Control).GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {e})
    End Sub

    ''' <summary>Pumps messages until done() is true or five seconds pass.</summary>
    Function Eventually(ByVal done As Func(Of Boolean)) As Boolean
        Dim limit As Date = Date.Now.AddSeconds(5)
        Do Until done() OrElse Date.Now > limit
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return done()
    End Function

    ''' <summary>
    ''' Puts an explorer.exe first on PATH that appends each path it is handed to the returned log.
    ''' </summary>
    Function RecordingExplorer() As String
        Dim dir As String = NewFolder()
        Dim log As String = IO.Path.Combine(dir, "log")
        File.WriteAllText(IO.Path.Combine(dir, "explorer.exe"), "#!/bin/sh" & vbLf & "echo ""$1"" >> '" & log & "'" & vbLf)
        Process.Start("chmod", "+x """ & IO.Path.Combine(dir, "explorer.exe") & """").WaitForExit()
        Environment.SetEnvironmentVariable("PATH", dir & IO.Path.PathSeparator & Environment.GetEnvironmentVariable("PATH"))
        Return log
    End Function

    ''' <summary>The lines of a log that a process writes, once it holds count of them.</summary>
    Function LogLines(ByVal log As String, ByVal count As Integer) As String()
        Eventually(Function() File.Exists(log) AndAlso File.ReadAllLines(log).Length >= count)
        Return File.ReadAllLines(log)
    End Function
End Module
