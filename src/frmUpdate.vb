Imports System.Net
Imports System.IO
Imports System.Threading
''' ---------------------------------------------------------------------------------------
''' Class: frmUpdate
''' ---------------------------------------------------------------------------------------
''' <summary>
''' Server-Zugriff
''' </summary>
''' ---------------------------------------------------------------------------------------
Public Class frmUpdate
 ''' <summary>
 ''' Names of the version files on the server. sDownFileI and sDownFileU are appended to
 ''' GspStart.sDownP for the download and to GspStart.sDownFolder for the local copy. sDownFileP is
 ''' only read locally from GspStart.sAppDir and holds the installed program versions.
 ''' </summary>
 Private Const sDownFileP As String = "/VC_GSP_PC.txt"   'Versionsdatei-Programm auf Server
    Private Const sDownFileI As String = "/VC_GSP_Inet.txt" 'Versionsdatei-Installation auf Server
    Private Const sDownFileU As String = "/VC_UG1_Inet.txt" 'Versionsdatei-Handbücher auf Server
    ''' <summary>
    ''' These paths are set in CmdCheck_Click before the downloads and read by CompareVersions. The
    ''' files they name are deleted again at the end of every check.
    ''' </summary>
    Private sDownDirI As String = ""     'HTTP-Version beim Inet
    Private sDownDirP As String = ""     'Version-PC-Download
    Private sDownDirU As String = ""     'Versionsdatei-Handbücher lokal

    ''' <summary>
    ''' Set True only at the end of CompareVersions, and only when the program version file was
    ''' downloaded. CheckDownload enables the Download button only while this is True.
    ''' </summary>
    Private boCheck As Boolean           'Update-Check ist erfolgreich
    ''' <summary>
    ''' Set True by CompareVersions only when at least one server program is missing locally or is
    ''' newer. CmdDownload_Click then fetches the setup file.
    ''' </summary>
    Private boNewVers As Boolean         'neue Version vorhanden
    ''' <summary>
    ''' Mirrors whether any manual checkbox is ticked. It is recomputed in CmdCheck_Click,
    ''' CompareVersions and on every CheckedChanged event, so unticking a box in code also updates
    ''' it.
    ''' </summary>
    Private boUguide As Boolean          'UGuide-File ist aktuell
    ''' <summary>
    ''' Twelve entries. CompareVersions reads only indexes 4 to 11, at ii + iUguideMin, so checkbox
    ''' 1 pairs with "GSP1" and checkbox 8 with "GShow". The server manual file must list its rows
    ''' in the same order.
    ''' </summary>
    Private sUguide As String() = New String() {"OFB", "OFB2", "OSP1", "OSP2", "GSP1", "GSP2", "GSP3", "GSP4", _
                                                "GSP5", "GSP6", "GSP7", "GShow"}
    ''' <summary>
    ''' iUguide caps the manual loop in CompareVersions at eight manuals. iUguideMin is the offset
    ''' of the first manual row in sUguide and in the server manual file.
    ''' </summary>
    Private Const iUguide As Byte = 8    'Compilieren für Anzahl der Handbücher
    Private Const iUguideMin As Byte = 4 'Compilieren für Anzahl der Handbücher
    ''' <summary>
    ''' Eight names, indexes 0 to 7, one per checkbox. Each name is the label text, the file name on
    ''' the server and the local file name in GspStart.sGedIniDir.
    ''' </summary>
    Private sUguideNam(7) As String      'Namen der Handbücher

    '----------------------------------------------------------------------------------
    '--- Form Load: mit Start
    '----------------------------------------------------------------------------------
    Private Sub frmUpdate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim ii As Byte
        Dim sKl1 As String                   'vor Handbuchname
        Dim sKl2 As String                   '  nach Handbuchname

        prbMain.Visible = False
        ' Slots 0 to 6 come from GspStart.Base.InsDat, given message text 2 and the number ii from
        ' 1 to 7. Slot 7 is filled separately from message 41.
        For ii = 1 To 7
            sUguideNam(ii - 1) = GspStart.Base.InsDat(GspStart.BaseMessageTexts(2), ii, "", "", "")
        Next
        sUguideNam(7) = GspStart.MessageTexts(41)
        lstVers.Items.Clear()
        tssLabel.Text = GspStart.MessageTexts(34)
        ' Both action buttons stay disabled until a check has run. CheckDownload enables Download,
        ' and a finished program download enables Install.
        cmdDownload.Enabled = False
        cmdInstall.Enabled = False
        pnlVers.Visible = False
        pnlUguide.Visible = False
        lblNoNew.Visible = False
        boCheck = False                   'Update-Check ist erfolgreich
        boNewVers = False                 'Neue Version vorhanden
        boUguide = False                  'Handbuch erkannt
        sKl1 = " ("
        sKl2 = ")"
        ' Each label is the manual name followed by the matching GspStart value in parentheses.
        ' For example, name "N" and value "V" give "N (V)". The eighth label takes its value from
        ' arrOth(0) instead of arrGsp.
        chkUg1.Text = sUguideNam(0) & sKl1 & GspStart.arrGsp(0) & sKl2
        chkUg2.Text = sUguideNam(1) & sKl1 & GspStart.arrGsp(1) & sKl2
        chkUg3.Text = sUguideNam(2) & sKl1 & GspStart.arrGsp(2) & sKl2
        chkUg4.Text = sUguideNam(3) & sKl1 & GspStart.arrGsp(3) & sKl2
        chkUg5.Text = sUguideNam(4) & sKl1 & GspStart.arrGsp(4) & sKl2
        chkUg6.Text = sUguideNam(5) & sKl1 & GspStart.arrGsp(5) & sKl2
        chkUg7.Text = sUguideNam(6) & sKl1 & GspStart.arrGsp(6) & sKl2
        chkUg8.Text = sUguideNam(7) & sKl1 & GspStart.arrOth(0) & sKl2

    End Sub
    '----------------------------------------------------------------------------------
    ' Button: %Check
    '----------------------------------------------------------------------------------
    Private Sub CmdCheck_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCheck.Click
        Dim TmpHttpd As New WebClient

        ' ServicePointManager settings are process-wide. Forcing TLS 1.2 here therefore applies to
        ' every later WebClient and WebRequest call, including those in CmdDownload_Click and
        ' GetHandbuch.
        System.Net.ServicePointManager.Expect100Continue = True
        System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12

        ' Nothing is reset or downloaded when the probe fails. CheckInetConn has already put
        ' message 9 in the status bar.
        If CheckInetConn() Then
            ' This snapshot of the user's ticks is overwritten by CompareVersions whenever the
            ' manual version file arrives.
            boUguide = chkUg1.Checked OrElse chkUg2.Checked OrElse chkUg3.Checked OrElse chkUg4.Checked _
               OrElse chkUg5.Checked OrElse chkUg6.Checked OrElse chkUg7.Checked OrElse chkUg8.Checked
            ' State is reset before downloading. A failure in the Try block then leaves Download
            ' disabled and no stale result from an earlier check.
            boCheck = False                         'Update-Check ist noch nicht erfolgt
            boNewVers = False                       'Neue Programm-Version NICHT vorhanden
            pnlVers.Visible = False
            pnlUguide.Visible = False
            lblNoNew.Visible = False
            WriteTss("")
            cmdDownload.Enabled = False
            cmdInstall.Enabled = False

            WriteTss(GspStart.MessageTexts(26) & GspStart.MessageTexts(27))
            ' Downloads run on the UI thread, so DoEvents lets the status text paint before the
            ' blocking calls.
            Application.DoEvents()

            sDownDirI = (GspStart.sDownFolder & sDownFileI).Replace("\", "/")
            sDownDirU = (GspStart.sDownFolder & sDownFileU).Replace("\", "/")
            Try
                ' The manual file is fetched first. If it fails, the program file is not fetched,
                ' CompareVersions does not run and the dates are not saved. If only the second
                ' call fails, the first file is still removed below.
                TmpHttpd.DownloadFile(GspStart.sDownP & sDownFileU, sDownDirU)   'Versionsdatei Handbücher holen
                TmpHttpd.DownloadFile(GspStart.sDownP & sDownFileI, sDownDirI)   'Versionsdatei Programm holen
                CompareVersions()
                ' The dates are written only after a complete check. The next check date is today
                ' plus 7 × iAddUpdate days; for example, iAddUpdate = 2 gives 14 days. Both are
                ' stored by PutIniFile.
                GspStart.sLastUpdate = GspStart.Base.Date2YYYYMMDD(Today)
                GspStart.sCheckUpdate = GspStart.Base.Date2YYYYMMDD(DateAdd(DateInterval.Day, 7 * GspStart.iAddUpdate, Today))
                GspStart.PutIniFile()
            Catch ex As Exception
                Dim sErr As String = ex.Message

                ' Long messages are cut to 72 characters plus "...", so a 100-character message
                ' becomes 75 characters. The "!" prefix makes WriteTss show it in red.
                If sErr.Length > 72 Then sErr = sErr.Remove(72) & "..."
                WriteTss("! VC: " & sErr)
                cmdDownload.Enabled = False
            End Try
            ' The temporary version files are removed whether the check succeeded or not.
            ' CompareVersions has already read them by this point.
            If IO.File.Exists(sDownDirU) Then
                'Versionsdatei Handbücher entfernen
                IO.File.Delete(sDownDirU)
            End If
            If IO.File.Exists(sDownDirI) Then
                'Versionsdatei Programm entfernen
                IO.File.Delete(sDownDirI)
            End If
        End If

    End Sub
    '----------------------------------------------------------------------------------
    '--- Funktion ob Internetzugriff besteht
    '----------------------------------------------------------------------------------
    Private Function CheckInetConn() As Boolean
        ' Any exception inside is swallowed and leaves the result False. The status bar shows
        ' message 8 while probing, then message 9 on failure or an empty text on success.
        Dim boRet As Boolean = False

        Try
            WriteTss(GspStart.MessageTexts(8))
            Application.DoEvents()
            boRet = IsConnectionAvailable()
            Application.DoEvents()
            If boRet = False Then
                WriteTss(GspStart.MessageTexts(9))
            Else
                WriteTss("")
            End If

        Catch ex As Exception

        End Try

        Return boRet
    End Function
    '----------------------------------------------------------------------------------
    '--- Prüft den Zugriff zum Internet
    '----------------------------------------------------------------------------------
    Public Function IsConnectionAvailable() As Boolean
        ' Availability is judged by one HTTP request to a public site. Any exception, such as a
        ' DNS failure, timeout or error status, yields False. The call blocks the UI thread.
        Dim objUrl As WebRequest

        objUrl = WebRequest.Create(New Uri("http://www.google.com"))

        Try
            objUrl.GetResponse.Close()
            Return True

        Catch ex As Exception
            objUrl = Nothing
            Return False

        End Try
    End Function
    '----------------------------------------------------------------------------------
    '--- TN Button: Download
    '----------------------------------------------------------------------------------
    Private Sub CmdDownload_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdDownload.Click
        Dim TmpHttpd As New WebClient
        ' One unit is counted per ticked manual and one for the program setup. This count sizes
        ' the progress bar.
        Dim ii As Integer = 0                           'Anzahl Downloads

        If boUguide Then
            If chkUg1.Checked Then ii += 1
            If chkUg2.Checked Then ii += 1
            If chkUg3.Checked Then ii += 1
            If chkUg4.Checked Then ii += 1
            If chkUg5.Checked Then ii += 1
            If chkUg6.Checked Then ii += 1
            If chkUg7.Checked Then ii += 1
            If chkUg8.Checked Then ii += 1
        End If
        If boNewVers Then
            ii += 1
        End If
        If ii > 0 Then
            ' One extra unit is added and two steps are taken at once. With 2 manuals and a new
            ' program, ii is 3 and becomes 4, so the bar starts at 2 of 4. GetHandbuch then adds
            ' one step per manual and reaches 4 of 4; the setup download adds no step.
            ii += 1
            prbMain.Minimum = 0
            prbMain.Maximum = ii
            prbMain.Visible = True
            prbMain.Step = 1
            prbMain.PerformStep()
            Application.DoEvents()
            prbMain.PerformStep()
        End If

        WriteTss("")
        ' Only CmdInstall_Click sets this back to True. A download alone never marks the install
        ' as allowed.
        GspStart.boInstallOk = False

        Try
            'Handbücher download
            If boUguide Then
                ' GetHandbuch unticks each manual it downloaded. Every untick fires
                ' ChkUguide_CheckedChanged, which recomputes boUguide and calls CheckDownload, so
                ' boUguide here is False only when no ticked box is left.
                GetHandbuch()
                'ein fehlgeschlagenes Handbuch bleibt angehakt
                If Not boUguide Then WriteTss(GspStart.MessageTexts(32)) 'vollständig, fertig
            End If

            If boNewVers Then                                           'neue Version vorhanden
                ' The first character of sDownExe is dropped for display. sDownExe is appended to
                ' sDownP the same way as the version file names, which start with "/".
                WriteTss(GspStart.MessageTexts(36) & GspStart.sDownExe.Remove(0, 1))
                Application.DoEvents()
                ' The setup file is saved to GspStart.sSetUpStart. Install is enabled only after
                ' this call returns without an exception.
                TmpHttpd.DownloadFile(GspStart.sDownP & GspStart.sDownExe, GspStart.sSetUpStart)
                WriteTss(GspStart.MessageTexts(31))                     'fertig
                cmdInstall.Enabled = True
                cmdInstall.Focus()
            End If

        Catch ex As Exception
            ' Only errors from the setup download reach this point, because GetHandbuch catches
            ' errors per manual.
            Dim sErr As String = ex.Message

            prbMain.Visible = False
            If sErr.Length > 70 Then sErr = sErr.Remove(70) & "..."
            WriteTss("! Down: " & sErr)
        End Try

        prbMain.Visible = False
    End Sub
    '----------------------------------------------------------------------------------
    '--- Button: Install
    '----------------------------------------------------------------------------------
    Private Sub CmdInstall_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdInstall.Click
        ' The form only records consent and closes. Nothing shown here starts the file at
        ' sSetUpStart.
        GspStart.boInstallOk = True
        Me.Close()
    End Sub
    '----------------------------------------------------------------------------------
    '--- Button: Close
    '----------------------------------------------------------------------------------
    Private Sub CmdEnde_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdEnde.Click
        Me.Close()
    End Sub
    '----------------------------------------------------------------------------------
    '--- Funktion: Download-Button ist aktiv ?
    '----------------------------------------------------------------------------------
    Private Sub CheckDownload()

        ' Download is enabled only after a completed check and when a new program or a ticked
        ' manual exists. Otherwise it is disabled and the status text is cleared.
        If boCheck Then                 'Hat ein Check stattgefunden
            If boNewVers OrElse boUguide Then       'Neue Version ODER Handbuch vorhanden
                cmdDownload.Enabled = True
                cmdDownload.Focus()
                WriteTss(GspStart.MessageTexts(30))       'Download möglich
                Exit Sub                 'fertig: Download-Button aktiv
            End If
        End If
        cmdDownload.Enabled = False
        WriteTss("")
    End Sub
    '----------------------------------------------------------------------------------
    '--- CheckBox Handbuch: Checked Changed
    '----------------------------------------------------------------------------------
    Private Sub ChkUguide_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) _
               Handles chkUg1.CheckedChanged, chkUg2.CheckedChanged, chkUg3.CheckedChanged, _
               chkUg4.CheckedChanged, chkUg5.CheckedChanged, chkUg6.CheckedChanged, _
               chkUg7.CheckedChanged, chkUg8.CheckedChanged
        'boUguide: zeigt ob oder ob nicht ein Handbuch "kopiert" werden soll

        boUguide = chkUg1.Checked OrElse chkUg2.Checked OrElse chkUg3.Checked OrElse chkUg4.Checked _
               OrElse chkUg5.Checked OrElse chkUg6.Checked OrElse chkUg7.Checked OrElse chkUg8.Checked

        ' This handler also fires when CompareVersions and GetHandbuch set the boxes in code.
        ' During a check, boCheck is still False, so these calls disable Download until
        ' CompareVersions calls CheckDownload at the end.
        CheckDownload()                          'Prüft ob der Download-Button aktiv ist
    End Sub
    '----------------------------------------------------------------------------------
    '--- TN laedt die Handbücher      
    '----------------------------------------------------------------------------------
    Private Sub GetHandbuch()
        Dim TmpHttpd = New WebClient
        Dim sFileP As String
        Dim ii As Integer
        ' The tick states are captured before the loop because unticking a box after its download
        ' changes the checkboxes while the loop runs.
        Dim boUg() As Boolean = New Boolean() {chkUg1.Checked, chkUg2.Checked, chkUg3.Checked, chkUg4.Checked, _
                chkUg5.Checked, chkUg6.Checked, chkUg7.Checked, chkUg8.Checked}

        ' Each ticked manual is fetched from sDownP & "/" & name into GspStart.sGedIniDir under
        ' the same name. A failure shows a red message, pauses 2 seconds so it can be read, and
        ' moves on to the next manual.
        For ii = 0 To 7
            If boUg(ii) Then
                WriteTss(GspStart.MessageTexts(36) & sUguideNam(ii))
                Application.DoEvents()
                sFileP = GspStart.sGedIniDir & "\" & sUguideNam(ii)   'Ziel: pdf-Path
                Try
                    TmpHttpd.DownloadFile(GspStart.sDownP & "/" & sUguideNam(ii), sFileP)
                    Select Case ii
                        Case 0
                            chkUg1.Checked = False
                        Case 1
                            chkUg2.Checked = False
                        Case 2
                            chkUg3.Checked = False
                        Case 3
                            chkUg4.Checked = False
                        Case 4
                            chkUg5.Checked = False
                        Case 5
                            chkUg6.Checked = False
                        Case 6
                            chkUg7.Checked = False
                        Case 7
                            chkUg8.Checked = False
                    End Select

                Catch ex As Exception
                    Dim sErr As String = ex.Message

                    If sErr.Length > 72 Then sErr = sErr.Remove(72) & "..."
                    WriteTss("! UG: " & sErr)
                    Application.DoEvents()
                    Thread.Sleep(2000)
                End Try
                ' The bar steps once per ticked manual, whether its download succeeded or failed.
                prbMain.PerformStep()
                Application.DoEvents()
            End If
        Next
        ' When the first manual is present locally, the file named by message 40 is deleted from
        ' the same folder.
        If IO.File.Exists(GspStart.sGedIniDir & "\" & sUguideNam(0)) Then
            sFileP = GspStart.sGedIniDir & "\" & GspStart.MessageTexts(40)      'Ziel: Testfile
            If IO.File.Exists(sFileP) Then
                IO.File.Delete(sFileP)          'Testfile entfernen
            End If
        End If

    End Sub
    '----------------------------------------------------------------------------------
    '--- Vergleicht die Versionen
    '----------------------------------------------------------------------------------
    Private Sub CompareVersions()
        'boCheck              'Check ist durchgeführt worden
        'lstVers.Items()      Prog-Versions-Informationszeilen
        'boUguide            'Handbuch ist vorhanden 

        Dim sOnl(0, 0) As String                'Einlesen der Online-Programmversion
        Dim sInst(0, 0) As String               'Einlesen der Installierten Programmversion
        Dim sDbVers(0) As String                'Liste der installierten Programme
        Dim sVers As String                     'gelesene(r) Versionsstring(s)
        Dim sFile As String                     'Dateiname
        Dim ii, jj, iOnl, iIni, iInst As Integer
        ' These are the column widths of a list line. Name "A" with installed "1.0" and server
        ' "1.1" gives "A" plus 24 spaces, "1.0" plus 7 spaces, then "1.1". PadRight does not cut
        ' longer values.
        Dim iLenPgm As Byte = 25
        Dim iLenVers As Byte = 10
        Dim sPatch As Date
        Dim sFileTime As String
        ' Every manual starts as needing a download. A manual is cleared below only when its local
        ' file exists and is at least as new as the server date.
        Dim boNew() As Boolean = New Boolean(7) {}

        For ii = 0 To 7
            boNew(ii) = True
        Next

        'Programmversionen vergleichen
        'sOnl = Server-Version
        If IO.File.Exists(sDownDirI) Then                  'ServerVersion=InternetVersion
            ' The single line read is parsed by GetVersion into row 0 for names and row 1 for
            ' versions. GetLength(1) gives the number of entries.
            sVers = GspStart.Base.Get1LineIniFile(sDownDirI, "", False)  'Versionsdatei Programm holen
            GetVersion(sVers, sOnl)
            iOnl = sOnl.GetLength(1)

            ' If the installed version file is missing, sDbVers keeps one empty entry, so every
            ' server program is listed with "--" as its installed version.
            sDownDirP = GspStart.sAppDir & sDownFileP                    'Versionsdatei Programm holen
            If IO.File.Exists(sDownDirP) Then
                sVers = GspStart.Base.Get1LineIniFile(sDownDirP, "", False)  'Versionsdatei Programm holen
                GetVersion(sVers, sInst)                        'Einlesen der Installierten Programmversion        
                iInst = sInst.GetLength(1)
                ' sDbVers(jj) equals sInst(0, jj). The index found by Array.IndexOf therefore also
                ' selects the installed version in sInst.
                ReDim sDbVers(iInst - 1)
                For jj = 0 To (iInst - 1)
                    sDbVers(jj) = sInst(0, jj)
                Next
            Else
                sDbVers(0) = ""
            End If

            'Programm-Namen werden verglichen
            If iOnl > 0 Then
                lstVers.Items.Clear()
                For ii = 0 To (iOnl - 1)
                    ' Array.IndexOf needs an exact, case-sensitive match of the program name.
                    jj = Array.IndexOf(sDbVers, sOnl(0, ii))
                    If jj > -1 Then                         'OK Vers auf dem Server bekannt
                        ' System.Version compares each part as a number, so "1.10" is newer than
                        ' "1.9". A string that is not a version raises an exception, which is
                        ' caught in CmdCheck_Click.
                        If New Version(sOnl(1, ii)) > New Version(sInst(1, jj)) Then  'OK Vers auf dem Server größer
                            lstVers.Items.Add(sOnl(0, ii).PadRight(iLenPgm, " ") & _
                                              sInst(1, jj).PadRight(iLenVers, " ") & _
                                              sOnl(1, ii))
                        End If
                    Else
                        ' A program on the server that is not installed locally is always listed,
                        ' with "--" as its installed version.
                        lstVers.Items.Add(sOnl(0, ii).PadRight(iLenPgm, " ") & _
                                          "--".PadRight(iLenVers, " ") & _
                                          sOnl(1, ii))
                    End If

                Next

                ' An empty list means every known program is current. Any line in the list turns
                ' on the panel and the program download.
                If lstVers.Items.Count = 0 Then
                    lblNoNew.Visible = True
                Else
                    pnlVers.Visible = True
                    boNewVers = True
                End If
            End If
            ' sOnl and iOnl are reused here for the manual file. Row ii + iUguideMin belongs to
            ' checkbox ii + 1.
            If IO.File.Exists(sDownDirU) Then                  'ServerVersion=InternetVersion
                '--- check if uguide
                sVers = GspStart.Base.Get1LineIniFile(sDownDirU, "", False)  'Versionsdatei Handbücher lesen
                GetVersion(sVers, sOnl)
                iOnl = sOnl.GetLength(1)
                If iOnl > 0 Then
                    For ii = 0 To (Math.Min(iUguide, iOnl) - 1)
                        iIni = ii + iUguideMin
                        sFile = GspStart.sGedIniDir & "\" & sUguideNam(ii)
                        If IO.File.Exists(sFile) Then
                            ' The file date becomes an eight-digit YYYYMMDD string, with month and
                            ' day padded; for example, month 3 becomes "03". The string comparison
                            ' below then follows calendar order, provided the server value uses
                            ' the same format.
                            sPatch = FileDateTime(sFile)
                            sFileTime = sPatch.Year & sPatch.Month.ToString.PadLeft(2, "0") & _
                                          sPatch.Day.ToString.PadLeft(2, "0")
                            ' A manual counts as current only if the server row carries the
                            ' expected sUguide name and the local date is not older than the
                            ' server date.
                            If sOnl(0, iIni) = sUguide(iIni) AndAlso _
                                      sFileTime >= sOnl(1, iIni) Then
                                boNew(ii) = False                         'keine neue Version
                            End If
                        End If
                    Next
                End If
                ' Each assignment fires ChkUguide_CheckedChanged. The check results thus replace
                ' the user's ticks, but only when the manual file was downloaded.
                chkUg1.Checked = boNew(0)
                chkUg2.Checked = boNew(1)
                chkUg3.Checked = boNew(2)
                chkUg4.Checked = boNew(3)
                chkUg5.Checked = boNew(4)
                chkUg6.Checked = boNew(5)
                chkUg7.Checked = boNew(6)
                chkUg8.Checked = boNew(7)
                boUguide = chkUg1.Checked OrElse chkUg2.Checked OrElse chkUg3.Checked OrElse chkUg4.Checked _
                       OrElse chkUg5.Checked OrElse chkUg6.Checked OrElse chkUg7.Checked OrElse chkUg8.Checked

            End If

            ' boCheck becomes True only in this branch. When the program version file is missing,
            ' the message below appears and Download stays disabled.
            boCheck = True                               'Check ist durchgeführt worden
            pnlUguide.Visible = True
            CheckDownload()                            'Prüft ob der Download-Button aktiv ist
        Else
            WriteTss(GspStart.MessageTexts(35))          'Versionsdatei existiert nicht          
        End If

    End Sub
    '----------------------------------------------------------------------------------
    '--- Trennelemente der Versionen
    '--- sVers:   Versionen getrennt durch '#', Name und Version durch ';'
    '----------------------------------------------------------------------------------
    Private Sub GetVersion(ByVal sVers As String, ByRef sArr As String(,))
        ' The expected input is "name;version#name;version". For example, "A;1.0#B;2.1" gives
        ' sArr(0,0)="A", sArr(1,0)="1.0", sArr(0,1)="B" and sArr(1,1)="2.1".
        Dim sOnl() As String     'Temporär: Online-Versionen
        Dim sEle() As String     'elements
        Dim ii As Integer
        Dim jj As Integer

        ' Split always returns at least one element, so an empty line still yields one entry. An
        ' entry without ";" makes sEle(1) throw, and the exception reaches the caller.
        sOnl = sVers.Split("#"c)
        ii = sOnl.Length
        If ii > 0 Then
            ' ReDim creates a new array, which is why sArr is passed ByRef. Its second dimension
            ' gives the entry count.
            ReDim sArr(1, ii - 1)
            For jj = 0 To (ii - 1)
                sEle = sOnl(jj).Split(";"c)
                sArr(0, jj) = sEle(0)
                sArr(1, jj) = sEle(1)
            Next
        End If
    End Sub
    '----------------------------------------------------------------------------------
    '--- Schreibt den Status-Text ein
    '----------------------------------------------------------------------------------
    Public Sub WriteTss(ByVal sTxt As String)

        ' An empty text clears the status bar and restores the normal colour.
        If sTxt.Length = 0 Then
            tssLabel.Text = ""
            tssLabel.ForeColor = SystemColors.ControlText
            Exit Sub
        End If

        ' A leading "!" marks an error. It is shown in red with the "!" replaced by a space, so "!
        ' VC: x" is displayed as "  VC: x".
        If sTxt.StartsWith("!") Then
            tssLabel.ForeColor = Color.Red

            tssLabel.Text = " " & sTxt.Remove(0, 1)
            Exit Sub
        End If

        tssLabel.ForeColor = SystemColors.ControlText
        tssLabel.Text = " " & sTxt
    End Sub

End Class
