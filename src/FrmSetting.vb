''' <summary>
''' Keeps program settings in a form and saves them as one semicolon-separated line in
''' GspSetting.ini under GspStart.sGedIniDir. PrepSettings builds that line from the controls.
''' WriteSettings writes it and records it in GspStart.sBaseSetOld. Check4Save compares a fresh line
''' against that record to decide whether to offer a save on closing.
''' </summary>
Public Class FrmSetting

    Private Sub FrmSetting_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tssLabel.Text = ""

    End Sub

    Private Sub CmdSaveSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveSetting.Click
        WriteSettings()
    End Sub

    Public Sub WriteSettings()
        Try
            ' Overwrites the file, since append is False, using the system's default encoding.
            Dim sw As New IO.StreamWriter(GspStart.sGedIniDir & "\GspSetting.ini", False, System.Text.Encoding.Default)
            sw.WriteLine(PrepSettings())
            sw.Close()
            ' The saved values are now the stored ones, so closing asks only about later changes.
            GspStart.sBaseSetOld = PrepSettings()
            tssLabel.Text = Base.InsDat(MessageTexts(23), "GspSetting.ini", "", "", "")
        Catch ex As Exception
            ' On failure, sBaseSetOld keeps its old value, so closing still offers to save.
            MessageBox.Show(Base.InsDat(BaseMessageTexts(6), "cmdSaveSetting_Click", "New Streamwriter", "", "") & ex.Message & BaseMessageTexts(7), BaseMessageTexts(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub CmdSchliessen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSchliessen.Click
        ' The check must run before Close so the prompt still sees the form's current values.
        Check4Save()
        Me.Close()
    End Sub

    Private Sub Check4Save()
        ' A change in any one of the five fields, even a cleared path, makes the strings differ;
        ' answering No closes without writing.
        If PrepSettings() <> GspStart.sBaseSetOld Then
            Dim antwort As System.Windows.Forms.DialogResult

            antwort = MessageBox.Show(Base.InsDat(BaseMessageTexts(11), BaseMessageTexts(71), "", "", ""), BaseMessageTexts(10) & " ini-" & BaseMessageTexts(9), MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If antwort = DialogResult.Yes Then
                WriteSettings()
            End If

        End If

    End Sub
    Public Function PrepSettings() As String
        ' The field order is fixed: editor path, base folder, log editor path, count, and 1 or 0
        ' for the check box. For example, "C:\ed.exe;D:\Data\;;3;1" results when the log editor is
        ' empty.
        Dim sGemerk As String = txtGedTextEdit.Text & ";" & txtBaseFolder.Text & ";" _
            & txtLogTextEdit.Text & ";" & nudDefFiles.Value & ";" _
            & IIf(chkHeadEdit.Checked, "1", "0")

        Return sGemerk
    End Function

    Private Sub CmdGedTextEditNeu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGedTextEditNeu.Click
        txtGedTextEdit.Text = ""
    End Sub

    Private Sub CmdLogTextEditNeu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLogTextEditNeu.Click
        txtLogTextEdit.Text = ""
    End Sub
    Private Sub CmdTextEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGedTextEdit.Click

        GetTextEditor(txtGedTextEdit.Text)

    End Sub

    Private Sub CmdLogTextEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLogTextEdit.Click

        GetTextEditor(txtLogTextEdit.Text)

    End Sub
    ''' <summary>
    ''' Callers pass a TextBox's Text property ByRef, and Visual Basic copies the argument back to
    ''' the property afterwards. Choosing a file therefore updates the box, while Cancel leaves it
    ''' as it was.
    ''' </summary>
    Private Sub GetTextEditor(ByRef fina As String)
        If fina.Length > 0 Then
            ' Setup für Open System Declaration /Datei-Laden
            fileLade.FileName = fina
        Else
            ' With no current path, the dialog opens at the drive root with no file preselected.
            fileLade.InitialDirectory = "C:\"
            fileLade.FileName = ""
        End If

        fileLade.Filter = "Text-Editor (*.exe)|*.exe"

        If fileLade.ShowDialog() = DialogResult.OK Then
            fina = fileLade.FileName

        End If

    End Sub
    Private Sub CmdBaseFolderNeu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBaseFolderNeu.Click
        txtBaseFolder.Text = "C:\"
    End Sub
    Private Sub CmdBaseFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBaseFolder.Click
        WriteTss("")
        If txtBaseFolder.Text.Length > 0 Then fbdBaseFolder.SelectedPath = GspStart.Base.BuildPath(txtBaseFolder.Text)

        If fbdBaseFolder.ShowDialog() = DialogResult.OK Then
            ' A trailing backslash is added, where a drive root has none, to match the form of the
            ' "C:\" reset value.
            txtBaseFolder.Text = fbdBaseFolder.SelectedPath & IIf(fbdBaseFolder.SelectedPath.EndsWith("\"), "", "\")
            lblBaseFolder.ForeColor = System.Drawing.SystemColors.Highlight
        Else
            ' Cancelling keeps the old folder and reports it in the status line.
            WriteTss(BaseMessageTexts(26))
        End If
    End Sub

    Public Sub WriteTss(ByVal sTxt As String)
        If sTxt.Length = 0 Then
            tssLabel.Text = ""
            tssLabel.ForeColor = System.Drawing.SystemColors.ControlText
            Exit Sub
        End If

        ' A leading "!" marks an error: it is stripped and the text turns red, so "!Fehler" shows
        ' as " Fehler".
        If sTxt.StartsWith("!") Then
            tssLabel.ForeColor = System.Drawing.Color.Red
            tssLabel.Text = " " & sTxt.Remove(0, 1)
        Else
            tssLabel.ForeColor = System.Drawing.SystemColors.ControlText
            tssLabel.Text = " " & sTxt
        End If

    End Sub

End Class
