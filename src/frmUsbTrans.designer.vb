<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmUsbTrans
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

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUsbTrans))
        Me.fbdUsb = New System.Windows.Forms.FolderBrowserDialog()
        Me.lblUsbFold = New System.Windows.Forms.Label()
        Me.txtUsbFold = New System.Windows.Forms.TextBox()
        Me.cmdUsbFold = New System.Windows.Forms.Button()
        Me.stsPanel = New System.Windows.Forms.StatusStrip()
        Me.tssLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.prbMain = New System.Windows.Forms.ProgressBar()
        Me.cmdEnde = New System.Windows.Forms.Button()
        Me.cmdStart = New System.Windows.Forms.Button()
        Me.lblPrbMain1 = New System.Windows.Forms.Label()
        Me.lblPrbMain = New System.Windows.Forms.Label()
        Me.lblLicDat = New System.Windows.Forms.Label()
        Me.chkLicDat = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'lblUsbFold
        '
        Me.lblUsbFold.AutoSize = True
        Me.lblUsbFold.Location = New System.Drawing.Point(16, 16)
        Me.lblUsbFold.Name = "lblUsbFold"
        Me.lblUsbFold.Size = New System.Drawing.Size(147, 13)
        Me.lblUsbFold.TabIndex = 15
        Me.lblUsbFold.Text = "Kopiere nach Laufwerk:\Pfad"
        Me.lblUsbFold.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtUsbFold
        '
        Me.txtUsbFold.Location = New System.Drawing.Point(16, 36)
        Me.txtUsbFold.Name = "txtUsbFold"
        Me.txtUsbFold.ReadOnly = True
        Me.txtUsbFold.Size = New System.Drawing.Size(414, 20)
        Me.txtUsbFold.TabIndex = 14
        Me.txtUsbFold.TabStop = False
        Me.txtUsbFold.WordWrap = False
        '
        'cmdUsbFold
        '
        Me.cmdUsbFold.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdUsbFold.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdUsbFold.Image = CType(resources.GetObject("cmdUsbFold.Image"), System.Drawing.Image)
        Me.cmdUsbFold.Location = New System.Drawing.Point(440, 34)
        Me.cmdUsbFold.Name = "cmdUsbFold"
        Me.cmdUsbFold.Size = New System.Drawing.Size(23, 24)
        Me.cmdUsbFold.TabIndex = 0
        '
        'stsPanel
        '
        Me.stsPanel.Location = New System.Drawing.Point(0, 184)
        Me.stsPanel.Name = "stsPanel"
        Me.stsPanel.Size = New System.Drawing.Size(478, 22)
        Me.stsPanel.TabIndex = 16
        Me.stsPanel.Text = "StatusStrip1"
        '
        'tssLabel
        '
        Me.tssLabel.Name = "tssLabel"
        Me.tssLabel.Size = New System.Drawing.Size(49, 17)
        Me.tssLabel.Text = "aaaaaaa"
        '
        'prbMain
        '
        Me.prbMain.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.prbMain.Location = New System.Drawing.Point(49, 122)
        Me.prbMain.Name = "prbMain"
        Me.prbMain.Size = New System.Drawing.Size(381, 16)
        Me.prbMain.TabIndex = 58
        '
        'cmdEnde
        '
        Me.cmdEnde.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdEnde.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdEnde.Location = New System.Drawing.Point(349, 150)
        Me.cmdEnde.Name = "cmdEnde"
        Me.cmdEnde.Size = New System.Drawing.Size(80, 24)
        Me.cmdEnde.TabIndex = 3
        Me.cmdEnde.Text = "S&chließen"
        '
        'cmdStart
        '
        Me.cmdStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdStart.Location = New System.Drawing.Point(49, 150)
        Me.cmdStart.Name = "cmdStart"
        Me.cmdStart.Size = New System.Drawing.Size(80, 24)
        Me.cmdStart.TabIndex = 2
        Me.cmdStart.Text = "&Start"
        '
        'lblPrbMain1
        '
        Me.lblPrbMain1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblPrbMain1.AutoSize = True
        Me.lblPrbMain1.Location = New System.Drawing.Point(16, 88)
        Me.lblPrbMain1.Name = "lblPrbMain1"
        Me.lblPrbMain1.Size = New System.Drawing.Size(73, 13)
        Me.lblPrbMain1.TabIndex = 61
        Me.lblPrbMain1.Text = "Kopieren von:"
        Me.lblPrbMain1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPrbMain
        '
        Me.lblPrbMain.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblPrbMain.AutoSize = True
        Me.lblPrbMain.Location = New System.Drawing.Point(16, 104)
        Me.lblPrbMain.Name = "lblPrbMain"
        Me.lblPrbMain.Size = New System.Drawing.Size(61, 13)
        Me.lblPrbMain.TabIndex = 62
        Me.lblPrbMain.Text = "Verzeichnis"
        Me.lblPrbMain.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLicDat
        '
        Me.lblLicDat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblLicDat.AutoSize = True
        Me.lblLicDat.Location = New System.Drawing.Point(179, 63)
        Me.lblLicDat.Name = "lblLicDat"
        Me.lblLicDat.Size = New System.Drawing.Size(206, 26)
        Me.lblLicDat.TabIndex = 63
        Me.lblLicDat.Text = "Beachte: Eine Weitergabe der Lizenzdatei" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "an andere Personen ist nicht gestattet !"
        Me.lblLicDat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkLicDat
        '
        Me.chkLicDat.AutoSize = True
        Me.chkLicDat.Location = New System.Drawing.Point(19, 62)
        Me.chkLicDat.Name = "chkLicDat"
        Me.chkLicDat.Size = New System.Drawing.Size(118, 17)
        Me.chkLicDat.TabIndex = 1
        Me.chkLicDat.Text = "einschl. Lizenzdatei"
        Me.chkLicDat.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 400
        Me.ToolTip1.AutoPopDelay = 6000
        Me.ToolTip1.InitialDelay = 100
        Me.ToolTip1.ReshowDelay = 80
        '
        'frmUsbTrans
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(478, 206)
        Me.Controls.Add(Me.chkLicDat)
        Me.Controls.Add(Me.lblLicDat)
        Me.Controls.Add(Me.lblPrbMain)
        Me.Controls.Add(Me.lblPrbMain1)
        Me.Controls.Add(Me.cmdStart)
        Me.Controls.Add(Me.cmdEnde)
        Me.Controls.Add(Me.prbMain)
        Me.Controls.Add(Me.stsPanel)
        Me.Controls.Add(Me.lblUsbFold)
        Me.Controls.Add(Me.txtUsbFold)
        Me.Controls.Add(Me.cmdUsbFold)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(486, 215)
        Me.Name = "frmUsbTrans"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "USB Transfer"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents fbdUsb As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents lblUsbFold As System.Windows.Forms.Label
    Friend WithEvents txtUsbFold As System.Windows.Forms.TextBox
    Friend WithEvents cmdUsbFold As System.Windows.Forms.Button
    Friend WithEvents stsPanel As System.Windows.Forms.StatusStrip
    Friend WithEvents tssLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents prbMain As System.Windows.Forms.ProgressBar
    Friend WithEvents cmdEnde As System.Windows.Forms.Button
    Friend WithEvents cmdStart As System.Windows.Forms.Button
    Friend WithEvents lblPrbMain1 As System.Windows.Forms.Label
    Friend WithEvents lblPrbMain As System.Windows.Forms.Label
    Friend WithEvents lblLicDat As System.Windows.Forms.Label
    Friend WithEvents chkLicDat As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
