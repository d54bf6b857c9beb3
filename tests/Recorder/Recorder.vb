' Test helper: the tests copy this program under a tool's or a help file's name; started, it adds
' its own file name and its arguments as a line to ran.txt beside itself.
Module Recorder

    Sub Main(ByVal args As String())
        Dim sExe As String = Reflection.Assembly.GetExecutingAssembly().Location
        IO.File.AppendAllText(IO.Path.Combine(IO.Path.GetDirectoryName(sExe), "ran.txt"),
                              IO.Path.GetFileName(sExe) & " " & String.Join(" ", args) & vbLf)
    End Sub

End Module
