' This form is the launcher window of a suite of GEDCOM tools. On load it resolves the program,
' user and language folders through OFB_Base and reads the language file into the shared text
' arrays. It then applies those texts to this form and to its child dialogs, shows only the
' buttons whose executable or configured target exists, converts and checks the license, reads the
' base settings and the update-check ini, and may show the update-check dialog. Clicks start the
' stored executable through Process, or open a document or URL through OpenDoc. MessageTexts,
' FormDataTexts and BaseMessageTexts are filled by GetLngData, so GetLngData must run before any
' code that indexes them; GspStart_Load keeps that order.
Imports System.ComponentModel
Imports System.IO
Imports System.Diagnostics
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Text
Imports System.Math
Imports OFB_Base

Public Class GspStart

    ''' <summary>
    ''' Shown in lblVersion as "Version: " followed by this value.
    ''' </summary>
    Const PgmVers As String = "4.2.1"

#Region " Member Data "

    ''' <summary>
    ''' ProjectLngDir and ProjectAppDir are filled by Base.GetProjectDirs. When sAppDir starts with
    ''' ProjectAppDir, the form runs in development mode: cmdDe and cmdEn replace cmdLang, and
    ''' unknown language keys are reported.
    ''' </summary>
    Private ProjectLngDir As String = ""
    Public Shared ProjectAppDir As String = ""

    ''' <summary>
    ''' Holds the full executable path until GspStart_Load cuts it down to the folder, so code that
    ''' reads it before the load event sees a file path.
    ''' </summary>
    Public Shared sAppDir As String = Application.ExecutablePath
    ''' <summary>
    ''' GspStart_Load appends "\OFB" or "\GedcomSerPro", depending on whether OFB.exe lies beside
    ''' the program.
    ''' </summary>
    Public Shared sUsrDir As String = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
    ''' <summary>
    ''' Filled by Base.DefineDirs_Lng. The ini, license, help and _start-prog.txt files are looked
    ''' up here first, and the program folder is the fallback.
    ''' </summary>
    Public Shared sGedIniDir As String = ""

    ''' <summary>
    ''' Full paths of the fixed tools. SetButton sets each one only when the executable exists in
    ''' sAppDir. While a path stays empty its button stays hidden, so a click handler never receives
    ''' an empty file name.
    ''' </summary>
    Private sConPgmDir As String = ""
    Private sSrtPgmDir As String = ""
    Private sRedPgmDir As String = ""
    Private sValPgmDir As String = ""
    Private sAnaPgmDir As String = ""
    Private sRenPgmDir As String = ""
    Private sLstPgmDir As String = ""
    Private sDupPgmDir As String = ""
    Private sDefPgmDir As String = ""
    ''' <summary>
    ''' Program paths taken from _start-prog.txt, so that the built-in list in SetSpecButton does
    ''' not add the same executable a second time.
    ''' </summary>
    Private aSpecPgmDir As New ArrayList
    Private aSpecButName As New ArrayList
    Private aSpecButCol As New ArrayList
    ''' <summary>
    ''' Built-in special programs. Column 0 is the caption, 1 the executable relative to sAppDir, 2
    ''' the fore-colour code, 3 the font code and 4 the back-colour code (see SetButton). The empty
    ''' rows bring the table to 18 rows, one for each cmdSpec button; an empty row resolves to
    ''' sAppDir itself, which is a folder, so File.Exists rejects it and it never adds a button.
    ''' </summary>
    Private sSpecButton(,) As String = {{"JoinFam", "\JoinFam.exe", "", "", ""},
                              {"Chars2Utf8", "\Chars2Utf8.exe", "", "", ""},
                              {"SexHusbWife", "\CorSexHusbWife.exe", "", "", ""},
                              {"Add2AllIndi", "\Add2AllIndi.exe", "", "", ""},
                              {"ConvLvl2To1", "\ConvLvl2To1.exe", "", "", ""},
                              {"DelIndiFam", "\DelIndiFam.exe", "", "", ""},
                              {"DelLvl2Tags", "\DelLvl2Tags.exe", "", "", ""},
                              {"BatchRun", "\BatchRun.exe", "g", "", ""},
                              {"PersonSrch", "\PersonSearch.exe", "g", "", ""},
                              {"SourPers", "\SourPerson.exe", "g", "", ""},
                              {"TagSrch", "\GedTagSearch.exe", "g", "", ""},
                              {"MissTagSrch", "\MissTagSearch.exe", "g", "", ""},
                              {"GedShow", "\GedShow.exe", "g", "", ""},
                              {"SplitList", "\OFB-SplitList.exe", "g", "", ""},
                              {"", "", "", "", ""},
                              {"", "", "", "", ""},
                              {"", "", "", "", ""},
                              {"", "", "", "", ""}}
    ''' <summary>
    ''' GetUpperBound(0) of the 18-row table gives 17. Button numbers 1..18 map to rows 0..17 of
    ''' sSpecBut and iSpecBut, so adding rows also needs matching cmdSpec buttons and Case branches.
    ''' </summary>
    Private ReadOnly iMaxSpecPgm As Integer = sSpecButton.GetUpperBound(0)
    ''' <summary>
    ''' Columns 0-4 mirror sSpecButton; column 5 holds optional command-line arguments.
    ''' </summary>
    Private ReadOnly iSpecButCol As Byte = 5
    Private sSpecBut(iMaxSpecPgm, iSpecButCol) As String
    ''' <summary>
    ''' iSpecBut(j) is the 1-based button number placed in row j, or 0 while the row is free.
    ''' </summary>
    Private iSpecBut(iMaxSpecPgm) As Integer
    ''' <summary>
    ''' Highest button number in use. It bounds the loop that shows the special buttons and chooses
    ''' the window's minimum height.
    ''' </summary>
    Private iButMax As Integer

    Private sIniFile As String
    Private sStartProgFile As String
    ''' <summary>
    ''' If TEMP is not set, this is Nothing; Directory.Exists then returns False, and the download
    ''' folder falls back to "C:\".
    ''' </summary>
    Private ReadOnly sTempFolderPath = Environment.GetEnvironmentVariable("TEMP")
    Public Shared sDownFolder As String

    ''' <summary>
    ''' Begins with "/" because it is appended directly to sDownFolder to form sSetUpStart.
    ''' </summary>
    Public Shared sDownExe As String = "/gsp-setup.exe"
    Public Shared sSetUpStart As String = ""

    Private boIniUsrDir As Boolean
    Private boDevEnv As Boolean
    Private sLngDir As String
    ''' <summary>
    ''' Element 0 is the language file name. Base.DefineDirs_Lng receives the array, and LoadLngFile
    ''' replaces the element and stores it in gedlng.ini.
    ''' </summary>
    Private sGedLng() As String = {"ged-de.lng"}
    Private sLngFile As String = ""
    Private sLicInfo As String = ""
    ''' <summary>
    ''' Sized by GetLngData from each section header and filled line by line. Declared Shared so
    ''' that other forms can read the same texts.
    ''' </summary>
    Public Shared MessageTexts As String()
    Public Shared FormDataTexts As String()
    Public Shared BaseMessageTexts As String()
    ''' <summary>
    ''' Reset to False before the update dialog opens and read after it closes; only a True value
    ''' leads to starting the setup file.
    ''' </summary>
    Public Shared boInstallOk As Boolean

    ''' <summary>
    ''' Filled from the language keys arrGspGuide and arrOthGuide through Base.String2Arr.
    ''' </summary>
    Public Shared arrGsp As String() = {"", "", "", "", "", "", ""}
    Public Shared arrOth As String() = {""}

    Public Shared Base As New OFB_Base.OFB_Base

    ''' <summary>
    ''' These reader and writer fields are reused by several methods; each method opens its own file
    ''' and closes it again.
    ''' </summary>
    Private oFiR As StreamReader
    Private oFiWLic As StreamWriter
    Private oFiWLng As StreamWriter

    ''' <summary>
    ''' The child dialogs are created together with this form, so they already exist when GetLngData
    ''' writes their captions and tooltips.
    ''' </summary>
    Dim UtFrm As New frmUsbTrans
    Dim SetFrm As New FrmSetting
    Dim UpdFrm As New frmUpdate

    ''' <summary>
    ''' CheckUpdate clears this flag before it shows frmChkUpd and reads it afterwards; only True
    ''' schedules the next check.
    ''' </summary>
    Public Shared boCheckUpdate As Boolean
    Public Shared sBaseSetOld As String
    ''' <summary>
    ''' Dates are yyyyMMdd strings and are compared as strings, which matches date order because the
    ''' width is fixed. The old defaults make the first check due at once. iAddUpdate is the number
    ''' of weeks between checks.
    ''' </summary>
    Public Shared sLastUpdate As String = "20000101"
    Public Shared sCheckUpdate As String = "20000101"
    Public Shared iAddUpdate As Integer = 2

    Public Shared sHomeP As String = ""
    Public Shared sDownP As String = ""

