' Copies the application files, its ini files and, when run from the project tree, its language
' files into a "GedcomSerPro" folder under a folder the user picks. It then strips uninst.exe and
' license files from the copy. Picking the folder fills the shared sUsbDir field and enables
' Start. Start copies everything on the UI thread through a recursive directory copy that updates
' a label and a progress bar.
Imports System.IO

Public Class frmUsbTrans
    ''' <summary>
    ''' Set only by the folder dialog, and Start stays disabled until then, so a copy never runs
    ''' with an empty target.
    ''' </summary>
    Dim sUsbDir As String = ""
    Private Sub FrmUsbTrans_Load(sender As Object, e As EventArgs) Handles Me.Load
        tssLabel.Text = MessageTexts(17)
        cmdStart.Enabled = False
        chkLicDat.Checked = False
        lblLicDat.Visible = False
        lblPrbMain.Text = ""
        prbMain.Value = 0

    End Sub
    Private Sub ChkLicDat_CheckedChanged(sender As Object, e As EventArgs) Handles chkLicDat.CheckedChanged
        lblLicDat.Visible = chkLicDat.Checked
    End Sub  '_CheckedChanged

    Private Sub CmdSchliessen_Click(sender As Object, e As EventArgs) Handles cmdEnde.Click
        Me.Close()
    End Sub 'cmdSchliessen_Click

    Private Sub CmdStart_Click(sender As Object, e As EventArgs) Handles cmdStart.Click
        Dim sSourceDir As String
        Dim sSourceIniDir As String
        Dim sSourceLngDir As String

        ' Inside the project tree, files come from the release build and the project's ini and lng
        ' folders; otherwise they come from the installed directory and sGedIniDir, with no
        ' separate language copy.
        If sAppDir.StartsWith(ProjectAppDir) Then     ' Dir ist im Projektverzeichnis
            sSourceDir = ProjectAppDir & "\GSP\GSP-Start\GSP-Start\bin\Release"
            sSourceIniDir = ProjectAppDir & "\iniFiles"
            sSourceLngDir = ProjectAppDir & "\BasisFiles\lng"
        Else ' app-Dir = BasisDir
            sSourceDir = sAppDir
            sSourceIniDir = sGedIniDir
            sSourceLngDir = ""
        End If
        ' The copy runs on the UI thread; disabling Close and Start keeps the dialog open and the
        ' copy single until it ends.
        cmdEnde.Enabled = False
        cmdStart.Enabled = False
        Try
            CopyBrarerix2Usb(sSourceDir, sUsbDir)
            ' An exact string comparison that skips a second copy when both paths name the same
            ' folder.
            If sSourceDir <> sSourceIniDir Then
                CopyBrarerix2Usb(sSourceIniDir, sUsbDir)
            End If
            If sSourceLngDir.Length > 0 Then
                CopyBrarerix2Usb(sSourceLngDir, sUsbDir & "\lng")
            End If
            If File.Exists(sUsbDir & "\uninst.exe") Then File.Delete(sUsbDir & "\uninst.exe")
            ' Removes the uninstaller and every ged-*.lic file; gsp.lic survives only when the
            ' checkbox is ticked.
            Base.DeleteFiles(sUsbDir, "ged-*.lic")
            If chkLicDat.Checked = False AndAlso File.Exists(sUsbDir & "\gsp.lic") Then File.Delete(sUsbDir & "\gsp.lic")
            tssLabel.Text = MessageTexts(18)
            MessageBox.Show(Base.InsDat(MessageTexts(16), sUsbDir, "", "", ""), MessageTexts(15), MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show(Base.InsDat(BaseMessageTexts(6), "CmdStart_Click", "CopyBrarerix2Usb", "", "") & ex.Message & BaseMessageTexts(7), BaseMessageTexts(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Runs after success or failure, so both buttons come back and FormClosing allows closing
        ' again.
        chkLicDat.Checked = False
        lblPrbMain.Text = ""
        cmdEnde.Enabled = True
        cmdStart.Enabled = True

    End Sub
    Private Sub FrmUsbTrans_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The title-bar close box waits, like Close, until the copy has ended.
        e.Cancel = Not cmdEnde.Enabled
    End Sub
    Private Sub CmdUsbFold_Click(sender As Object, e As EventArgs) Handles cmdUsbFold.Click
        tssLabel.Text = ""
        chkLicDat.Checked = False

        fbdUsb.RootFolder = Environment.SpecialFolder.MyComputer
        fbdUsb.Description = FormDataTexts(2)
        If fbdUsb.ShowDialog = Windows.Forms.DialogResult.OK Then
            sUsbDir = fbdUsb.SelectedPath
            ' Picking "E:\" gives "E:\GedcomSerPro", and picking "E:\Data" gives
            ' "E:\Data\GedcomSerPro".
            sUsbDir &= IIf(sUsbDir.EndsWith("\"), "GedcomSerPro", "\GedcomSerPro")
            txtUsbFold.Text = sUsbDir
            cmdStart.Enabled = True
        Else
            ' Cancelling disables Start but keeps any earlier sUsbDir.
            tssLabel.Text = MessageTexts(14)
            cmdStart.Enabled = False
        End If
    End Sub

    Private Sub CopyBrarerix2Usb(sourceDirectory As String, targetDirectory As String)
        Dim diSource As New DirectoryInfo(sourceDirectory)
        Dim diTarget As New DirectoryInfo(targetDirectory)
        CopyAll(diSource, diTarget)
    End Sub
    ''' <summary>
    ''' Creates the target if needed, copies this folder's files with overwrite, then recurses into
    ''' each subfolder; the progress bar restarts for every folder.
    ''' </summary>
    Private Sub CopyAll(source As DirectoryInfo, target As DirectoryInfo)
        If Directory.Exists(target.FullName) = False Then Directory.CreateDirectory(target.FullName)
        Dim oFiles As FileInfo() = source.GetFiles()
        Dim iCount As Integer = 0
        lblPrbMain.Text = source.FullName
        ' Repaints the label during the blocking copy; it also processes other input, hence the
        ' disabled buttons.
        Application.DoEvents()
        prbMain.Maximum = oFiles.Length
        prbMain.Value = 0
        ' Copy each file into the new directory. 
        For Each fi As FileInfo In source.GetFiles()
            iCount += 1
            ' Min keeps Value within Maximum, because GetFiles is called again for the loop and
            ' may return more files.
            prbMain.Value = Math.Min(iCount, prbMain.Maximum)
            fi.CopyTo(Path.Combine(target.ToString(), fi.Name), True)
        Next

        ' Copy each subdirectory using recursion. 
        For Each diSourceSubDir As DirectoryInfo In source.GetDirectories()
            Dim nextTargetSubDir As DirectoryInfo = target.CreateSubdirectory(diSourceSubDir.Name)
            CopyAll(diSourceSubDir, nextTargetSubDir)
        Next

    End Sub

End Class
