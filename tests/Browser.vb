''' <summary>
''' Puts a browser of the test's own first on PATH: an xdg-open that writes the address it is given
''' to a file, which Capture returns.
''' </summary>
Public Module Browser
    Public Function Capture(action As Action) As String
        Dim dir = Path.Combine(Path.GetTempPath(), "dust-browser-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Dim opened = Path.Combine(dir, "opened.txt")
        File.WriteAllText(Path.Combine(dir, "xdg-open"), "#!/bin/sh" & vbLf & "printf '%s' ""$1"" > '" & opened & "'" & vbLf)
        Process.Start("chmod", "+x """ & Path.Combine(dir, "xdg-open") & """").WaitForExit()
        Dim oldPath = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", dir & Path.PathSeparator & oldPath)
        Try
            action()
            Dim waited = 0
            Do Until File.Exists(opened) OrElse waited > 10000
                Threading.Thread.Sleep(100)
                waited += 100
            Loop
            Return If(File.Exists(opened), File.ReadAllText(opened), Nothing)
        Finally
            Environment.SetEnvironmentVariable("PATH", oldPath)
        End Try
    End Function
End Module
