<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GspStart
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GspStart))
        Me.lblDe = New System.Windows.Forms.Label()
        Me.lblEn = New System.Windows.Forms.Label()
        Me.cmdEnde = New System.Windows.Forms.Button()
        Me.cmdLizenz = New System.Windows.Forms.Button()
        Me.lblCopyR = New System.Windows.Forms.Label()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.fileLade = New System.Windows.Forms.OpenFileDialog()
        Me.lblLng = New System.Windows.Forms.Label()
        Me.cmdUsb = New System.Windows.Forms.Button()
        Me.fbdUsb = New System.Windows.Forms.FolderBrowserDialog()
        Me.cmdInfo = New System.Windows.Forms.Button()
        Me.cmdGedAna = New System.Windows.Forms.Button()
        Me.cmdLang = New System.Windows.Forms.Button()
        Me.cmdGedCon = New System.Windows.Forms.Button()
        Me.cmdGedSrt = New System.Windows.Forms.Button()
        Me.cmdGedVal = New System.Windows.Forms.Button()
        Me.cmdNewVers = New System.Windows.Forms.Button()
        Me.cmdSetting = New System.Windows.Forms.Button()
        Me.cmdGedRed = New System.Windows.Forms.Button()
        Me.cmdHilfe = New System.Windows.Forms.Button()
        Me.cmdHome = New System.Windows.Forms.Button()
        Me.cmdGedRen = New System.Windows.Forms.Button()
        Me.cmdSpec2 = New System.Windows.Forms.Button()
        Me.cmdSpec1 = New System.Windows.Forms.Button()
        Me.cmdGedList = New System.Windows.Forms.Button()
        Me.cmdGedDup = New System.Windows.Forms.Button()
        Me.cmdDe = New System.Windows.Forms.Button()
        Me.cmdEn = New System.Windows.Forms.Button()
        Me.cmdSpec6 = New System.Windows.Forms.Button()
        Me.cmdSpec5 = New System.Windows.Forms.Button()
        Me.cmdSpec4 = New System.Windows.Forms.Button()
        Me.cmdSpec3 = New System.Windows.Forms.Button()
        Me.cmdSpec7 = New System.Windows.Forms.Button()
        Me.cmdSpec10 = New System.Windows.Forms.Button()
        Me.cmdSpec8 = New System.Windows.Forms.Button()
        Me.cmdSpec9 = New System.Windows.Forms.Button()
        Me.cmdSpec11 = New System.Windows.Forms.Button()
        Me.cmdSpec12 = New System.Windows.Forms.Button()
        Me.cmdGedDef = New System.Windows.Forms.Button()
        Me.cmdSpec17 = New System.Windows.Forms.Button()
        Me.cmdSpec18 = New System.Windows.Forms.Button()
        Me.cmdSpec16 = New System.Windows.Forms.Button()
        Me.cmdSpec15 = New System.Windows.Forms.Button()
        Me.cmdSpec14 = New System.Windows.Forms.Button()
        Me.cmdSpec13 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblDe
        '
        Me.lblDe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDe.Font = New System.Drawing.Font("Georgia", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDe.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblDe.Location = New System.Drawing.Point(8, 9)
        Me.lblDe.Name = "lblDe"
        Me.lblDe.Size = New System.Drawing.Size(488, 58)
        Me.lblDe.TabIndex = 6
        Me.lblDe.Text = "Gedcom Service Programme"
        Me.lblDe.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEn
        '
        Me.lblEn.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblEn.Font = New System.Drawing.Font("Georgia", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEn.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblEn.Location = New System.Drawing.Point(8, 250)
        Me.lblEn.Name = "lblEn"
        Me.lblEn.Size = New System.Drawing.Size(488, 58)
        Me.lblEn.TabIndex = 7
        Me.lblEn.Text = "Gedcom Service Programs"
        Me.lblEn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdEnde
        '
        Me.cmdEnde.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEnde.BackColor = System.Drawing.Color.Lavender
        Me.cmdEnde.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdEnde.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdEnde.Location = New System.Drawing.Point(406, 335)
        Me.cmdEnde.Name = "cmdEnde"
        Me.cmdEnde.Size = New System.Drawing.Size(70, 26)
        Me.cmdEnde.TabIndex = 8
        Me.cmdEnde.Text = "S&chließen"
        Me.cmdEnde.UseVisualStyleBackColor = True
        '
        'cmdLizenz
        '
        Me.cmdLizenz.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdLizenz.BackColor = System.Drawing.SystemColors.Control
        Me.cmdLizenz.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdLizenz.Location = New System.Drawing.Point(258, 302)
        Me.cmdLizenz.Name = "cmdLizenz"
        Me.cmdLizenz.Size = New System.Drawing.Size(84, 26)
        Me.cmdLizenz.TabIndex = 17
        Me.cmdLizenz.Text = "&Lizenz"
        Me.cmdLizenz.UseVisualStyleBackColor = False
        '
        'lblCopyR
        '
        Me.lblCopyR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCopyR.AutoSize = True
        Me.lblCopyR.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCopyR.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblCopyR.Location = New System.Drawing.Point(1, 366)
        Me.lblCopyR.Name = "lblCopyR"
        Me.lblCopyR.Size = New System.Drawing.Size(135, 12)
        Me.lblCopyR.TabIndex = 69
        Me.lblCopyR.Text = "©  Mitavik Obderia,  2008-2024"
        Me.lblCopyR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblVersion
        '
        Me.lblVersion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblVersion.Location = New System.Drawing.Point(393, 366)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(112, 16)
        Me.lblVersion.TabIndex = 70
        Me.lblVersion.Text = "Version:"
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 400
        Me.ToolTip1.AutoPopDelay = 15000
        Me.ToolTip1.InitialDelay = 100
        Me.ToolTip1.ReshowDelay = 80
        '
        'lblLng
        '
        Me.lblLng.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.lblLng.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLng.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblLng.Location = New System.Drawing.Point(196, 364)
        Me.lblLng.Name = "lblLng"
        Me.lblLng.Size = New System.Drawing.Size(112, 16)
        Me.lblLng.TabIndex = 71
        Me.lblLng.Text = "ged-xx.lng"
        Me.lblLng.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmdUsb
        '
        Me.cmdUsb.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdUsb.BackColor = System.Drawing.Color.Lavender
        Me.cmdUsb.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdUsb.Location = New System.Drawing.Point(308, 334)
        Me.cmdUsb.Name = "cmdUsb"
        Me.cmdUsb.Size = New System.Drawing.Size(84, 26)
        Me.cmdUsb.TabIndex = 15
        Me.cmdUsb.Text = "&USB erstellen"
        Me.cmdUsb.UseVisualStyleBackColor = True
        '
        'cmdInfo
        '
        Me.cmdInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdInfo.BackColor = System.Drawing.Color.LightSteelBlue
        Me.cmdInfo.FlatAppearance.BorderSize = 0
        Me.cmdInfo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdInfo.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdInfo.Location = New System.Drawing.Point(467, 0)
        Me.cmdInfo.Name = "cmdInfo"
        Me.cmdInfo.Size = New System.Drawing.Size(39, 26)
        Me.cmdInfo.TabIndex = 18
        Me.cmdInfo.Text = "Info"
        Me.cmdInfo.UseVisualStyleBackColor = False
        '
        'cmdGedAna
        '
        Me.cmdGedAna.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cmdGedAna.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdGedAna.Font = New System.Drawing.Font("Georgia", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGedAna.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdGedAna.Image = CType(resources.GetObject("cmdGedAna.Image"), System.Drawing.Image)
        Me.cmdGedAna.Location = New System.Drawing.Point(342, 134)
        Me.cmdGedAna.Name = "cmdGedAna"
        Me.cmdGedAna.Size = New System.Drawing.Size(140, 52)
        Me.cmdGedAna.TabIndex = 5
        Me.cmdGedAna.Text = "Gedcom Analyse"
        Me.cmdGedAna.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdGedAna.UseVisualStyleBackColor = True
        '
        'cmdLang
        '
        Me.cmdLang.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdLang.BackColor = System.Drawing.Color.Lavender
        Me.cmdLang.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdLang.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdLang.Location = New System.Drawing.Point(210, 335)
        Me.cmdLang.Name = "cmdLang"
        Me.cmdLang.Size = New System.Drawing.Size(84, 26)
        Me.cmdLang.TabIndex = 14
        Me.cmdLang.Text = "&Sprache"
        Me.cmdLang.UseVisualStyleBackColor = True
        Me.cmdLang.Visible = False
        '
        'cmdGedCon
        '
        Me.cmdGedCon.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cmdGedCon.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdGedCon.Font = New System.Drawing.Font("Georgia", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGedCon.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdGedCon.Image = CType(resources.GetObject("cmdGedCon.Image"), System.Drawing.Image)
        Me.cmdGedCon.Location = New System.Drawing.Point(22, 70)
        Me.cmdGedCon.Name = "cmdGedCon"
        Me.cmdGedCon.Size = New System.Drawing.Size(140, 52)
        Me.cmdGedCon.TabIndex = 0
        Me.cmdGedCon.Text = "Gedcom Konvert"
        Me.cmdGedCon.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdGedCon.UseVisualStyleBackColor = True
        '
        'cmdGedSrt
        '
        Me.cmdGedSrt.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cmdGedSrt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdGedSrt.Font = New System.Drawing.Font("Georgia", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGedSrt.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdGedSrt.Image = CType(resources.GetObject("cmdGedSrt.Image"), System.Drawing.Image)
        Me.cmdGedSrt.Location = New System.Drawing.Point(22, 134)
        Me.cmdGedSrt.Name = "cmdGedSrt"
        Me.cmdGedSrt.Size = New System.Drawing.Size(140, 52)
        Me.cmdGedSrt.TabIndex = 3
        Me.cmdGedSrt.Text = "Gedcom Sortier"
        Me.cmdGedSrt.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdGedSrt.UseVisualStyleBackColor = True
        '
        'cmdGedVal
        '
        Me.cmdGedVal.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cmdGedVal.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdGedVal.Font = New System.Drawing.Font("Georgia", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGedVal.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdGedVal.Image = CType(resources.GetObject("cmdGedVal.Image"), System.Drawing.Image)
        Me.cmdGedVal.Location = New System.Drawing.Point(342, 70)
        Me.cmdGedVal.Name = "cmdGedVal"
        Me.cmdGedVal.Size = New System.Drawing.Size(140, 52)
        Me.cmdGedVal.TabIndex = 7
        Me.cmdGedVal.Text = "Gedcom Validier"
        Me.cmdGedVal.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdGedVal.UseVisualStyleBackColor = True
        '
        'cmdNewVers
        '
        Me.cmdNewVers.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdNewVers.BackColor = System.Drawing.Color.Lavender
        Me.cmdNewVers.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdNewVers.Location = New System.Drawing.Point(112, 334)
        Me.cmdNewVers.Name = "cmdNewVers"
        Me.cmdNewVers.Size = New System.Drawing.Size(84, 26)
        Me.cmdNewVers.TabIndex = 13
        Me.cmdNewVers.Text = "Up&date"
        Me.cmdNewVers.UseVisualStyleBackColor = True
        '
        'cmdSetting
        '
        Me.cmdSetting.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSetting.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSetting.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSetting.Location = New System.Drawing.Point(163, 302)
        Me.cmdSetting.Name = "cmdSetting"
        Me.cmdSetting.Size = New System.Drawing.Size(84, 26)
        Me.cmdSetting.TabIndex = 16
        Me.cmdSetting.Text = "&Einstellungen"
        Me.cmdSetting.UseVisualStyleBackColor = False
        '
        'cmdGedRed
        '
        Me.cmdGedRed.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cmdGedRed.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdGedRed.Font = New System.Drawing.Font("Georgia", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGedRed.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdGedRed.Image = CType(resources.GetObject("cmdGedRed.Image"), System.Drawing.Image)
        Me.cmdGedRed.Location = New System.Drawing.Point(22, 200)
        Me.cmdGedRed.Name = "cmdGedRed"
        Me.cmdGedRed.Size = New System.Drawing.Size(140, 52)
        Me.cmdGedRed.TabIndex = 2
        Me.cmdGedRed.Text = "Gedcom Reduzier"
        Me.cmdGedRed.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdGedRed.UseVisualStyleBackColor = True
        '
        'cmdHilfe
        '
        Me.cmdHilfe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdHilfe.BackColor = System.Drawing.Color.Lavender
        Me.cmdHilfe.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdHilfe.Image = CType(resources.GetObject("cmdHilfe.Image"), System.Drawing.Image)
        Me.cmdHilfe.Location = New System.Drawing.Point(28, 334)
        Me.cmdHilfe.Name = "cmdHilfe"
        Me.cmdHilfe.Size = New System.Drawing.Size(28, 26)
        Me.cmdHilfe.TabIndex = 11
        Me.cmdHilfe.UseVisualStyleBackColor = True
        '
        'cmdHome
        '
        Me.cmdHome.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdHome.BackColor = System.Drawing.Color.Lavender
        Me.cmdHome.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdHome.Image = CType(resources.GetObject("cmdHome.Image"), System.Drawing.Image)
        Me.cmdHome.Location = New System.Drawing.Point(68, 334)
        Me.cmdHome.Name = "cmdHome"
        Me.cmdHome.Size = New System.Drawing.Size(28, 26)
        Me.cmdHome.TabIndex = 12
        Me.cmdHome.UseVisualStyleBackColor = True
        '
        'cmdGedRen
        '
        Me.cmdGedRen.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cmdGedRen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdGedRen.Font = New System.Drawing.Font("Georgia", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGedRen.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdGedRen.Image = CType(resources.GetObject("cmdGedRen.Image"), System.Drawing.Image)
        Me.cmdGedRen.Location = New System.Drawing.Point(182, 134)
        Me.cmdGedRen.Name = "cmdGedRen"
        Me.cmdGedRen.Size = New System.Drawing.Size(140, 52)
        Me.cmdGedRen.TabIndex = 4
        Me.cmdGedRen.Text = "Ged Umnummer"
        Me.cmdGedRen.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdGedRen.UseVisualStyleBackColor = True
        '
        'cmdSpec2
        '
        Me.cmdSpec2.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec2.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec2.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec2.Location = New System.Drawing.Point(426, 302)
        Me.cmdSpec2.Name = "cmdSpec2"
        Me.cmdSpec2.Size = New System.Drawing.Size(70, 20)
        Me.cmdSpec2.TabIndex = 10
        Me.cmdSpec2.Text = "Note2Ged"
        Me.cmdSpec2.UseVisualStyleBackColor = False
        Me.cmdSpec2.Visible = False
        '
        'cmdSpec1
        '
        Me.cmdSpec1.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec1.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec1.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec1.Location = New System.Drawing.Point(9, 302)
        Me.cmdSpec1.Name = "cmdSpec1"
        Me.cmdSpec1.Size = New System.Drawing.Size(70, 20)
        Me.cmdSpec1.TabIndex = 9
        Me.cmdSpec1.Text = "JoinFam"
        Me.cmdSpec1.UseVisualStyleBackColor = False
        Me.cmdSpec1.Visible = False
        '
        'cmdGedList
        '
        Me.cmdGedList.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cmdGedList.BackColor = System.Drawing.Color.LightSteelBlue
        Me.cmdGedList.Font = New System.Drawing.Font("Georgia", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGedList.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdGedList.Image = CType(resources.GetObject("cmdGedList.Image"), System.Drawing.Image)
        Me.cmdGedList.Location = New System.Drawing.Point(342, 200)
        Me.cmdGedList.Name = "cmdGedList"
        Me.cmdGedList.Size = New System.Drawing.Size(140, 52)
        Me.cmdGedList.TabIndex = 6
        Me.cmdGedList.Text = "Gedcom List"
        Me.cmdGedList.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdGedList.UseVisualStyleBackColor = True
        '
        'cmdGedDup
        '
        Me.cmdGedDup.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cmdGedDup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdGedDup.Font = New System.Drawing.Font("Georgia", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGedDup.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdGedDup.Image = CType(resources.GetObject("cmdGedDup.Image"), System.Drawing.Image)
        Me.cmdGedDup.Location = New System.Drawing.Point(182, 70)
        Me.cmdGedDup.Name = "cmdGedDup"
        Me.cmdGedDup.Size = New System.Drawing.Size(140, 52)
        Me.cmdGedDup.TabIndex = 1
        Me.cmdGedDup.Text = "Dupli/Merge/Sync"
        Me.cmdGedDup.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdGedDup.UseVisualStyleBackColor = True
        '
        'cmdDe
        '
        Me.cmdDe.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdDe.BackColor = System.Drawing.Color.Lavender
        Me.cmdDe.BackgroundImage = CType(resources.GetObject("cmdDe.BackgroundImage"), System.Drawing.Image)
        Me.cmdDe.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdDe.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdDe.Location = New System.Drawing.Point(210, 335)
        Me.cmdDe.Name = "cmdDe"
        Me.cmdDe.Size = New System.Drawing.Size(40, 26)
        Me.cmdDe.TabIndex = 72
        Me.cmdDe.Text = "de"
        Me.cmdDe.UseVisualStyleBackColor = True
        '
        'cmdEn
        '
        Me.cmdEn.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdEn.BackColor = System.Drawing.Color.Lavender
        Me.cmdEn.BackgroundImage = CType(resources.GetObject("cmdEn.BackgroundImage"), System.Drawing.Image)
        Me.cmdEn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdEn.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdEn.Location = New System.Drawing.Point(254, 335)
        Me.cmdEn.Name = "cmdEn"
        Me.cmdEn.Size = New System.Drawing.Size(40, 26)
        Me.cmdEn.TabIndex = 73
        Me.cmdEn.Text = "en"
        Me.cmdEn.UseVisualStyleBackColor = True
        '
        'cmdSpec6
        '
        Me.cmdSpec6.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec6.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec6.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec6.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec6.Location = New System.Drawing.Point(426, 279)
        Me.cmdSpec6.Name = "cmdSpec6"
        Me.cmdSpec6.Size = New System.Drawing.Size(70, 20)
        Me.cmdSpec6.TabIndex = 78
        Me.cmdSpec6.Text = "Pgm_6"
        Me.cmdSpec6.UseVisualStyleBackColor = False
        Me.cmdSpec6.Visible = False
        '
        'cmdSpec5
        '
        Me.cmdSpec5.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec5.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec5.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec5.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec5.Location = New System.Drawing.Point(9, 279)
        Me.cmdSpec5.Name = "cmdSpec5"
        Me.cmdSpec5.Size = New System.Drawing.Size(70, 20)
        Me.cmdSpec5.TabIndex = 77
        Me.cmdSpec5.Text = "Pgm_5"
        Me.cmdSpec5.UseVisualStyleBackColor = False
        Me.cmdSpec5.Visible = False
        '
        'cmdSpec4
        '
        Me.cmdSpec4.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec4.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec4.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec4.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec4.Location = New System.Drawing.Point(353, 302)
        Me.cmdSpec4.Name = "cmdSpec4"
        Me.cmdSpec4.Size = New System.Drawing.Size(70, 20)
        Me.cmdSpec4.TabIndex = 76
        Me.cmdSpec4.Text = "Note2PatZeu"
        Me.cmdSpec4.UseVisualStyleBackColor = False
        Me.cmdSpec4.Visible = False
        '
        'cmdSpec3
        '
        Me.cmdSpec3.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec3.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec3.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec3.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec3.Location = New System.Drawing.Point(82, 302)
        Me.cmdSpec3.Name = "cmdSpec3"
        Me.cmdSpec3.Size = New System.Drawing.Size(70, 20)
        Me.cmdSpec3.TabIndex = 75
        Me.cmdSpec3.Text = "Note2Pate"
        Me.cmdSpec3.UseVisualStyleBackColor = False
        Me.cmdSpec3.Visible = False
        '
        'cmdSpec7
        '
        Me.cmdSpec7.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec7.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec7.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec7.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec7.Location = New System.Drawing.Point(82, 279)
        Me.cmdSpec7.Name = "cmdSpec7"
        Me.cmdSpec7.Size = New System.Drawing.Size(70, 20)
        Me.cmdSpec7.TabIndex = 79
        Me.cmdSpec7.Text = "Pgm_7"
        Me.cmdSpec7.UseVisualStyleBackColor = False
        Me.cmdSpec7.Visible = False
        '
        'cmdSpec10
        '
        Me.cmdSpec10.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec10.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec10.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec10.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec10.Location = New System.Drawing.Point(280, 279)
        Me.cmdSpec10.Name = "cmdSpec10"
        Me.cmdSpec10.Size = New System.Drawing.Size(70, 20)
        Me.cmdSpec10.TabIndex = 80
        Me.cmdSpec10.Text = "Pgm_10"
        Me.cmdSpec10.UseVisualStyleBackColor = False
        Me.cmdSpec10.Visible = False
        '
        'cmdSpec8
        '
        Me.cmdSpec8.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec8.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec8.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec8.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec8.Location = New System.Drawing.Point(353, 279)
        Me.cmdSpec8.Name = "cmdSpec8"
        Me.cmdSpec8.Size = New System.Drawing.Size(70, 20)
        Me.cmdSpec8.TabIndex = 81
        Me.cmdSpec8.Text = "Pgm_8"
        Me.cmdSpec8.UseVisualStyleBackColor = False
        Me.cmdSpec8.Visible = False
        '
        'cmdSpec9
        '
        Me.cmdSpec9.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec9.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec9.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec9.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec9.Location = New System.Drawing.Point(155, 279)
        Me.cmdSpec9.Name = "cmdSpec9"
        Me.cmdSpec9.Size = New System.Drawing.Size(70, 20)
        Me.cmdSpec9.TabIndex = 82
        Me.cmdSpec9.Text = "Pgm_9"
        Me.cmdSpec9.UseVisualStyleBackColor = False
        Me.cmdSpec9.Visible = False
        '
        'cmdSpec11
        '
        Me.cmdSpec11.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec11.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec11.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec11.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec11.Location = New System.Drawing.Point(9, 256)
        Me.cmdSpec11.Name = "cmdSpec11"
        Me.cmdSpec11.Size = New System.Drawing.Size(70, 20)
        Me.cmdSpec11.TabIndex = 84
        Me.cmdSpec11.Text = "Pgm_11"
        Me.cmdSpec11.UseVisualStyleBackColor = False
        Me.cmdSpec11.Visible = False
        '
        'cmdSpec12
        '
        Me.cmdSpec12.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec12.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec12.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec12.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec12.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec12.Location = New System.Drawing.Point(426, 256)
        Me.cmdSpec12.Name = "cmdSpec12"
        Me.cmdSpec12.Size = New System.Drawing.Size(70, 20)
        Me.cmdSpec12.TabIndex = 83
        Me.cmdSpec12.Text = "Pgm_12"
        Me.cmdSpec12.UseVisualStyleBackColor = False
        Me.cmdSpec12.Visible = False
        '
        'cmdGedDef
        '
        Me.cmdGedDef.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cmdGedDef.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdGedDef.Font = New System.Drawing.Font("Georgia", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGedDef.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdGedDef.Image = CType(resources.GetObject("cmdGedDef.Image"), System.Drawing.Image)
        Me.cmdGedDef.Location = New System.Drawing.Point(189, 206)
        Me.cmdGedDef.Name = "cmdGedDef"
        Me.cmdGedDef.Size = New System.Drawing.Size(126, 46)
        Me.cmdGedDef.TabIndex = 5
        Me.cmdGedDef.Text = "GSP Profile"
        Me.cmdGedDef.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdGedDef.UseVisualStyleBackColor = True
        '
        'cmdSpec17
        '
        Me.cmdSpec17.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec17.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec17.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec17.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec17.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec17.Location = New System.Drawing.Point(9, 233)
        Me.cmdSpec17.Name = "cmdSpec17"
        Me.cmdSpec17.Size = New System.Drawing.Size(70, 20)
        Me.cmdSpec17.TabIndex = 90
        Me.cmdSpec17.Text = "Pgm_17"
        Me.cmdSpec17.UseVisualStyleBackColor = False
        Me.cmdSpec17.Visible = False
        '
        'cmdSpec18
        '
        Me.cmdSpec18.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec18.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec18.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec18.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec18.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec18.Location = New System.Drawing.Point(426, 233)
        Me.cmdSpec18.Name = "cmdSpec18"
        Me.cmdSpec18.Size = New System.Drawing.Size(70, 20)
        Me.cmdSpec18.TabIndex = 89
        Me.cmdSpec18.Text = "Pgm_18"
        Me.cmdSpec18.UseVisualStyleBackColor = False
        Me.cmdSpec18.Visible = False
        '
        'cmdSpec16
        '
        Me.cmdSpec16.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec16.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec16.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec16.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec16.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec16.Location = New System.Drawing.Point(280, 256)
        Me.cmdSpec16.Name = "cmdSpec16"
        Me.cmdSpec16.Size = New System.Drawing.Size(70, 20)
        Me.cmdSpec16.TabIndex = 88
        Me.cmdSpec16.Text = "Pgm_16"
        Me.cmdSpec16.UseVisualStyleBackColor = False
        Me.cmdSpec16.Visible = False
        '
        'cmdSpec15
        '
        Me.cmdSpec15.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec15.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec15.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec15.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec15.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec15.Location = New System.Drawing.Point(155, 256)
        Me.cmdSpec15.Name = "cmdSpec15"
        Me.cmdSpec15.Size = New System.Drawing.Size(70, 20)
        Me.cmdSpec15.TabIndex = 87
        Me.cmdSpec15.Text = "Pgm_15"
        Me.cmdSpec15.UseVisualStyleBackColor = False
        Me.cmdSpec15.Visible = False
        '
        'cmdSpec14
        '
        Me.cmdSpec14.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec14.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec14.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec14.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec14.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec14.Location = New System.Drawing.Point(353, 256)
        Me.cmdSpec14.Name = "cmdSpec14"
        Me.cmdSpec14.Size = New System.Drawing.Size(70, 20)
        Me.cmdSpec14.TabIndex = 86
        Me.cmdSpec14.Text = "Pgm_14"
        Me.cmdSpec14.UseVisualStyleBackColor = False
        Me.cmdSpec14.Visible = False
        '
        'cmdSpec13
        '
        Me.cmdSpec13.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdSpec13.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpec13.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSpec13.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpec13.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdSpec13.Location = New System.Drawing.Point(82, 256)
        Me.cmdSpec13.Name = "cmdSpec13"
        Me.cmdSpec13.Size = New System.Drawing.Size(70, 20)
        Me.cmdSpec13.TabIndex = 85
        Me.cmdSpec13.Text = "Pgm_13"
        Me.cmdSpec13.UseVisualStyleBackColor = False
        Me.cmdSpec13.Visible = False
        '
        'GspStart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CancelButton = Me.cmdEnde
        Me.ClientSize = New System.Drawing.Size(504, 381)
        Me.Controls.Add(Me.cmdSpec17)
        Me.Controls.Add(Me.cmdSpec18)
        Me.Controls.Add(Me.cmdSpec16)
        Me.Controls.Add(Me.cmdSpec15)
        Me.Controls.Add(Me.cmdSpec14)
        Me.Controls.Add(Me.cmdSpec13)
        Me.Controls.Add(Me.cmdSpec11)
        Me.Controls.Add(Me.cmdSpec12)
        Me.Controls.Add(Me.cmdSpec9)
        Me.Controls.Add(Me.cmdSpec8)
        Me.Controls.Add(Me.cmdSpec10)
        Me.Controls.Add(Me.cmdSpec7)
        Me.Controls.Add(Me.cmdSpec6)
        Me.Controls.Add(Me.cmdSpec5)
        Me.Controls.Add(Me.cmdSpec4)
        Me.Controls.Add(Me.cmdSpec3)
        Me.Controls.Add(Me.cmdEn)
        Me.Controls.Add(Me.cmdDe)
        Me.Controls.Add(Me.cmdGedDup)
        Me.Controls.Add(Me.cmdGedList)
        Me.Controls.Add(Me.cmdSpec2)
        Me.Controls.Add(Me.cmdSpec1)
        Me.Controls.Add(Me.cmdGedRen)
        Me.Controls.Add(Me.cmdHome)
        Me.Controls.Add(Me.cmdHilfe)
        Me.Controls.Add(Me.cmdGedRed)
        Me.Controls.Add(Me.cmdSetting)
        Me.Controls.Add(Me.cmdNewVers)
        Me.Controls.Add(Me.cmdGedVal)
        Me.Controls.Add(Me.cmdGedDef)
        Me.Controls.Add(Me.cmdGedAna)
        Me.Controls.Add(Me.cmdInfo)
        Me.Controls.Add(Me.cmdUsb)
        Me.Controls.Add(Me.lblLng)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.lblCopyR)
        Me.Controls.Add(Me.cmdLang)
        Me.Controls.Add(Me.cmdLizenz)
        Me.Controls.Add(Me.cmdEnde)
        Me.Controls.Add(Me.cmdGedCon)
        Me.Controls.Add(Me.cmdGedSrt)
        Me.Controls.Add(Me.lblEn)
        Me.Controls.Add(Me.lblDe)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(520, 420)
        Me.Name = "GspStart"
        Me.Text = "Gedcom"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblDe As Label
    Friend WithEvents lblEn As Label
    Friend WithEvents cmdGedSrt As Button
    Friend WithEvents cmdGedCon As Button
    Friend WithEvents cmdEnde As Button
    Friend WithEvents cmdLang As Button
    Friend WithEvents cmdLizenz As Button
    Friend WithEvents lblCopyR As Label
    Friend WithEvents lblVersion As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents fileLade As OpenFileDialog
    Friend WithEvents lblLng As Label
    Friend WithEvents cmdUsb As Button
    Friend WithEvents fbdUsb As FolderBrowserDialog
    Friend WithEvents cmdInfo As Button
    Friend WithEvents cmdGedAna As Button
    Friend WithEvents cmdGedVal As Button
    Friend WithEvents cmdNewVers As Button
    Friend WithEvents cmdSetting As Button
    Friend WithEvents cmdGedRed As Button
    Friend WithEvents cmdHilfe As Button
    Friend WithEvents cmdHome As Button
    Friend WithEvents cmdGedRen As Button
    Friend WithEvents cmdSpec2 As Button
    Friend WithEvents cmdSpec1 As Button
    Friend WithEvents cmdGedList As Button
    Friend WithEvents cmdGedDup As Button
    Friend WithEvents cmdDe As Button
    Friend WithEvents cmdEn As Button
    Friend WithEvents cmdSpec6 As Button
    Friend WithEvents cmdSpec5 As Button
    Friend WithEvents cmdSpec4 As Button
    Friend WithEvents cmdSpec3 As Button
    Friend WithEvents cmdSpec7 As Button
    Friend WithEvents cmdSpec10 As Button
    Friend WithEvents cmdSpec8 As Button
    Friend WithEvents cmdSpec9 As Button
    Friend WithEvents cmdSpec11 As Button
    Friend WithEvents cmdSpec12 As Button
    Friend WithEvents cmdGedDef As Button
    Friend WithEvents cmdSpec17 As Button
    Friend WithEvents cmdSpec18 As Button
    Friend WithEvents cmdSpec16 As Button
    Friend WithEvents cmdSpec15 As Button
    Friend WithEvents cmdSpec14 As Button
    Friend WithEvents cmdSpec13 As Button
End Class