#End Region

#Region " Main Window Events "

    Private Sub GspStart_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Order matters: folders first, then the language texts (every later step indexes them),
        ' then the buttons, the license conversion before the license check, and the ini path
        ' before CheckUpdate, which may write to it.
        Base.GetProjectDirs(ProjectAppDir, ProjectLngDir)
        ' ExecutablePath is a full file path, so cutting at the last separator ("\" on Windows,
        ' "/" under Mono) leaves the program folder.
        sAppDir = sAppDir.Substring(0, sAppDir.LastIndexOfAny({"\"c, "/"c}))
        ' Example: with OFB.exe in the program folder, the user folder becomes the ApplicationData
        ' folder plus "\OFB"; otherwise it gets "\GedcomSerPro".
        sUsrDir &= IIf(File.Exists(sAppDir & "\OFB.exe"), "\OFB", "\GedcomSerPro")
        Base.DefineDirs_Lng(sAppDir, sUsrDir, ProjectAppDir, ProjectLngDir, sGedIniDir, sLngDir, boIniUsrDir, sGedLng, "g"c)
        sLngFile = sLngDir & sGedLng(0)
        ' Development mode is detected when the program runs inside the project folder that
        ' Base.GetProjectDirs reported.
        cmdDe.Visible = sAppDir.StartsWith(ProjectAppDir)
        cmdEn.Visible = cmdDe.Visible
        cmdLang.Visible = Not cmdDe.Visible
        boDevEnv = sAppDir.StartsWith(ProjectAppDir)

        ' Ends the program when the language file is missing, so nothing after this point runs
        ' without texts.
        GetLngData()

        CheckButtons()

        ' Runs before GetLizenz, so that a ged.lic converted to gsp.lic here is already in place
        ' when the license is checked.
        AnpasseGspLizenz()

        sHomeP = Base.Get1LineFile(sLngDir & "Homepage.txt")
        sDownP = Base.Get1LineFile(sLngDir & "Downloadpage.txt")
        GetLizenz()

        GetBaseSetting()
        sIniFile = sGedIniDir & "\GspStart.ini"
        ' Both the ini-folder path and the program-folder path are handed to Base; the returned
        ' line is parsed by TransIniData.
        Dim sTxt As String = Base.Get1LineIniFile(sIniFile, sAppDir & "\GspStart.ini", False)
        TransIniData(sTxt)
        sLicInfo = Base.GetLicInfoN(sGedIniDir, "\gsp.lic", {MessageTexts(42), MessageTexts(43)})
        ' Needs sIniFile from two lines above, because a confirmed check is written back through
        ' PutIniFile.
        CheckUpdate()

        lblVersion.Text = "Version: " & PgmVers
        ToolTip1.SetToolTip(cmdInfo, Base.InsDat(MessageTexts(21), sAppDir, sGedIniDir, "", "") & sLicInfo)
        ' The setup download goes to the TEMP folder when it exists; the resulting path is used by
        ' the update dialog and by CmdNewVers_Click.
        If Directory.Exists(sTempFolderPath) Then
            sDownFolder = sTempFolderPath
        Else
            sDownFolder = "C:\"
        End If
        sSetUpStart = sDownFolder & sDownExe
        ' Errors are swallowed, so a leftover setup file that is still locked does not stop the
        ' start-up.
        Try ' Alte Setup-Datei löschen
            If File.Exists(sSetUpStart) Then File.Delete(sSetUpStart)
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Appends either the licensee name returned by Base.ChkLizenzDataN or BaseMessageTexts(100) to
    ''' the title. GetLngData has already set the title from "frmName", so this has to run after it.
    ''' </summary>
    Private Sub GetLizenz()
        Dim lLinesL() As String = {""}
        Base.GetLizenzGruppe("g"c, lLinesL)
        Dim sLnam As String = Base.ChkLizenzDataN(sGedIniDir, sAppDir, "g"c, lLinesL)
        Text = Text & "  -  " & IIf(sLnam = "", BaseMessageTexts(100), sLnam)
    End Sub

    ''' <summary>
    ''' Converts a ged.lic file, looked for in the ini folder first and then in the program folder,
    ''' into gsp.lic in the same folder. Lines are read in the system default encoding and written
    ''' as UTF-8. Comment lines starting with "//" get " Ged" replaced by " GSP"; every other line
    ''' is copied unchanged.
    ''' </summary>
    Private Sub AnpasseGspLizenz()
        Dim sFile As String = "", sNewLic As String, sInput As String, boOK As Boolean = True
        If File.Exists(sGedIniDir & "\ged.lic") Then
            sFile = sGedIniDir & "\ged.lic"
        ElseIf File.Exists(sAppDir & "\ged.lic") Then
            sFile = sAppDir & "\ged.lic"
        End If
        If sFile.Length > 0 Then
            ' Example: "...\ged.lic" becomes "...\gsp.lic" in the same folder.
            sNewLic = sFile.Replace("ged.", "gsp.")
            Try
                oFiR = New StreamReader(sFile, Encoding.Default)
                oFiWLic = New StreamWriter(sNewLic, False, Encoding.UTF8)
                sInput = oFiR.ReadLine
                Do While Not sInput Is Nothing
                    If sInput.StartsWith("//") Then sInput = sInput.Replace(" Ged", " GSP")
                    oFiWLic.WriteLine(sInput)
                    sInput = oFiR.ReadLine
                Loop
            Catch ex As Exception
                boOK = False
            End Try
            oFiR.Close()
            oFiWLic.Close()
            ' The old file is deleted only after the whole copy succeeded, so a failed conversion
            ' leaves ged.lic in place.
            If boOK Then If File.Exists(sFile) Then File.Delete(sFile)
        End If
    End Sub

    ''' <summary>
    ''' Calls Base.RenameGedSetting first, then reads the first line of GspSetting.ini (ini folder
    ''' before program folder). The fields, split by ";", are: GEDCOM editor, base folder, log
    ''' editor, default file count, header-edit flag. They fill SetFrm's controls. The file is
    ''' rewritten when it differs from SetFrm's normalized line, and that line becomes the baseline
    ''' in sBaseSetOld.
    ''' </summary>
    Public Sub GetBaseSetting()
        ' With no file present, ";;;" is what gets compared with SetFrm.PrepSettings, so a missing
        ' file is written with the form's values.
        Dim sFile As String = "", sInput As String = ";;;"
        Base.RenameGedSetting(sGedIniDir, sAppDir)
        If File.Exists(sGedIniDir & "\GspSetting.ini") Then
            sFile = sGedIniDir & "\GspSetting.ini"
        ElseIf File.Exists(sAppDir & "\GspSetting.ini") Then
            sFile = sAppDir & "\GspSetting.ini"
        End If
        If sFile.Length > 0 Then
            Dim oFiR As New StreamReader(sFile, Encoding.Default)
            sInput = oFiR.ReadLine
            oFiR.Close()
            ' Appending ";;;;" guarantees at least five fields; for example, "edit.exe" splits
            ' into "edit.exe" followed by four empty fields.
            Dim lPara As String() = (sInput & ";;;;").Split(";"c)
            SetFrm.txtGedTextEdit.Text = lPara(0)
            ' A base folder shorter than two characters falls back to "C:\".
            If lPara(1).Length > 1 Then
                SetFrm.txtBaseFolder.Text = lPara(1)
            Else
                SetFrm.txtBaseFolder.Text = "C:\"
            End If
            If lPara(2).Length > 1 Then
                SetFrm.txtLogTextEdit.Text = lPara(2)
            Else
                ' When no log editor is stored, the GEDCOM editor is used for logs as well.
                SetFrm.txtLogTextEdit.Text = SetFrm.txtGedTextEdit.Text
            End If
            ' An empty count becomes "10". Base.ChkRange receives nudDefFiles' Minimum and Maximum
            ' together with the range messages.
            Dim sNum As String = IIf(lPara(3).Length > 0, lPara(3), "10")
            SetFrm.nudDefFiles.Value = Base.ChkRange(SetFrm.nudDefFiles.Minimum, SetFrm.nudDefFiles.Maximum, sNum, BaseMessageTexts(71), BaseMessageTexts(73), BaseMessageTexts(72))
            ' PadRight turns an empty field into "0", so sNum(0) always exists; only a leading "1"
            ' checks the box.
            sNum = lPara(4).PadRight(1, "0"c)
            SetFrm.chkHeadEdit.Checked = "1" = sNum(0)
        End If
        ' Rewrites the file whenever defaults were filled in or no file existed, so the stored
        ' line always matches the dialog.
        If sInput <> SetFrm.PrepSettings() Then
            SetFrm.WriteSettings()
        End If
        sBaseSetOld = SetFrm.PrepSettings
    End Sub

    ''' <summary>
    ''' The line holds lastUpdate;nextCheck;weeks. Appending ";;" guarantees three fields. An empty
    ''' first field keeps all defaults, and an empty third field sets the interval to 4 weeks
    ''' instead of the field default of 2.
    ''' </summary>
    Public Sub TransIniData(ByVal sTxt As String)
        Dim lPara As String() = (sTxt & ";;").Split(";"c)
        If lPara(0) <> "" Then
            sLastUpdate = lPara(0)
            sCheckUpdate = lPara(1)
            iAddUpdate = IIf(lPara(2) = "", 4, lPara(2))
        End If
    End Sub

    ''' <summary>
    ''' Shows frmChkUpd once today's yyyyMMdd string is greater than the stored next-check date.
    ''' Only if the dialog sets boCheckUpdate is the next date moved forward and saved; for example,
    ''' iAddUpdate = 2 moves it 14 days past today. Otherwise nothing is saved, and the dialog
    ''' appears again at the next start.
    ''' </summary>
    Private Sub CheckUpdate()
        If Base.Date2YYYYMMDD(Today) > sCheckUpdate Then
            boCheckUpdate = False
            frmChkUpd.ShowDialog()
            If boCheckUpdate Then
                sCheckUpdate = Base.Date2YYYYMMDD(DateAdd(DateInterval.Day, 7 * iAddUpdate, Today))
                PutIniFile()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Overwrites the file with the three values, in the order TransIniData reads them back.
    ''' </summary>
    Public Sub PutIniFile()
        Try
            Dim oFiW As New StreamWriter(sIniFile, False, Encoding.Default)
            oFiW.WriteLine(sLastUpdate & ";" & sCheckUpdate & ";" & iAddUpdate)
            oFiW.Close()
        Catch ex As Exception
            MessageBox.Show(Base.InsDat(BaseMessageTexts(6), "PutIniFile", "New Streamwriter", "", "") & ex.Message & BaseMessageTexts(7),
                            BaseMessageTexts(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the fixed tool buttons whose executable lies in sAppDir, then the special buttons. The
    ''' minimum height grows with the highest special button number: above 12 it is 466, above 6 it
    ''' is 443, otherwise 420. For example, iButMax = 8 gives 443.
    ''' </summary>
    Private Sub CheckButtons()

        SetButton(cmdGedCon, sConPgmDir, "\GedcomConv.exe")
        SetButton(cmdGedRed, sRedPgmDir, "\GedcomRedu.exe")
        SetButton(cmdGedSrt, sSrtPgmDir, "\GedcomSort.exe")
        SetButton(cmdGedAna, sAnaPgmDir, "\GedcomAnaly.exe")
        SetButton(cmdGedVal, sValPgmDir, "\GedcomValid.exe")
        SetButton(cmdGedRen, sRenPgmDir, "\GedcomRenum.exe")
        SetButton(cmdGedList, sLstPgmDir, "\GedcomList.exe")
        SetButton(cmdGedDup, sDupPgmDir, "\GedcomDupli.exe")
        SetButton(cmdGedDef, sDefPgmDir, "\GSP-GedcomProfil.exe")

        aSpecPgmDir.Clear()
        aSpecButName.Clear()
        aSpecButCol.Clear()
        ' Must be set before SetSpecButton, which reads this file.
        sStartProgFile = sGedIniDir & "\_start-prog.txt"
        SetSpecButton()
        If iButMax > 12 Then
            MinimumSize = New Size(520, 466)
        ElseIf iButMax > 6 Then
            MinimumSize = New Size(520, 443)
        Else
            MinimumSize = New Size(520, 420)
        End If

    End Sub

    ''' <summary>
    ''' Fills the 18 special button slots, first from _start-prog.txt and then from the built-in
    ''' table, and shows the buttons that are used. Each slot number is tied to its own cmdSpec
    ''' button, so a button's place comes from its number and not from the order of lines in the
    ''' file.
    ''' </summary>
    Private Sub SetSpecButton()
        Dim lPara() As String, lParaS() As String, sZeile As String
        Dim iLevel As Integer = 0, iPosLast As Integer = 0
        Dim boLines As Boolean = True
        ' Sets every cell to "" rather than leaving Nothing, because StartProc reads column 5's
        ' Length even when no arguments were given.
        ReDim sSpecBut(iMaxSpecPgm, iSpecButCol), iSpecBut(iMaxSpecPgm)
        iButMax = 0
        For j As Integer = 0 To iMaxSpecPgm
            For k As Integer = 0 To iSpecButCol
                sSpecBut(j, k) = ""
            Next
            iSpecBut(j) = 0
        Next

        If File.Exists(sStartProgFile) Then
            ' Only a result with more than one element is processed.
            lParaS = Base.GetMultiLineIniFile(sStartProgFile, "")
            If lParaS.Length > 1 Then
                ' At this point iLevel serves as the largest field count over the non-comment
                ' lines.
                For i As Integer = 0 To lParaS.Length - 1
                    If Not lParaS(i).StartsWith("//") Then
                        lPara = lParaS(i).Split(";"c)
                        iLevel = Max(iLevel, lPara.Length)
                    End If
                Next
                ' Three fields means lines without a leading button number. Each non-comment line
                ' is numbered 1, 2, ... in memory and the user is informed; for example,
                ' "Name;prog.exe;g" becomes "1;Name;prog.exe;g". The file itself is not rewritten
                ' here.
                If iLevel = 3 Then
                    iLevel = 1
                    For i As Integer = 0 To lParaS.Length - 1
                        If Not lParaS(i).StartsWith("//") Then
                            lParaS(i) = iLevel.ToString & ";" & lParaS(i)
                            iLevel += 1
                        End If
                    Next
                    MessageBox.Show(Base.InsDat(MessageTexts(38), sStartProgFile, "", "", ""), MessageTexts(37), MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                For i As Integer = 0 To lParaS.Length - 1
                    If Not lParaS(i).StartsWith("//") Then
                        ' A line starting with "X" stops the built-in programs from being added to
                        ' free slots further down.
                        If lParaS(i).StartsWith("X") Then
                            boLines = False
                        Else
                            ' After ";;" is appended, more than five fields are required, so a
                            ' line needs at least four raw fields:
                            ' number;caption;path[,args];forecolour;font;backcolour. For example,
                            ' "1;Name;prog.exe;g" yields six fields.
                            lPara = (lParaS(i) & ";;").Split(";"c)
                            If lPara.Length > iSpecButCol Then
                                Try
                                    ' A non-numeric number throws, is caught and becomes 0, and
                                    ' the range check below then skips the line.
                                    iLevel = lPara(0)
                                Catch ex As Exception
                                    iLevel = 0
                                End Try
                                If iLevel > 0 AndAlso iLevel <= iMaxSpecPgm + 1 Then
                                    ' The path field may carry arguments after a comma.
                                    ' Surrounding quotes are stripped from the program part.
                                    Dim lParaT As String() = lPara(2).Split(","c)
                                    lParaT(0) = lParaT(0).Trim(""""c)
                                    ' A bare file name has no directory part, so it is taken as
                                    ' relative to the program folder; for example, "tool.exe"
                                    ' becomes sAppDir\tool.exe.
                                    If Path.GetDirectoryName(lParaT(0)).Length = 0 Then
                                        lParaT(0) = sAppDir & "\" & lParaT(0)
                                    End If
                                    ' The entry is accepted only when the file exists or the
                                    ' target is a web address. A later line with the same number
                                    ' overwrites the earlier slot.
                                    If File.Exists(lParaT(0)) OrElse lParaT(0).StartsWith("http") Then
                                        iButMax = Max(iButMax, iLevel)
                                        iPosLast = iLevel - 1
                                        iSpecBut(iPosLast) = iLevel
                                        sSpecBut(iPosLast, 0) = lPara(1)
                                        sSpecBut(iPosLast, 1) = lParaT(0)
                                        sSpecBut(iPosLast, 2) = lPara(3)
                                        sSpecBut(iPosLast, 3) = lPara(4)
                                        sSpecBut(iPosLast, 4) = lPara(5)
                                        If lParaT.Length > 1 Then
                                            ' The arguments are stripped of their own quotes and
                                            ' wrapped in one pair, so they reach the program as a
                                            ' single argument.
                                            sSpecBut(iPosLast, 5) = """" & lParaT(1).Trim(""""c) & """"
                                        End If
                                        ' Remembered so that the built-in loop below skips this
                                        ' exact path string.
                                        aSpecPgmDir.Add(lParaT(0))
                                    End If
                                End If
                            End If
                        End If
                    End If
                Next
            End If
        End If
        ' Built-in programs found in sAppDir fill the lowest free slots, in table order. For
        ' example, if the file used numbers 1 and 3, the first one found gets number 2 and the
        ' next one gets number 4.
        For i As Integer = 0 To iMaxSpecPgm
            sZeile = sAppDir & sSpecButton(i, 1)
            If File.Exists(sZeile) AndAlso aSpecPgmDir.IndexOf(sZeile) < 0 Then
                If boLines Then
                    For j As Integer = 0 To iMaxSpecPgm
                        If iSpecBut(j) = 0 Then
                            iSpecBut(j) = j + 1
                            sSpecBut(j, 0) = sSpecButton(i, 0)
                            sSpecBut(j, 1) = sZeile
                            sSpecBut(j, 2) = sSpecButton(i, 2)
                            sSpecBut(j, 3) = sSpecButton(i, 3)
                            sSpecBut(j, 4) = sSpecButton(i, 4)
                            iButMax = Max(iButMax, j + 1)
                            Exit For
                        End If
                    Next
                End If
            End If
        Next
        ' Only rows up to iButMax-1 are visited. A free row has iSpecBut 0, which matches no Case,
        ' so its button is left untouched.
        For j As Integer = 0 To Min(iMaxSpecPgm, iButMax - 1)
            Select Case iSpecBut(j)
                Case 1
                    SetButton(cmdSpec1, 1)
                Case 2
                    SetButton(cmdSpec2, 2)
                Case 3
                    SetButton(cmdSpec3, 3)
                Case 4
                    SetButton(cmdSpec4, 4)
                Case 5
                    SetButton(cmdSpec5, 5)
                Case 6
                    SetButton(cmdSpec6, 6)
                Case 7
                    SetButton(cmdSpec7, 7)
                Case 8
                    SetButton(cmdSpec8, 8)
                Case 9
                    SetButton(cmdSpec9, 9)
                Case 10
                    SetButton(cmdSpec10, 10)
                Case 11
                    SetButton(cmdSpec11, 11)
                Case 12
                    SetButton(cmdSpec12, 12)
                Case 13
                    SetButton(cmdSpec13, 13)
                Case 14
                    SetButton(cmdSpec14, 14)
                Case 15
                    SetButton(cmdSpec15, 15)
                Case 16
                    SetButton(cmdSpec16, 16)
                Case 17
                    SetButton(cmdSpec17, 17)
                Case 18
                    SetButton(cmdSpec18, 18)
            End Select
        Next
    End Sub

    ''' <summary>
    ''' sDir is replaced only when the executable exists; otherwise it keeps its earlier value. The
    ''' button is shown exactly when sDir is non-empty.
    ''' </summary>
    Private Sub SetButton(ByRef cmdBut As Button, ByRef sDir As String, ByVal sExe As String)
        Dim sFile As String = sAppDir & sExe
        If File.Exists(sFile) Then sDir = sFile
        cmdBut.Visible = sDir.Length > 0
    End Sub

    Private Sub SetButton(ByRef cmdBut As Button, ByVal idx As Integer)
        idx -= 1
        cmdBut.Visible = True
        cmdBut.Text = sSpecBut(idx, 0)
        Select Case sSpecBut(idx, 2)
            Case "b" : cmdBut.ForeColor = Color.Brown
            Case "g" : cmdBut.ForeColor = Color.Green
            Case "r" : cmdBut.ForeColor = Color.Red
            Case "o" : cmdBut.ForeColor = Color.Olive
            Case "m" : cmdBut.ForeColor = Color.Magenta
            Case "k" : cmdBut.ForeColor = Color.Black
            Case Else : cmdBut.ForeColor = Color.MediumBlue
        End Select
        Select Case sSpecBut(idx, 3)
            Case "B" : cmdBut.Font = New Font(cmdBut.Font, FontStyle.Bold)
            Case "I" : cmdBut.Font = New Font(cmdBut.Font, FontStyle.Italic)
            Case "X" : cmdBut.Font = New Font(cmdBut.Font, FontStyle.Bold Or FontStyle.Italic)
        End Select
        Select Case sSpecBut(idx, 4)
            Case "b" : cmdBut.BackColor = Color.SkyBlue
            Case "c" : cmdBut.BackColor = Color.Cyan
            Case "g" : cmdBut.BackColor = Color.Gold
            Case "l" : cmdBut.BackColor = Color.Lime
            Case "o" : cmdBut.BackColor = Color.Orange
            Case "p" : cmdBut.BackColor = Color.Pink
            Case "s" : cmdBut.BackColor = Color.Silver
            Case "y" : cmdBut.BackColor = Color.Yellow
            Case Else : cmdBut.BackColor = SystemColors.Control
        End Select
    End Sub

#End Region

#Region " Button-Events "

    ''' <summary>
    ''' Starts the path that CheckButtons stored. The button is hidden while the path is empty, so a
    ''' click always has a file name.
    ''' </summary>
    Private Sub CmdGedCon_Click(sender As Object, e As EventArgs) Handles cmdGedCon.Click
        Dim pShellTask As New Process
        pShellTask.StartInfo.FileName = sConPgmDir
        pShellTask.Start()
    End Sub

    Private Sub CmdGedRed_Click(sender As Object, e As EventArgs) Handles cmdGedRed.Click
        Dim pShellTask As New Process
        pShellTask.StartInfo.FileName = sRedPgmDir
        pShellTask.Start()
    End Sub

    Private Sub CmdGedSrt_Click(sender As Object, e As EventArgs) Handles cmdGedSrt.Click
        Dim pShellTask As New Process
        pShellTask.StartInfo.FileName = sSrtPgmDir
        pShellTask.Start()
    End Sub

    Private Sub CmdGedAna_Click(sender As Object, e As EventArgs) Handles cmdGedAna.Click
        Dim pShellTask As New Process
        pShellTask.StartInfo.FileName = sAnaPgmDir
        pShellTask.Start()
    End Sub

    Private Sub CmdValid_Click(sender As Object, e As EventArgs) Handles cmdGedVal.Click
        Dim pShellTask As New Process
        pShellTask.StartInfo.FileName = sValPgmDir
        pShellTask.Start()
    End Sub

    Private Sub CmdGedRen_Click(sender As Object, e As EventArgs) Handles cmdGedRen.Click
        Dim pShellTask As New Process
        pShellTask.StartInfo.FileName = sRenPgmDir
        pShellTask.Start()
    End Sub

    Private Sub CmdGedList_Click(sender As Object, e As EventArgs) Handles cmdGedList.Click
        Dim pShellTask As New Process
        pShellTask.StartInfo.FileName = sLstPgmDir
        pShellTask.Start()
    End Sub

    Private Sub CmdGedDup_Click(sender As Object, e As EventArgs) Handles cmdGedDup.Click
        Dim pShellTask As New Process
        pShellTask.StartInfo.FileName = sDupPgmDir
        pShellTask.Start()
    End Sub

    Private Sub CmdGedDef_Click(sender As Object, e As EventArgs) Handles cmdGedDef.Click
        Dim pShellTask As New Process
        pShellTask.StartInfo.FileName = sDefPgmDir
        pShellTask.Start()
    End Sub

    ''' <summary>
    ''' Each cmdSpecN button passes row N-1 of sSpecBut.
    ''' </summary>
    Private Sub CmdSpec1_Click(sender As Object, e As EventArgs) Handles cmdSpec1.Click
        StartProc(0)
    End Sub

    Private Sub CmdSpec2_Click(sender As Object, e As EventArgs) Handles cmdSpec2.Click
        StartProc(1)
    End Sub

    Private Sub CmdSpec3_Click(sender As Object, e As EventArgs) Handles cmdSpec3.Click
        StartProc(2)
    End Sub

    Private Sub CmdSpec4_Click(sender As Object, e As EventArgs) Handles cmdSpec4.Click
        StartProc(3)
    End Sub

    Private Sub CmdSpec5_Click(sender As Object, e As EventArgs) Handles cmdSpec5.Click
        StartProc(4)
    End Sub

    Private Sub CmdSpec6_Click(sender As Object, e As EventArgs) Handles cmdSpec6.Click
        StartProc(5)
    End Sub

    Private Sub CmdSpec7_Click(sender As Object, e As EventArgs) Handles cmdSpec7.Click
        StartProc(6)
    End Sub

    Private Sub CmdSpec8_Click(sender As Object, e As EventArgs) Handles cmdSpec8.Click
        StartProc(7)
    End Sub

    Private Sub CmdSpec9_Click(sender As Object, e As EventArgs) Handles cmdSpec9.Click
        StartProc(8)
    End Sub

    Private Sub CmdSpec10_Click(sender As Object, e As EventArgs) Handles cmdSpec10.Click
        StartProc(9)
    End Sub

    Private Sub CmdSpec11_Click(sender As Object, e As EventArgs) Handles cmdSpec11.Click
        StartProc(10)
    End Sub

    Private Sub CmdSpec12_Click(sender As Object, e As EventArgs) Handles cmdSpec12.Click
        StartProc(11)
    End Sub

    Private Sub CmdSpec13_Click(sender As Object, e As EventArgs) Handles cmdSpec13.Click
        StartProc(12)
    End Sub

    Private Sub CmdSpec14_Click(sender As Object, e As EventArgs) Handles cmdSpec14.Click
        StartProc(13)
    End Sub

    Private Sub CmdSpec15_Click(sender As Object, e As EventArgs) Handles cmdSpec15.Click
        StartProc(14)
    End Sub

    Private Sub CmdSpec16_Click(sender As Object, e As EventArgs) Handles cmdSpec16.Click
        StartProc(15)
    End Sub

    Private Sub CmdSpec17_Click(sender As Object, e As EventArgs) Handles cmdSpec17.Click
        StartProc(16)
    End Sub

    Private Sub CmdSpec18_Click(sender As Object, e As EventArgs) Handles cmdSpec18.Click
        StartProc(17)
    End Sub

    ''' <summary>
    ''' Web addresses and any target not ending in ".exe" (case-insensitive) are opened through
    ''' OpenDoc, without the arguments. Executables start with the column 5 arguments when present.
    ''' For example, "guide.pdf" is opened as a document, while "tool.EXE" is started as a program.
    ''' </summary>
    Private Sub StartProc(idx As Integer)
        If sSpecBut(idx, 1).StartsWith("http") OrElse Not sSpecBut(idx, 1).ToLower.EndsWith(".exe") Then
            OpenDoc(sSpecBut(idx, 1))
            Exit Sub
        End If
        Dim pShellTask As New Process
        pShellTask.StartInfo.FileName = sSpecBut(idx, 1)
        If sSpecBut(idx, 5).Length > 0 Then pShellTask.StartInfo.Arguments = sSpecBut(idx, 5)
        pShellTask.Start()
    End Sub

    ''' <summary>
    ''' Opens a document or web address. Mono finds xdg-open for the shell start of one but never
    ''' runs it, so on Unix xdg-open is started itself; another program, it needs "/" paths.
    ''' </summary>
    Private Sub OpenDoc(sDoc As String)
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            Process.Start("xdg-open", """" & sDoc.Replace("\", "/") & """")
        Else
            Process.Start(sDoc)
        End If
    End Sub

    Private Sub CmdHome_Click(sender As Object, e As EventArgs) Handles cmdHome.Click
        ' BaseMessageTexts(4) supplies the language-dependent part appended to the homepage base.
        ' A failure to open it is reported here; the other callers of OpenDoc have no such
        ' handler.
        Dim sHome As String = sHomeP & BaseMessageTexts(4)
        Try
            OpenDoc(sHome)
        Catch ex As Exception
            MessageBox.Show(Base.InsDat(BaseMessageTexts(6), "Browser", "Process.Start(" & sHome & ")", "", "") & ex.Message,
                            BaseMessageTexts(5), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub CmdHilfe_Click(sender As Object, e As EventArgs) Handles cmdHilfe.Click
        ' The help file name comes from BaseMessageTexts(2) with 1 inserted. The ini-folder copy
        ' is preferred over the one in the program folder; if neither exists, a warning names the
        ' file and the ini folder.
        Dim sName1 As String = Base.InsDat(BaseMessageTexts(2), 1, "", "", "")
        Dim sTestDir As String = sAppDir & "\" & sName1, sHelpFile As String = sGedIniDir & "\" & sName1
        If File.Exists(sHelpFile) Then
            OpenDoc(sHelpFile)
        ElseIf File.Exists(sTestDir) Then
            OpenDoc(sTestDir)
        Else
            MessageBox.Show(Base.InsDat(BaseMessageTexts(1), sName1, sGedIniDir, "", ""), BaseMessageTexts(0), MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Private Sub CmdSetting_Click(sender As Object, e As EventArgs) Handles cmdSetting.Click
        ' The same SetFrm instance is shown each time, so the values that GetBaseSetting loaded
        ' stay in it.
        SetFrm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Asks for a new license file, and cancelling only shows a warning. If a current gsp.lic
    ''' exists (ini folder first, then program folder), the new entries are merged into it by
    ''' TransLicData, and the result is always written to the ini folder. Otherwise the chosen file
    ''' is copied there. After a license that yields a licensee name, the stored application setting
    ''' section "Dhogup" is deleted, ignoring any error.
    ''' </summary>
    Private Sub CmdLizenz_Click(sender As Object, e As EventArgs) Handles cmdLizenz.Click
        Dim sFile As String = "", sNewLic As String = "", sOldLic As String
        Dim lLines() As String = {""}, lTemp() As String = {""}, lOutput() As String = {"o0"}
        fileLade.Multiselect = False
        fileLade.InitialDirectory = "C:\"
        fileLade.FileName = ""
        fileLade.Filter = FormDataTexts(1)
        If fileLade.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            sNewLic = fileLade.FileName
        Else
            MessageBox.Show(MessageTexts(1), MessageTexts(0), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        sOldLic = sGedIniDir & "\gsp.lic"
        sFile = sAppDir & "\gsp.lic"
        If File.Exists(sOldLic) Then
            sFile = sOldLic
        ElseIf File.Exists(sFile) Then
        Else
            sFile = ""
        End If
        If sFile.Length > 0 Then 'vorhandene Lizenzdaten
            GetLicData(sNewLic, lTemp) ' neue Daten 
            GetLicData(sFile, lLines)
            If TransLicData(sOldLic, lTemp, lLines) Then
                MessageBox.Show(Base.InsDat(MessageTexts(3), sNewLic, sFile, "", ""), MessageTexts(0), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show(Base.InsDat(MessageTexts(5), sNewLic, sFile, "", ""), MessageTexts(0), MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        ElseIf File.Exists(sNewLic) AndAlso sNewLic.LastIndexOfAny({"\"c, "/"c}) > -1 Then
            Try
                File.Copy(sNewLic, sOldLic, True)
                MessageBox.Show(Base.InsDat(MessageTexts(2), sNewLic, sOldLic, "", ""), MessageTexts(0), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                MessageBox.Show(Base.InsDat(MessageTexts(6), sOldLic, "", "", "") & ex.Message, MessageTexts(7), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        Base.GetLizenzGruppe("g"c, lOutput)
        If "" <> Base.ChkLizenzDataN(sGedIniDir, sAppDir, "g"c, lOutput) Then
            Try
                DeleteSetting("Dhogup")
            Catch ex As Exception
            End Try
        End If
        ' The tooltip is rebuilt so that cmdInfo shows the changed license data.
        sLicInfo = Base.GetLicInfoN(sGedIniDir, "\gsp.lic", {MessageTexts(42), MessageTexts(43)})
        ToolTip1.SetToolTip(cmdInfo, Base.InsDat(MessageTexts(21), sAppDir, sGedIniDir, "", "") & sLicInfo)
    End Sub

    ''' <summary>
    ''' Base.CheckAndConvert2Utf8N runs on the file first; then every line is read into arr. The
    ''' array starts with 12 slots and grows by 10 when full, and is finally trimmed to the line
    ''' count. For example, 15 lines grow it to 22 slots, which are then cut to 15; an empty file
    ''' leaves an empty array.
    ''' </summary>
    Private Sub GetLicData(ByVal sFile As String, ByRef arr() As String)
        Dim iAnz As Int16 = 0, iArrL As Byte = 11, sZeile As String
        Base.CheckAndConvert2Utf8N(sFile, True)
        ReDim arr(iArrL)
        oFiR = New StreamReader(sFile, Encoding.Default)
        sZeile = oFiR.ReadLine
        Do While Not sZeile Is Nothing
            If iAnz = iArrL Then
                iArrL += 10
                ReDim Preserve arr(iArrL)
            End If
            arr(iAnz) = sZeile
            iAnz += 1
            sZeile = oFiR.ReadLine
        Loop
        oFiR.Close()
        ReDim Preserve arr(iAnz - 1)
    End Sub

    ''' <summary>
    ''' Merges the new license lines arrP into the old ones arrO. Both hold "LicNam=" lines, each
    ''' followed by its "LicKey=" line. A name already present asks whether to replace its key. A
    ''' new name with a key line is appended as a pair. The file is written only when something
    ''' changed, and the result tells whether it was written.
    ''' </summary>
    Private Function TransLicData(ByVal sFile As String, ByVal arrP() As String, ByVal arrO() As String) As Boolean
        Dim iNuO As Int16 = arrO.Length, iNuP As Int16 = arrP.Length
        Dim i, j As Int16, boRead As Boolean
        Dim boOK As Boolean = False
        ' ReDim gives this function its own larger array, with room to append every new line.
        ReDim Preserve arrO(iNuO + iNuP)
        For i = 0 To iNuP - 1
            If arrP(i).StartsWith("LicNam=") Then
                boRead = True
                For j = 0 To iNuO - 1
                    If arrP(i) = arrO(j) Then
                        Dim mb As DialogResult = MessageBox.Show(Base.InsDat(MessageTexts(4), arrP(i), sFile, "", ""), MessageTexts(0), MessageBoxButtons.YesNo, MessageBoxIcon.Error)
                        If mb = System.Windows.Forms.DialogResult.Yes Then
                            ' Relies on the old key line coming directly after its name line.
                            arrO(j + 1) = arrP(i + 1)
                            boOK = True
                        End If
                        ' The matching new key line is skipped, whether or not the replacement was
                        ' accepted.
                        i += 1
                        boRead = False
                        Exit For
                    End If
                Next
                ' A new name is appended only when the line after it starts with "LicKey="; the
                ' pair is then added at the end of the used part.
                If boRead AndAlso i < iNuP AndAlso arrP(i + 1).StartsWith("LicKey=") Then
                    arrO(iNuO) = arrP(i)
                    arrO(iNuO + 1) = arrP(i + 1)
                    iNuO += 2
                    i += 1
                    boOK = True
                End If
            End If
        Next
        If boOK Then
            Try
                oFiWLic = New StreamWriter(sFile, False, Encoding.UTF8)
                ' Remove(10) keeps the first ten characters of the culture-formatted date and
                ' time, for example a dd.MM.yyyy date, and adds it to the first line.
                arrO(0) &= ", " & DateTime.Today.ToString.Remove(10)
                ' Writes only the used iNuO entries and drops the unused slots at the end.
                For i = 0 To iNuO - 1
                    oFiWLic.WriteLine(arrO(i))
                Next
                oFiWLic.Close()
            Catch ex As Exception
                MessageBox.Show(Base.InsDat(MessageTexts(6), sFile, "", "", "") & ex.Message, MessageTexts(7), MessageBoxButtons.OK, MessageBoxIcon.Error)
                boOK = False
            End Try
        End If
        Return boOK
    End Function


    ''' <summary>
    ''' Opens in the language folder with the current file preselected. The tooltip is rebuilt even
    ''' after Cancel, because a loaded file changes MessageTexts.
    ''' </summary>
    Private Sub CmdLang_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdLang.Click
        fileLade.Multiselect = False
        fileLade.InitialDirectory = sLngDir
        If sLngFile.Length > 0 Then
            fileLade.FileName = sLngFile
        Else
            fileLade.FileName = sLngDir & "ged-de.lng"
        End If
        fileLade.Filter = FormDataTexts(0)
        If fileLade.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            sLngFile = fileLade.FileName
            LoadLngFile(sLngFile)
        End If
        sLicInfo = Base.GetLicInfoN(sGedIniDir, "\gsp.lic", {MessageTexts(42), MessageTexts(43)})
        ToolTip1.SetToolTip(cmdInfo, Base.InsDat(MessageTexts(21), sAppDir, sGedIniDir, "", "") & sLicInfo)
    End Sub

    Private Sub CmdDe_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdDe.Click
        ' Visible only in development mode; it loads the German file directly.
        LoadLngFile(sLngDir & "ged-de.lng")
        sLicInfo = Base.GetLicInfoN(sGedIniDir, "\gsp.lic", {MessageTexts(42), MessageTexts(43)})
        ToolTip1.SetToolTip(cmdInfo, Base.InsDat(MessageTexts(21), sAppDir, sGedIniDir, "", "") & sLicInfo)
    End Sub

    Private Sub CmdEn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdEn.Click
        ' Visible only in development mode; it loads the English file directly.
        LoadLngFile(sLngDir & "ged-en.lng")
        sLicInfo = Base.GetLicInfoN(sGedIniDir, "\gsp.lic", {MessageTexts(42), MessageTexts(43)})
        ToolTip1.SetToolTip(cmdInfo, Base.InsDat(MessageTexts(21), sAppDir, sGedIniDir, "", "") & sLicInfo)
    End Sub

    ''' <summary>
    ''' Only the file name is kept. GetLngData always reads sLngDir plus that name, so the chosen
    ''' file must lie in sLngDir. gedlng.ini is rewritten only when the name changes.
    ''' </summary>
    Private Sub LoadLngFile(ByVal sLng As String)
        Dim sTemp As String = Path.GetFileName(sLng)
        If sGedLng(0) <> sTemp Then
            sGedLng(0) = sTemp
            Try
                oFiWLng = New StreamWriter(sGedIniDir & "\gedlng.ini", False, Encoding.Default)
                oFiWLng.WriteLine(sGedLng(0))
                oFiWLng.Close()
            Catch ex As Exception
                MessageBox.Show(Base.InsDat(MessageTexts(11), "GSP-Start-cmdLang_Click", "New Streamwriter", "", "") & ex.Message & MessageTexts(12),
                                MessageTexts(10), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        GetLngData()
    End Sub

    Private Sub CmdUsb_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdUsb.Click
        UtFrm.ShowDialog()
    End Sub

    Private Sub CmdEnde_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdEnde.Click
        End
    End Sub

    ''' <summary>
    ''' After a confirmed install in the update dialog, the downloaded setup is started and this
    ''' program ends. If the start fails, Retry tries again and Cancel gives up. Once boTryAgain is
    ''' True it stays True, so the loop ends only through success (End) or Cancel.
    ''' </summary>
    Private Sub CmdNewVers_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdNewVers.Click
        Dim boTryAgain As Boolean = False
        boInstallOk = False
        UpdFrm.ShowDialog()
        Refresh()
        If boInstallOk AndAlso File.Exists(sSetUpStart) Then
            Do
                Try
                    Process.Start(sSetUpStart)
                    End
                Catch ex As Exception
                    Dim mb As DialogResult
                    mb = MessageBox.Show(ex.Message & MessageTexts(48) & Base.InsDat(MessageTexts(49), sSetUpStart, "", "", ""),
                                     BaseMessageTexts(5), MessageBoxButtons.RetryCancel, MessageBoxIcon.Error)
                    If mb = System.Windows.Forms.DialogResult.Cancel Then Exit Do
                    boTryAgain = True
                End Try
            Loop Until Not boTryAgain
        End If
    End Sub

    Private Sub CmdInfo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdInfo.Click
        MessageBox.Show(Base.InsDat(MessageTexts(21), sAppDir, sGedIniDir, "", "") & sLicInfo, MessageTexts(20),
                        MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

#End Region

#Region " Change Language "

    ''' <summary>
    ''' Reads the language file named by sGedLng(0) from sLngDir. It sets the flag image (the US
    ''' flag for the English file, the German flag for any other), sizes the text arrays from the
    ''' section headers and routes each text line to its section's handler. A missing file ends the
    ''' program.
    ''' </summary>
    Private Sub GetLngData()
        Dim sFileL As String, sFileI As String
        Dim sTemp As String, sTempL As String, sLine As String
        Dim iLkl, iPos As Integer, sLngTemp As String
        Dim iCton As Short = 0

        sFileI = sLngDir & sGedLng(0)
        If File.Exists(sFileI) Then
            sFileL = sFileI
            ' The images folder is the language folder path with "lng" replaced by "img"; for
            ' example, ...\lng\ becomes ...\img\.
            Dim sPic As String = sLngDir.Replace("lng", "img")
            Select Case sGedLng(0)
                Case "ged-en.lng"
                    sFileI = sPic & "fl_usa_82_18.jpg"
                Case Else
                    sFileI = sPic & "fl_ger_82_18.jpg"
            End Select
            ' The previous image is disposed before the new one loads, because Image.FromFile
            ' keeps its file open until the image is disposed.
            If cmdLang.Image IsNot Nothing Then cmdLang.Image.Dispose()
            cmdLang.Image = Image.FromFile(sFileI)
        Else
            ' This message is hard-coded in two languages because no texts are loaded at this
            ' point.
            sTemp = "Keine Sprachdatei im Verzeichnis """ & sLngDir & """ gefunden !    " &
            vbCrLf & "Datei """ & sGedLng(0) & """ in das Verzeichnis kopieren, danach Programm neu starten.    "
            sTempL = vbCrLf & vbCrLf & "Language file not found in folder """ & sAppDir & "\lng"" !" &
            vbCrLf & "Copy file """ & sGedLng(0) & """ into folder and restart program."
            MessageBox.Show(sTemp & sTempL, "Sprachdatei Fehler / Language File Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End
        End If

        oFiR = New StreamReader(sFileL, Encoding.Default)
        sLine = oFiR.ReadLine()
        lblLng.Text = Path.GetFileName(sFileL)
        Do While Not sLine Is Nothing
            ' Lines starting with "//" or a space, and empty lines, are skipped.
            If Not sLine.StartsWith("//") AndAlso Not sLine.StartsWith(" ") AndAlso sLine.Length <> 0 Then
                If sLine.StartsWith("[") Then
                    ' The number in parentheses is the array's upper bound; for example,
                    ' "[MessagesGS](60)" gives 61 slots. A header without a valid pair of
                    ' parentheses gets 200.
                    iPos = sLine.IndexOf("(")
                    iLkl = sLine.IndexOf(")") - iPos - 1
                    If iPos > 0 AndAlso iLkl > 0 Then
                        sLngTemp = sLine.Substring(iPos + 1, iLkl)
                    Else
                        sLngTemp = "200"
                    End If
                    ' ReDim discards texts from a previously loaded file, so each section has to
                    ' be complete. The FormText and ToolTip sections fill no arrays. Any other
                    ' section sets iCton to 0, so its lines are ignored.
                    If sLine.StartsWith("[MessagesGS]") Then
                        iCton = 1
                        ReDim MessageTexts(sLngTemp)
                    ElseIf sLine.StartsWith("[FormDataGS]") Then
                        iCton = 2
                        ReDim FormDataTexts(sLngTemp)
                    ElseIf sLine.StartsWith("[FormTextGS]") Then
                        iCton = 3
                    ElseIf sLine.StartsWith("[FormToolTipGS]") Then
                        iCton = 4
                    ElseIf sLine.StartsWith("[BaseMessages]") Then
                        iCton = 5
                        ReDim BaseMessageTexts(sLngTemp)
                    Else
                        iCton = 0
                    End If
                ElseIf iCton > 0 Then
                    ' "%//" starts a trailing comment, which is cut off together with the spaces
                    ' before it.
                    iPos = sLine.IndexOf("%//")
                    If iPos > -1 Then sLine = sLine.Substring(0, iPos).TrimEnd
                    ' Escape codes: %b is a space, %s is &nbsp;, %n is a line break, and %r is
                    ' <br>.
                    sTemp = sLine.Replace("%b", " ")
                    sTemp = sTemp.Replace("%s", "&nbsp;")
                    sTemp = sTemp.Replace("%n", ControlChars.CrLf)
                    sTemp = sTemp.Replace("%r", "<br>")
                    ' Which handler or target array receives the text depends on the section
                    ' recorded in iCton.
                    Select Case iCton
                        Case 1 : Base.LngTxtBuild(sTemp, MessageTexts)
                        Case 2 : Base.LngTxtBuild(sTemp, FormDataTexts)
                        Case 3 : LngFrmTextBuild(sTemp)
                        Case 4 : LngToolTipBuild(sTemp)
                        Case 5 : Base.LngTxtBuild(sTemp, BaseMessageTexts)
                    End Select
                End If
            End If
            sLine = oFiR.ReadLine
        Loop
        oFiR.Close()
    End Sub

    ''' <summary>
    ''' Splits "id=text" through Base.SplitNameText and sets the caption for that id on this form or
    ''' on a child dialog. Unknown ids are reported only in development mode and are otherwise
    ''' ignored.
    ''' </summary>
    Private Sub LngFrmTextBuild(ByVal s As String)
        Dim sId As String = "", sText As String = ""
        If s.Length > 0 Then
            Base.SplitNameText(sId, sText, s, "="c)
            If sId <> "" Then
                Select Case sId
                    Case "frmName" : Me.Text = sText
                    ' One "butClose" text labels the close buttons of this form and of all four
                    ' dialogs.
                    Case "butClose" : cmdEnde.Text = sText : UtFrm.cmdEnde.Text = sText
                        UpdFrm.cmdEnde.Text = sText : SetFrm.cmdSchliessen.Text = sText : frmChkUpd.cmdClose.Text = sText
                    Case "butLicense" : cmdLizenz.Text = sText
                    Case "butLanguage" : cmdLang.Text = sText
                    Case "butRedu" : cmdGedRed.Text = sText
                    Case "butSort" : cmdGedSrt.Text = sText
                    Case "butAnal" : cmdGedAna.Text = sText
                    Case "butValid" : cmdGedVal.Text = sText
                    Case "butList" : cmdGedList.Text = sText
                    Case "butDupli" : cmdGedDup.Text = sText
                    Case "butRenum" : cmdGedRen.Text = sText
                    Case "butConvert" : cmdGedCon.Text = sText
                    Case "cmdGedDef" : cmdGedDef.Text = sText
                    Case "butUsb" : cmdUsb.Text = sText
                    Case "butSetting" : cmdSetting.Text = sText
                    Case "frmUsbName" : UtFrm.Text = sText
                    Case "butStart" : UtFrm.cmdStart.Text = sText
                    Case "lblUsbFold" : UtFrm.lblUsbFold.Text = sText
                    Case "lblPrbMain1" : UtFrm.lblPrbMain1.Text = sText
                    Case "chkLicDat" : UtFrm.chkLicDat.Text = sText
                    Case "lblLicDat" : UtFrm.lblLicDat.Text = sText
                    Case "frmSetting" : Me.SetFrm.Text = sText
                    Case "lblGedTextEdit" : SetFrm.lblGedTextEdit.Text = sText
                    Case "lblLogTextEdit" : SetFrm.lblLogTextEdit.Text = sText
                    Case "lblBaseFolder" : SetFrm.lblBaseFolder.Text = sText
                    Case "chkHeadEdit" : SetFrm.chkHeadEdit.Text = sText
                    Case "lblDefFiles" : SetFrm.lblDefFiles.Text = sText
                    Case "cmdSetSave" : SetFrm.cmdSaveSetting.Text = sText
                    Case "lblExpl1" : UpdFrm.lblExpl1.Text = sText
                    Case "lblNoNew" : UpdFrm.lblNoNew.Text = sText
                    Case "lblPgm" : UpdFrm.lblPgm.Text = sText
                    Case "lblInst" : UpdFrm.lblInst.Text = sText
                    Case "lblServer" : UpdFrm.lblServer.Text = sText
                    Case "lblUguide" : UpdFrm.lblUguide.Text = sText
                    ' These values are not captions; Base.String2Arr turns them into the shared
                    ' guide arrays.
                    Case "arrGspGuide" : Base.String2Arr(sText, arrGsp, True)
                    Case "arrOthGuide" : Base.String2Arr(sText, arrOth, True)
                    Case "frmChkUpd" : frmChkUpd.Text = sText
                    Case "chkNewUpd" : frmChkUpd.chkNewUpd.Text = sText
                    Case "lblNewUpd2" : frmChkUpd.lblNewUpd2.Text = sText
                    Case Else
                        If boDevEnv Then MessageBox.Show("Forms-Wert / Value """ & sId & """ nicht gefunden / not found",
                                          "Fehler in Sprachdatei / Error in Language File", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the tooltip for an "id=text" line in the same way as LngFrmTextBuild. Unknown ids are
    ''' reported only in development mode.
    ''' </summary>
    Private Sub LngToolTipBuild(ByVal s As String)
        Dim sId As String = "", sText As String = ""
        If s.Length > 0 Then
            Base.SplitNameText(sId, sText, s, "="c)
            If sId <> "" Then
                Select Case sId
                    Case "cmdHelp" : ToolTip1.SetToolTip(cmdHilfe, sText)
                    Case "cmdHome" : ToolTip1.SetToolTip(cmdHome, sText)
                    Case "butClose" : ToolTip1.SetToolTip(cmdEnde, sText) : UtFrm.ToolTip1.SetToolTip(UtFrm.cmdEnde, sText)
                        SetFrm.ToolTip1.SetToolTip(SetFrm.cmdSchliessen, sText) : UpdFrm.ToolTip1.SetToolTip(UpdFrm.cmdEnde, sText)
                    Case "butLicense" : ToolTip1.SetToolTip(cmdLizenz, sText)
                    Case "butLanguage" : ToolTip1.SetToolTip(cmdLang, sText)
                    ' These ids are accepted but set nothing, so they do not raise the
                    ' development-mode warning.
                    Case "butProfil", "butColFont"
                    Case "butRedu" : ToolTip1.SetToolTip(cmdGedRed, sText)
                    Case "butSort" : ToolTip1.SetToolTip(cmdGedSrt, sText)
                    Case "butAnal" : ToolTip1.SetToolTip(cmdGedAna, sText)
                    Case "butValid" : ToolTip1.SetToolTip(cmdGedVal, sText)
                    Case "butList" : ToolTip1.SetToolTip(cmdGedList, sText)
                    Case "butDupli" : ToolTip1.SetToolTip(cmdGedDup, sText)
                    Case "butRenum" : ToolTip1.SetToolTip(cmdGedRen, sText)
                    Case "butConvert" : ToolTip1.SetToolTip(cmdGedCon, sText)
                    Case "cmdGedDef" : ToolTip1.SetToolTip(cmdGedDef, sText)
                    Case "butUsb" : ToolTip1.SetToolTip(cmdUsb, sText)
                    Case "butNewVers" : ToolTip1.SetToolTip(cmdNewVers, sText)
                    Case "butStart" : UtFrm.ToolTip1.SetToolTip(UtFrm.cmdStart, sText)
                    Case "butUsbFold" : UtFrm.ToolTip1.SetToolTip(UtFrm.cmdUsbFold, sText)
                    Case "chkLicDat" : UtFrm.ToolTip1.SetToolTip(UtFrm.chkLicDat, sText)
                    Case "cmdSetSave" : SetFrm.ToolTip1.SetToolTip(SetFrm.cmdSaveSetting, sText)
                    ' One text serves both editor-selection buttons.
                    Case "cmdTextEditNew" : SetFrm.ToolTip1.SetToolTip(SetFrm.cmdGedTextEditNeu, sText) : SetFrm.ToolTip1.SetToolTip(SetFrm.cmdLogTextEditNeu, sText)
                    Case "lblBaseFolder" : SetFrm.ToolTip1.SetToolTip(SetFrm.lblBaseFolder, sText)
                    Case "cmdBaseFolderNew" : SetFrm.ToolTip1.SetToolTip(SetFrm.cmdBaseFolderNeu, sText)
                    Case "nudDefFiles" : SetFrm.ToolTip1.SetToolTip(SetFrm.nudDefFiles, sText)
                    Case "butCheck" : UpdFrm.ToolTip1.SetToolTip(UpdFrm.cmdCheck, sText)
                    Case "butDownload" : UpdFrm.ToolTip1.SetToolTip(UpdFrm.cmdDownload, sText)
                    Case "butInstall" : UpdFrm.ToolTip1.SetToolTip(UpdFrm.cmdInstall, sText)
                    Case Else
                        If boDevEnv Then MessageBox.Show("ToolTip-Wert / Value """ & sId & """ nicht gefunden / not found",
                                          "Fehler in Sprachdatei / Error in Language File", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End Select
            End If
        End If
    End Sub

#End Region

End Class
