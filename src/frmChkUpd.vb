''' <summary>
''' Reminds the user at start to look for updates. Closing hands the check box's state to
''' GspStart.boCheckUpdate, which moves the next reminder on when it is set.
''' </summary>
Public Class frmChkUpd

    Private Sub FrmChkUpd_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        GspStart.boCheckUpdate = chkNewUpd.Checked
    End Sub

End Class
