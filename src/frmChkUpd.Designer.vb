<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmChkUpd
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lblNewUpd2 = New System.Windows.Forms.Label()
        Me.chkNewUpd = New System.Windows.Forms.CheckBox()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblNewUpd2
        '
        Me.lblNewUpd2.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblNewUpd2.Location = New System.Drawing.Point(16, 16)
        Me.lblNewUpd2.Name = "lblNewUpd2"
        Me.lblNewUpd2.Size = New System.Drawing.Size(350, 60)
        Me.lblNewUpd2.TabIndex = 0
        '
        'chkNewUpd
        '
        Me.chkNewUpd.Location = New System.Drawing.Point(16, 84)
        Me.chkNewUpd.Name = "chkNewUpd"
        Me.chkNewUpd.Size = New System.Drawing.Size(350, 24)
        Me.chkNewUpd.TabIndex = 1
        Me.chkNewUpd.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdClose.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdClose.Location = New System.Drawing.Point(296, 118)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(70, 26)
        Me.cmdClose.TabIndex = 2
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'frmChkUpd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdClose
        Me.ClientSize = New System.Drawing.Size(382, 156)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.chkNewUpd)
        Me.Controls.Add(Me.lblNewUpd2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmChkUpd"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblNewUpd2 As System.Windows.Forms.Label
    Friend WithEvents chkNewUpd As System.Windows.Forms.CheckBox
    Friend WithEvents cmdClose As System.Windows.Forms.Button
End Class
