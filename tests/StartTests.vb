''' <summary>
''' Runs the start window against fresh program folders from NewProgramDir, with each test on the
''' shared UI thread through OnUi, and checks what loading and the buttons leave on screen and on
''' disk. StartWindow sets the folders before showing the window, and CloseWindow disposes it and
''' its dialogs so the next test starts clean. Any modal dialog that Expect does not answer fails
''' the test. The last test instead starts GSPStart.exe as its own process and drives it with
''' xdotool.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartShowsTheTextsOfTheLanguageFile()
        Dim sDir As String = NewProgramDir()
        ' A ged.lic in the ini folder must come out as gsp.lic, keeping every line but the first,
        ' and must then be gone.
        File.WriteAllLines(Path.Combine(IniDir(sDir), "ged.lic"), {"// Ged licence", "LicNam=Anna", "LicKey=123"})
        OnUi(Sub()
                 Dim oFrm As GspStart = StartWindow(sDir)
                 Assert.Equal("Version: 4.2.1", oFrm.lblVersion.Text)
                 Assert.Equal("ged-de.lng", oFrm.lblLng.Text)
                 Assert.Equal("Gedcom Service Programme  -  ohne Lizenz", oFrm.Text)
                 Assert.Equal("Hilfe", oFrm.ToolTip1.GetToolTip(oFrm.cmdHilfe))
                 CloseWindow()
             End Sub)
        Assert.Equal({"// GSP licence", "LicNam=Anna", "LicKey=123"}, File.ReadAllLines(Path.Combine(IniDir(sDir), "gsp.lic")))
        Assert.False(File.Exists(Path.Combine(IniDir(sDir), "ged.lic")))
    End Sub

    <Fact>
    Public Sub ProgramFolderIsTheIniFolderWhenTheUserFolderCannotBeMade()
        Dim sDir As String = NewProgramDir()
        ' A plain file named usr stops the user folder from being made, so DefineDirs_Lng falls
        ' back to the program folder; GspStart.ini goes there with a next check far ahead, which
        ' keeps the reminder from opening.
        Directory.Delete(Path.Combine(sDir, "usr"), True)
        File.WriteAllText(Path.Combine(sDir, "usr"), "")
        File.WriteAllText(Path.Combine(sDir, "GspStart.ini"), "20200101;29991231;2")
        OnUi(Sub()
                 StartWindow(sDir)
                 CloseWindow()
             End Sub)
        Assert.True(File.Exists(Path.Combine(sDir, "GspSetting.ini")))
    End Sub

    <Fact>
    Public Sub ReminderMovesTheNextCheckOnOnlyWhenConfirmed()
        Dim sDir As String = NewProgramDir(), sIni As String = Path.Combine(IniDir(sDir), "GspStart.ini")
        For Each boConfirm As Boolean In {False, True}
            ' The next check has already passed, so the reminder opens; only a ticked box moves it
            ' to 21 days from today, else the line stays unchanged.
            File.WriteAllText(sIni, "20200101;20200201;3")
            OnUi(Sub()
                     Expect(Sub(oFrm As Form)
                                Dim oChk As frmChkUpd = CType(oFrm, frmChkUpd)
                                Assert.Equal("Update-Erinnerung", oChk.Text)
                                Assert.StartsWith("Es ist Zeit", oChk.lblNewUpd2.Text)
                                oChk.chkNewUpd.Checked = boConfirm
                                oChk.cmdClose.PerformClick()
                            End Sub)
                     StartWindow(sDir)
                     CloseWindow()
                 End Sub)
            Dim sNext As String = IIf(boConfirm, Today.AddDays(21).ToString("yyyyMMdd"), "20200201")
            Assert.Equal("20200101;" & sNext & ";3", File.ReadAllLines(sIni)(0))
        Next
    End Sub

    <Fact>
    Public Sub ToolButtonsShowForPresentToolsAndStartThem()
        Dim sDir As String = NewProgramDir()
        ' Only GedcomConv.exe is present, so only its button shows; the recorder logs its name
        ' followed by no arguments.
        PutRecorder(sDir, "GedcomConv.exe")
        OnUi(Sub()
                 Dim oFrm As GspStart = StartWindow(sDir)
                 Assert.True(oFrm.cmdGedCon.Visible)
                 Assert.False(oFrm.cmdGedSrt.Visible)
                 oFrm.cmdGedCon.PerformClick()
                 CloseWindow()
             End Sub)
        Assert.Equal("GedcomConv.exe " & vbLf, Ran(sDir))
    End Sub

    <Fact>
    Public Sub CloseButtonEndsTheProgram()
        Dim sDir As String = NewProgramDir()
        Dim oInfo As New ProcessStartInfo("mono", """" & Path.Combine(BinDir, "GSPStart.exe") & """") With {.UseShellExecute = False}
        oInfo.EnvironmentVariables("XDG_CONFIG_HOME") = Path.Combine(sDir, "usr")
        OnUi(AddressOf CloseWindow)
        Using oProc As Process = Process.Start(oInfo)
            ' Up to 60 rounds send Escape to every window with the start title, then wait half a
            ' second for the process to end.
            For i As Integer = 1 To 60
                Dim sIds As String = RunTool("xdotool", "search --name ""Gedcom Service Programme""")
                For Each sId As String In sIds.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
                    RunTool("xdotool", "key --window " & sId & " Escape")
                Next
                If oProc.WaitForExit(500) Then Exit For
            Next
            Assert.True(oProc.HasExited)
            Assert.Equal(0, oProc.ExitCode)
        End Using
    End Sub

    Private Function RunTool(ByVal sTool As String, ByVal sArgs As String) As String
        Using oProc As Process = Process.Start(New ProcessStartInfo(sTool, sArgs) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            ' Output is read to its end before waiting, so a full pipe can't stall the tool.
            Dim sOut As String = oProc.StandardOutput.ReadToEnd()
            oProc.WaitForExit()
            Return sOut
        End Using
    End Function

End Class
