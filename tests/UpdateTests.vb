Imports System.Net

Public Class UpdateTests

    <Fact>
    Public Sub CheckListsNewerProgramsAndDownloadFetchesGuidesAndSetup()
        Dim oPort As New Sockets.TcpListener(IPAddress.Loopback, 0)
        oPort.Start()
        Dim sPort As String = CType(oPort.LocalEndpoint, IPEndPoint).Port.ToString
        oPort.Stop()
        Dim sDir As String = NewProgramDir(), lTexts As New List(Of String), lVers As New List(Of String)
        ' A blank setup, which can't be started, keeps the test away from the End after a started
        ' one, which would end the test run.
        Dim sFiles As String = Path.Combine(sDir, "files")
        CopyFromBin("files", sFiles)
        File.WriteAllText(Path.Combine(sFiles, "gsp-setup.exe"), "")
        ' A part going from one digit to two is newer, though it sorts lower as text.
        Dim sInet As String = Path.Combine(sFiles, "VC_GSP_Inet.txt")
        File.WriteAllText(sInet, File.ReadAllText(sInet).Replace("GedcomValid;2.2.0", "GedcomValid;2.10.0"))
        Dim oServer As New Threading.Thread(Sub() UpdateServer.UpdateServer.Main({sPort, sFiles})) With {.IsBackground = True}
        oServer.Start()
        ' The connection probe's fixed address reaches the stand-in through the proxy setting.
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & sPort)
        File.WriteAllText(Path.Combine(sDir, "lng", "Downloadpage.txt"), "http://127.0.0.1:" & sPort)
        File.Copy(Path.Combine(BinDir, "VC_GSP_PC.txt"), Path.Combine(sDir, "VC_GSP_PC.txt"))
        OnUi(Sub()
                 Expect(Sub(oDlg As Form)
                            Dim oUpd As frmUpdate = CType(oDlg, frmUpdate)
                            oUpd.cmdCheck.PerformClick()
                            lVers.AddRange(oUpd.lstVers.Items.Cast(Of String))
                            Assert.True(oUpd.chkUg1.Checked AndAlso oUpd.chkUg8.Checked)
                            oUpd.cmdDownload.PerformClick()
                            oUpd.cmdInstall.PerformClick()
                        End Sub, Reply(DialogResult.Cancel, lTexts))
                 StartWindow(sDir).cmdNewVers.PerformClick()
                 CloseWindow()
             End Sub)
        Assert.Equal({"GSP-Start                4.2.1     4.2.2", "GedcomSort               2.4.0     2.5.0", "GedcomValid              2.2.0     2.10.0", "GedcomList               --        1.0.0"}, lVers)
        Assert.True(File.Exists(Path.Combine(IniDir(sDir), "OFB-Handbuch.pdf")))
        Assert.StartsWith(Today.ToString("yyyyMMdd") & ";", File.ReadAllLines(Path.Combine(IniDir(sDir), "GspStart.ini"))(0))
        Assert.Contains("Das Setup """ & Path.Combine(sDir, "temp", "gsp-setup.exe") & """ konnte nicht gestartet werden.", lTexts(0))
    End Sub

End Class
