''' <summary>
''' Runs the USB copy dialog from the main window to copy a prepared installation into a sibling
''' "-usb" folder, then checks which files arrive and which status and message texts appear.
''' CopyToUsb is shared by all three tests: the Expect handlers answer, in order, the dialog itself,
''' a cancelled first folder browser, an accepted second one and the closing message, whose text is
''' recorded after the status line.
''' </summary>
Public Class UsbTests

    ''' <summary>
    ''' Copies the installation with the USB dialog into the target folder, the licence file
    ''' ticked or not, and returns the copy's folder.
    ''' </summary>
    Private Function CopyToUsb(ByVal sDir As String, ByVal boLicence As Boolean, ByVal lTexts As List(Of String)) As String
        ' The copy lands in the GedcomSerPro subfolder of this target, which is the path returned
        ' and the name the failing test blocks.
        Dim sTarget As String = sDir & "-usb"
        Directory.CreateDirectory(sTarget)
        OnUi(Sub()
                 Expect(Sub(oDlg As Form)
                            Dim oUsb As frmUsbTrans = CType(oDlg, frmUsbTrans)
                            ' This click meets the Cancel handler, so the status line reports that
                            ' no target folder was chosen; it becomes lTexts(0).
                            oUsb.cmdUsbFold.PerformClick()
                            lTexts.Add(oUsb.tssLabel.Text)
                            oUsb.fbdUsb.SelectedPath = sTarget
                            ' The second folder browser is closed through its accept button and so
                            ' takes the SelectedPath set above.
                            oUsb.cmdUsbFold.PerformClick()
                            oUsb.chkLicDat.Checked = boLicence
                            oUsb.cmdStart.PerformClick()
                            Assert.True(oUsb.cmdEnde.Enabled)
                            oUsb.cmdEnde.PerformClick()
                        End Sub, Cancel, Sub(oFbd As Form) CType(oFbd.AcceptButton, Button).PerformClick(), Reply(DialogResult.OK, lTexts))
                 StartWindow(sDir).cmdUsb.PerformClick()
                 CloseWindow()
             End Sub)
        Return Path.Combine(sTarget, "GedcomSerPro")
    End Function

    <Fact>
    Public Sub UsbCopyTakesProgramAndIniFolderWithoutUninstallerAndLicences()
        Dim sDir As String = NewProgramDir(), lTexts As New List(Of String)
        For Each sName As String In {"GedcomConv.exe", "uninst.exe", "ged-alt.lic"}
            File.WriteAllText(Path.Combine(sDir, sName), "x")
        Next
        File.WriteAllText(Path.Combine(IniDir(sDir), "gsp.lic"), "LicNam=Anna")
        Dim sUsb As String = CopyToUsb(sDir, False, lTexts)
        ' The names are sorted before comparing, so copy order does not matter.
        Assert.Equal({"GedcomConv.exe", "GspSetting.ini", "GspStart.ini"}, Directory.GetFiles(sUsb).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f))
        Assert.True(File.Exists(Path.Combine(sUsb, "lng", "ged-de.lng")))
        Assert.Equal({"Kein Zielordner gewählt.", "Die Programme wurden nach """ & sDir & "-usb\GedcomSerPro"" kopiert."}, lTexts)
    End Sub

    <Fact>
    Public Sub UsbCopyKeepsTheLicenceFileWhenTicked()
        Dim sDir As String = NewProgramDir()
        File.WriteAllText(Path.Combine(IniDir(sDir), "gsp.lic"), "LicNam=Anna")
        Assert.True(File.Exists(Path.Combine(CopyToUsb(sDir, True, New List(Of String)), "gsp.lic")))
    End Sub

    <Fact>
    Public Sub UsbCopyThatFailsShowsTheErrorAndEnablesCloseAgain()
        Dim sDir As String = NewProgramDir(), lTexts As New List(Of String)
        ' A file in the way of the copy's folder makes the copy fail.
        Directory.CreateDirectory(sDir & "-usb")
        File.WriteAllText(Path.Combine(sDir & "-usb", "GedcomSerPro"), "x")
        CopyToUsb(sDir, False, lTexts)
        ' lTexts(1) is the message box text recorded by Reply, after the status line at index 0.
        Assert.StartsWith("Fehler in CmdStart_Click bei CopyBrarerix2Usb:", lTexts(1))
    End Sub

End Class
