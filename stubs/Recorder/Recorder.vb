' Stand-in for the suite's programs, which can't be had here: copied beside GSPStart.exe under a
' tool's name, or served as gsp-setup.exe, and started, it adds its own file name and its arguments
' as a line to ran.txt beside itself.
Module Recorder

    Sub Main(ByVal args As String())
        Dim sExe As String = Reflection.Assembly.GetExecutingAssembly().Location
        IO.File.AppendAllText(IO.Path.Combine(IO.Path.GetDirectoryName(sExe), "ran.txt"),
                              IO.Path.GetFileName(sExe) & " " & String.Join(" ", args) & vbLf)
    End Sub

End Module
