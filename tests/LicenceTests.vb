Public Class LicenceTests

    <Fact>
    Public Sub FirstLicenceIsCopiedAndALaterOneMerged()
        Dim sDir As String = NewProgramDir(), sLic As String = Path.Combine(IniDir(sDir), "gsp.lic")
        Dim sFirst As String = Path.Combine(sDir, "first.lic"), sSecond As String = Path.Combine(sDir, "second.lic")
        File.WriteAllLines(sFirst, {"// GSP licence", "LicNam=Anna", "LicKey=111"})
        File.WriteAllLines(sSecond, {"// GSP licence", "LicNam=Bert", "LicKey=222"})
        Dim lTexts As New List(Of String)
        OnUi(Sub()
                 Dim oFrm As GspStart = StartWindow(sDir)
                 Expect(PickFile(sFirst), Reply(DialogResult.OK, lTexts))
                 oFrm.cmdLizenz.PerformClick()
                 Assert.Equal(File.ReadAllLines(sFirst), File.ReadAllLines(sLic))
                 Expect(PickFile(sSecond), Reply(DialogResult.OK, lTexts))
                 oFrm.cmdLizenz.PerformClick()
                 Assert.EndsWith("Lizenz: Anna, Bert", oFrm.ToolTip1.GetToolTip(oFrm.cmdInfo))
                 Assert.EndsWith("ohne Lizenz", oFrm.Text)
                 oFrm.Dispose()
             End Sub)
        Assert.Contains("wurde nach", lTexts(0))
        Assert.Contains("übernommen", lTexts(1))
        Dim lLines As String() = File.ReadAllLines(sLic)
        Assert.StartsWith("// GSP licence, ", lLines(0))
        Assert.Equal({"LicNam=Anna", "LicKey=111", "LicNam=Bert", "LicKey=222"}, lLines.Skip(1))
    End Sub

End Class
