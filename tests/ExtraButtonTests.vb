Imports System.Drawing

''' <summary>
''' Start windows are given a _start-prog.txt, and the extra buttons' texts, colours, fonts and
''' visibility are checked, along with what a click starts.
''' </summary>
Public Class ExtraButtonTests

    ''' <summary>
    ''' The definitions are written into the ini folder before the window opens, because the window
    ''' reads _start-prog.txt while it loads.
    ''' </summary>
    Private Function StartWith(ByVal sDir As String, ParamArray lLines As String()) As GspStart
        File.WriteAllLines(Path.Combine(IniDir(sDir), "_start-prog.txt"), lLines)
        Return StartWindow(sDir)
    End Function

    <Fact>
    Public Sub StartProgFileSetsUpTheButtonsAndAClickStartsTheProgramWithItsArgument()
        Dim sDir As String = NewProgramDir(), sBrowser As String = RecordBrowser(sDir)
        PutRecorder(sDir, "MyTool.exe")
        PutRecorder(sDir, "JoinFam.exe")
        OnUi(Sub()
                 ' After the // header line, each line gives a position, a name, a path with an
                 ' optional quoted argument after a comma, and letters for foreground, font and
                 ' background. nothere.exe lies nowhere, so position 4 stays hidden.
                 Dim oFrm As GspStart = StartWith(sDir, "// Position;Name;Pfad[,Argument];Vordergrund;Schrift;Hintergrund",
                                                  "3;Mein Tool;MyTool.exe,""-x a"";r;B;y", "1;Web;http://127.0.0.1:8088/x;;;", "4;Fehlt;nothere.exe;g;;")
                 ' Position 2 has no line, so the built-in JoinFam, whose program lies in the
                 ' folder, takes it with a MediumBlue foreground.
                 Assert.Equal({"Web", "JoinFam", "Mein Tool"}, {oFrm.cmdSpec1.Text, oFrm.cmdSpec2.Text, oFrm.cmdSpec3.Text})
                 Assert.Equal({True, True, True, False}, {oFrm.cmdSpec1.Visible, oFrm.cmdSpec2.Visible, oFrm.cmdSpec3.Visible, oFrm.cmdSpec4.Visible})
                 ' The letters r and y give red and yellow, and B gives a bold font.
                 Assert.Equal({Color.Red, Color.Yellow}, {oFrm.cmdSpec3.ForeColor, oFrm.cmdSpec3.BackColor})
                 Assert.True(oFrm.cmdSpec3.Font.Bold)
                 Assert.Equal(Color.MediumBlue, oFrm.cmdSpec2.ForeColor)
                 oFrm.cmdSpec3.PerformClick()
                 oFrm.cmdSpec1.PerformClick()
                 CloseWindow()
             End Sub)
        ' The program receives the argument without its quotes, while the web address goes to the
        ' browser recorder.
        Assert.Equal("MyTool.exe -x a" & vbLf, Ran(sDir))
        Assert.Equal("browser.exe http://127.0.0.1:8088/x" & vbLf, Ran(sBrowser))
    End Sub

    <Fact>
    Public Sub OlderThreeFieldFormIsNumberedInFileOrderWithANotice()
        Dim sDir As String = NewProgramDir(), lTexts As New List(Of String)
        PutRecorder(sDir, "MyTool.exe")
        OnUi(Sub()
                 Expect(Reply(DialogResult.OK, lTexts))
                 ' Lines of three fields without a position number the buttons in file order and
                 ' bring up one notice box, answered with OK. The letters g and o give green and
                 ' olive.
                 Dim oFrm As GspStart = StartWith(sDir, "Tool A;MyTool.exe;g", "Tool B;MyTool.exe;o")
                 Assert.Equal({"Tool A", "Tool B"}, {oFrm.cmdSpec1.Text, oFrm.cmdSpec2.Text})
                 Assert.Equal({Color.Green, Color.Olive}, {oFrm.cmdSpec1.ForeColor, oFrm.cmdSpec2.ForeColor})
                 CloseWindow()
             End Sub)
        Assert.Contains("_start-prog.txt"" hat das ältere Format", lTexts(0))
    End Sub

    <Fact>
    Public Sub XLineTurnsTheBuiltInToolsOff()
        Dim sDir As String = NewProgramDir()
        PutRecorder(sDir, "MyTool.exe")
        PutRecorder(sDir, "JoinFam.exe")
        OnUi(Sub()
                 Dim oFrm As GspStart = StartWith(sDir, "X", "2;Mine;MyTool.exe;;I;")
                 Assert.False(oFrm.cmdSpec1.Visible)
                 Assert.Equal("Mine", oFrm.cmdSpec2.Text)
                 Assert.True(oFrm.cmdSpec2.Font.Italic)
                 CloseWindow()
             End Sub)
    End Sub

End Class
