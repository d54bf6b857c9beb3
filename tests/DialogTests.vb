''' <summary>The dialogs of the start window: language, info, help, homepage, settings and USB copy.</summary>
Public Class DialogTests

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
                 Assert.Equal({"ged-en.lng", "&Close", "&Close"}, {oFrm.lblLng.Text, oFrm.cmdEnde.Text, Global.GSP_Start.My.MyProject.Forms.frmChkUpd.cmdClose.Text})
                 oFrm.cmdSetting.PerformClick()
                 Assert.Equal("Gedcom Service Programs  -  no licence", StartWindow(sDir).Text)
                 CloseWindow()
             End Sub)
        Assert.Equal("ged-en.lng", File.ReadAllLines(Path.Combine(IniDir(sDir), "gedlng.ini"))(0))
    End Sub

    <Fact>
    Public Sub FromTheProjectFolderTheDeAndEnButtonsSwitchTheLanguage()
        Dim sDir As String = NewProgramDir()
        Directory.CreateDirectory(Path.Combine(sDir, "BasisFiles"))
        Directory.Move(Path.Combine(sDir, "lng"), Path.Combine(sDir, "BasisFiles", "lng"))
        Directory.Move(Path.Combine(sDir, "img"), Path.Combine(sDir, "BasisFiles", "img"))
        Environment.SetEnvironmentVariable("GSP_PROJECT_DIR", sDir)
        Try
            OnUi(Sub()
                     Dim oFrm As GspStart = StartWindow(sDir)
                     Assert.Equal({True, False}, {oFrm.cmdEn.Visible, oFrm.cmdLang.Visible})
                     oFrm.cmdEn.PerformClick()
                     Assert.Equal("Gedcom Service Programs", oFrm.Text)
                     oFrm.cmdDe.PerformClick()
                     Assert.Equal("Gedcom Service Programme", oFrm.Text)
                     CloseWindow()
                 End Sub)
        Finally
            Environment.SetEnvironmentVariable("GSP_PROJECT_DIR", Nothing)
        End Try
        Assert.Equal("ged-de.lng", File.ReadAllLines(Path.Combine(IniDir(sDir), "gedlng.ini"))(0))
    End Sub

    <Fact>
    Public Sub InfoShowsTheFoldersAndTheLicenceInfo()
        Dim sDir As String = NewProgramDir(), lTexts As New List(Of String)
        OnUi(Sub()
                 Expect(Reply(DialogResult.OK, lTexts))
                 StartWindow(sDir).cmdInfo.PerformClick()
                 CloseWindow()
             End Sub)
        Assert.Equal("Programmordner: " & sDir & vbCrLf & "Ini-Ordner: " & IniDir(sDir) & vbCrLf & vbCrLf & "Keine Lizenz vorhanden.", lTexts(0))
    End Sub

    <Fact>
    Public Sub HelpOpensTheFileOfTheIniFolderElseOfTheProgramFolderElseWarns()
        Dim sDir As String = NewProgramDir(), lTexts As New List(Of String)
        PutRecorder(IniDir(sDir), "GSP-Handbuch-1.pdf")
        PutRecorder(sDir, "GSP-Handbuch-1.pdf")
        OnUi(Sub() StartWindow(sDir).cmdHilfe.PerformClick())
        Assert.Equal("GSP-Handbuch-1.pdf " & vbLf, Ran(IniDir(sDir)))
        File.Delete(Path.Combine(IniDir(sDir), "GSP-Handbuch-1.pdf"))
        OnUi(Sub() StartWindow(sDir).cmdHilfe.PerformClick())
        Assert.Equal("GSP-Handbuch-1.pdf " & vbLf, Ran(sDir))
        File.Delete(Path.Combine(sDir, "GSP-Handbuch-1.pdf"))
        OnUi(Sub()
                 Expect(Reply(DialogResult.OK, lTexts))
                 StartWindow(sDir).cmdHilfe.PerformClick()
                 CloseWindow()
             End Sub)
        Assert.Equal("Die Hilfedatei ""GSP-Handbuch-1.pdf"" ist im Ordner """ & IniDir(sDir) & """ nicht vorhanden.", lTexts(0))
    End Sub

    <Fact>
    Public Sub HomepageIsTheAddressWithTheLanguageSuffixAndAFailureShowsAnError()
        ' Mono 6.8 can't start a web address (it answers "Cannot find the specified file"), so here the
        ' homepage always takes the error path.
        Dim sDir As String = NewProgramDir(), lTexts As New List(Of String)
        OnUi(Sub()
                 Expect(Reply(DialogResult.OK, lTexts))
                 StartWindow(sDir).cmdHome.PerformClick()
                 CloseWindow()
             End Sub)
        Assert.StartsWith("Fehler in Browser bei Process.Start(http://127.0.0.1:8088/de/):", lTexts(0))
    End Sub

End Class
