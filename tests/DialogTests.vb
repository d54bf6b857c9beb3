''' <summary>The dialogs of the start window: language, info, help, homepage, settings and USB copy.</summary>
Public Class DialogTests

    ''' <summary>
    ''' The handlers answer, in order, the open-file dialog that the language button opens, picking
    ''' the English file, and then the settings window that the later settings click opens, whose
    ''' title must already be English.
    ''' </summary>
    <Fact>
    Public Sub LanguageButtonChangesTheTextsOfAllFormsAndKeepsTheChoice()
        Dim sDir As String = NewProgramDir()
        OnUi(Sub()
                 Dim oFrm As GspStart = StartWindow(sDir)
                 Expect(PickFile(Path.Combine(sDir, "lng", "ged-en.lng")),
                        Sub(oSet As Form)
                            Assert.Equal("Gedcom Service Programs - Settings", oSet.Text)
                            oSet.Close()
                        End Sub)
                 oFrm.cmdLang.PerformClick()
                 ' One pick changes the start window's texts and also those of the reminder form,
                 ' which is reached through its default instance without being shown.
                 Assert.Equal({"ged-en.lng", "&Close", "&Close"}, {oFrm.lblLng.Text, oFrm.cmdEnde.Text, Global.GSP_Start.My.MyProject.Forms.frmChkUpd.cmdClose.Text})
                 oFrm.cmdSetting.PerformClick()
                 ' A fresh start window loads the English texts again, with the no-licence suffix
                 ' in its title.
                 Assert.Equal("Gedcom Service Programs  -  no licence", StartWindow(sDir).Text)
                 CloseWindow()
             End Sub)
        ' gedlng.ini in the ini folder keeps the picked file name, and DefineDirs_Lng reads it
        ' into lng(0) at each start.
        Assert.Equal("ged-en.lng", File.ReadAllLines(Path.Combine(IniDir(sDir), "gedlng.ini"))(0))
    End Sub

    <Fact>
    Public Sub FromTheProjectFolderTheDeAndEnButtonsSwitchTheLanguage()
        Dim sDir As String = NewProgramDir()
        ' The language and image folders move below BasisFiles, the layout GetProjectDirs expects
        ' for a project tree. The program folder then starts with GSP_PROJECT_DIR, so
        ' DefineDirs_Lng takes the project's lng folder.
        Directory.CreateDirectory(Path.Combine(sDir, "BasisFiles"))
        Directory.Move(Path.Combine(sDir, "lng"), Path.Combine(sDir, "BasisFiles", "lng"))
        Directory.Move(Path.Combine(sDir, "img"), Path.Combine(sDir, "BasisFiles", "img"))
        Environment.SetEnvironmentVariable("GSP_PROJECT_DIR", sDir)
        Try
            OnUi(Sub()
                     Dim oFrm As GspStart = StartWindow(sDir)
                     ' A run from the project tree offers direct language buttons instead of the
                     ' file picker.
                     Assert.Equal({True, False}, {oFrm.cmdEn.Visible, oFrm.cmdLang.Visible})
                     oFrm.cmdEn.PerformClick()
                     Assert.Equal("Gedcom Service Programs", oFrm.Text)
                     oFrm.cmdDe.PerformClick()
                     Assert.Equal("Gedcom Service Programme", oFrm.Text)
                     CloseWindow()
                 End Sub)
        Finally
            ' The variable belongs to the whole process, so it is cleared even when the UI action
            ' fails; otherwise later tests would run as project-tree runs.
            Environment.SetEnvironmentVariable("GSP_PROJECT_DIR", Nothing)
        End Try
        Assert.Equal("ged-de.lng", File.ReadAllLines(Path.Combine(IniDir(sDir), "gedlng.ini"))(0))
    End Sub

    <Fact>
    Public Sub InfoShowsTheFoldersAndTheLicenceInfo()
        Dim sDir As String = NewProgramDir()
        Assert.Equal("Programmordner: " & sDir & vbCrLf & "Ini-Ordner: " & IniDir(sDir) & vbCrLf & vbCrLf & "Keine Lizenz vorhanden.",
                     MessageOf(sDir, Function(f) f.cmdInfo))
    End Sub

    <Fact>
    Public Sub HelpOpensTheFileOfTheIniFolderElseOfTheProgramFolderElseWarns()
        Dim sDir As String = NewProgramDir(), sBrowser As String = RecordBrowser(sDir)
        Dim sIniHelp As String = Path.Combine(IniDir(sDir), "GSP-Handbuch-1.pdf"), sAppHelp As String = Path.Combine(sDir, "GSP-Handbuch-1.pdf")
        File.WriteAllText(sIniHelp, "")
        File.WriteAllText(sAppHelp, "")
        OnUi(Sub() StartWindow(sDir).cmdHilfe.PerformClick())
        Assert.Equal("browser.exe " & sIniHelp & vbLf, Ran(sBrowser))
        File.Delete(sIniHelp)
        ' The recorder appends to ran.txt, so the file is deleted before the next click; otherwise
        ' Ran would return both lines.
        File.Delete(Path.Combine(sBrowser, "ran.txt"))
        OnUi(Sub() StartWindow(sDir).cmdHilfe.PerformClick())
        Assert.Equal("browser.exe " & sAppHelp & vbLf, Ran(sBrowser))
        File.Delete(sAppHelp)
        ' With neither copy present, the warning names only the ini folder.
        Assert.Equal("Die Hilfedatei ""GSP-Handbuch-1.pdf"" ist im Ordner """ & IniDir(sDir) & """ nicht vorhanden.",
                     MessageOf(sDir, Function(f) f.cmdHilfe))
    End Sub

    <Fact>
    Public Sub HomepageOpensTheAddressWithTheLanguageSuffix()
        Dim sDir As String = NewProgramDir(), sBrowser As String = RecordBrowser(sDir)
        OnUi(Sub() StartWindow(sDir).cmdHome.PerformClick())
        Assert.Equal("browser.exe http://127.0.0.1:8088/de/" & vbLf, Ran(sBrowser))
    End Sub

End Class
