''' <summary>
''' Checks GspSetting.ini in the ini folder, a single ';'-separated line holding an editor program,
''' a base folder, a log editor, a number and a check-box flag. One test opens the settings window
''' twice from the same start window. The first time it edits fields, saves and closes without being
''' asked. The second time it changes the folder and closes, answering No to the save question, so
''' the file keeps the first save. The other test writes an incomplete line and starts. It expects
''' loading to replace the fields it cannot use: the folder becomes C:\, the log editor takes the
''' editor's value, and the number and flag become 10 and 0.
''' </summary>
Public Class SettingsTests

    <Fact>
    Public Sub SaveWritesTheSettingsAndClosingWithUnsavedChangesAsks()
        Dim sDir As String = NewProgramDir(), sFile As String = Path.Combine(IniDir(sDir), "GspSetting.ini")
        Dim lTexts As New List(Of String)
        File.WriteAllText(sFile, "ged.exe;D:\Daten\;log.exe;12;0")
        OnUi(Sub()
                 Dim oFrm As GspStart = StartWindow(sDir)
                 Expect(Sub(oDlg As Form)
                            Dim oSet As FrmSetting = CType(oDlg, FrmSetting)
                            Assert.Equal({"ged.exe", "D:\Daten\", "log.exe"}, {oSet.txtGedTextEdit.Text, oSet.txtBaseFolder.Text, oSet.txtLogTextEdit.Text})
                            oSet.txtGedTextEdit.Text = "vi.exe"
                            oSet.nudDefFiles.Value = 15
                            oSet.chkHeadEdit.Checked = True
                            oSet.cmdSaveSetting.PerformClick()
                            oSet.cmdSchliessen.PerformClick()
                        End Sub,
                        Sub(oDlg As Form)
                            CType(oDlg, FrmSetting).txtBaseFolder.Text = "E:\"
                            CType(oDlg, FrmSetting).cmdSchliessen.PerformClick()
                        End Sub,
                        Reply(DialogResult.No, lTexts))
                 oFrm.cmdSetting.PerformClick()
                 Assert.Equal("vi.exe;D:\Daten\;log.exe;15;1", File.ReadAllLines(sFile)(0))
                 oFrm.cmdSetting.PerformClick()
                 CloseWindow()
             End Sub)
        Assert.Equal("vi.exe;D:\Daten\;log.exe;15;1", File.ReadAllLines(sFile)(0))
        Assert.Equal("Die Einstellungen wurden geändert." & vbCrLf & "Sollen sie gespeichert werden?", lTexts(0))
    End Sub

    <Fact>
    Public Sub StartNormalisesAnIncompleteSettingsFile()
        ' A line of a single field has no separator at all.
        For Each sLine As String In {"ged.exe;X;;", "ged.exe"}
            Dim sDir As String = NewProgramDir(), sFile As String = Path.Combine(IniDir(sDir), "GspSetting.ini")
            File.WriteAllText(sFile, sLine)
            OnUi(Sub()
                     StartWindow(sDir)
                     CloseWindow()
                 End Sub)
            Assert.Equal("ged.exe;C:\;ged.exe;10;0", File.ReadAllLines(sFile)(0))
        Next
    End Sub

End Class
