Imports System.Collections.Concurrent
Imports System.Threading

''' <summary>
''' Test helpers: one UI thread for all forms, a program folder laid out like an installation,
''' the start window loaded from it, and answers for the modal dialogs the code opens.
''' </summary>
Public Module Ui

    Private ReadOnly oQueue As New BlockingCollection(Of Action)
    Private ReadOnly oThread As Thread = StartUiThread()
    Private ReadOnly lExpected As New Queue(Of Action(Of Form))
    Private ReadOnly lOpen As New List(Of Form)
    Private ReadOnly lShown As New List(Of Form)
    Private oDialogErr As Exception
    Private boHung As Boolean

    ''' <summary>The bin folder of the tests, holding the program's lng and img folders.</summary>
    Public ReadOnly BinDir As String = Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location)

    Private Function StartUiThread() As Thread
        Dim oThr As New Thread(Sub()
                                   For Each a As Action In oQueue.GetConsumingEnumerable()
                                       a()
                                   Next
                               End Sub) With {.IsBackground = True}
        oThr.SetApartmentState(ApartmentState.STA)
        oThr.Start()
        Return oThr
    End Function

    ''' <summary>
    ''' Runs the action on the UI thread; its exception, a dialog it opens that no Expect
    ''' answers, or an expected dialog that never opens fails the test.
    ''' </summary>
    Public Sub OnUi(ByVal a As Action)
        Dim oErr As Exception = Nothing, oDone As New ManualResetEventSlim
        If boHung Then Throw New TimeoutException("the UI thread hangs in an earlier test")
        oQueue.Add(Sub()
                       Try
                           lExpected.Clear()
                           oDialogErr = Nothing
                           Using oTimer As New System.Windows.Forms.Timer With {.Interval = 100}
                               AddHandler oTimer.Tick, AddressOf AnswerDialog
                               oTimer.Start()
                               a()
                           End Using
                           If oDialogErr IsNot Nothing Then Throw oDialogErr
                           Assert.True(lExpected.Count = 0, lExpected.Count & " expected dialog(s) not shown")
                       Catch ex As Exception
                           oErr = ex
                       End Try
                       oDone.Set()
                   End Sub)
        boHung = Not oDone.Wait(60000)
        If boHung Then Throw New TimeoutException("UI action hangs")
        If oErr IsNot Nothing Then Throw New Exception(oErr.Message, oErr)
    End Sub

    ''' <summary>
    ''' The handlers answer, in order, the next modal dialogs that open; a handler may itself open
    ''' dialogs that later handlers answer.
    ''' </summary>
    Public Sub Expect(ParamArray lHandlers As Action(Of Form)())
        For Each h As Action(Of Form) In lHandlers
            lExpected.Enqueue(h)
        Next
    End Sub

    ''' <summary>A handled dialog that closes may open again as a new dialog.</summary>
    Private Sub Forget(ByVal sender As Object, ByVal e As EventArgs)
        Dim oFrm As Form = CType(sender, Form)
        If oFrm.Visible Then Exit Sub
        lOpen.Remove(oFrm)
        RemoveHandler oFrm.VisibleChanged, AddressOf Forget
    End Sub

    Private Sub AnswerDialog(ByVal sender As Object, ByVal e As EventArgs)
        For i As Integer = Application.OpenForms.Count - 1 To 0 Step -1
            Dim oFrm As Form = Application.OpenForms(i)
            If oFrm.Modal AndAlso oFrm.Visible AndAlso Not lOpen.Contains(oFrm) Then
                lOpen.Add(oFrm)
                lShown.Add(oFrm)
                AddHandler oFrm.VisibleChanged, AddressOf Forget
                Dim h As Action(Of Form) = If(lExpected.Count > 0, lExpected.Dequeue(), Nothing)
                ' The handler runs after this tick, so the dialogs it opens get their ticks.
                oFrm.BeginInvoke(New Action(Sub()
                                                Try
                                                    If h Is Nothing Then Throw New Exception("unexpected dialog " & oFrm.Text & ": " & MsgText(oFrm))
                                                    h(oFrm)
                                                Catch ex As Exception
                                                    oDialogErr = If(oDialogErr, ex)
                                                    oFrm.DialogResult = DialogResult.Cancel
                                                End Try
                                            End Sub))
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' A new program folder with the shipped lng and img folders, an ini folder below usr with a
    ''' GspStart.ini whose next check lies in the future, and its own TEMP folder.
    ''' </summary>
    Public Function NewProgramDir() As String
        Dim sDir As String = Path.Combine(Path.GetTempPath(), "gsp-" & Guid.NewGuid.ToString("N"))
        For Each sSub As String In {"lng", "img"}
            CopyFromBin(sSub, Path.Combine(sDir, sSub))
        Next
        Directory.CreateDirectory(IniDir(sDir))
        Directory.CreateDirectory(Path.Combine(sDir, "temp"))
        File.WriteAllText(Path.Combine(IniDir(sDir), "GspStart.ini"), "20200101;29991231;2")
        Environment.SetEnvironmentVariable("TEMP", Path.Combine(sDir, "temp"))
        Return sDir
    End Function

    ''' <summary>Copies the files of a subfolder of the bin folder into a new folder.</summary>
    Public Sub CopyFromBin(ByVal sSub As String, ByVal sTarget As String)
        Directory.CreateDirectory(sTarget)
        For Each sFile As String In Directory.GetFiles(Path.Combine(BinDir, sSub))
            File.Copy(sFile, Path.Combine(sTarget, Path.GetFileName(sFile)))
        Next
    End Sub

    Public Function IniDir(ByVal sDir As String) As String
        Return Path.Combine(sDir, "usr", "GedcomSerPro")
    End Function

    ''' <summary>
    ''' Opens the start window, the program's default instance, as the program does, with the
    ''' program folder and user folder set as Load expects them.
    ''' </summary>
    Public Function StartWindow(ByVal sDir As String) As GspStart
        GspStart.sAppDir = Path.Combine(sDir, "GSPStart.exe")
        GspStart.sUsrDir = Path.Combine(sDir, "usr")
        CloseWindow()
        Dim oFrm As GspStart = Global.GSP_Start.My.MyProject.Forms.GspStart
        oFrm.Show()
        Return oFrm
    End Function

    ''' <summary>
    ''' Disposes the start window that an earlier test left open, and the dialogs shown: Mono would
    ''' finalize them at exit, after its GDI+ has ended, and crash.
    ''' </summary>
    Public Sub CloseWindow()
        For i As Integer = lShown.Count - 1 To 0 Step -1
            lShown(i).Dispose()
        Next
        lShown.Clear()
        Global.GSP_Start.My.MyProject.Forms.GspStart = Nothing
    End Sub

    ''' <summary>Copies the recorder program under the given name into the folder.</summary>
    Public Sub PutRecorder(ByVal sDir As String, ByVal sName As String)
        File.Copy(Path.Combine(BinDir, "Recorder.exe"), Path.Combine(sDir, sName), True)
    End Sub

    ''' <summary>
    ''' Points xdg-open, through BROWSER, at a recorder in the folder's subfolder "browser", and
    ''' returns that subfolder.
    ''' </summary>
    Public Function RecordBrowser(ByVal sDir As String) As String
        Dim sBrowser As String = Path.Combine(sDir, "browser")
        Directory.CreateDirectory(sBrowser)
        PutRecorder(sBrowser, "browser.exe")
        Environment.SetEnvironmentVariable("BROWSER", "mono " & Path.Combine(sBrowser, "browser.exe"))
        Return sBrowser
    End Function

    ''' <summary>The lines the recorder wrote in the folder, waiting a while for a started one.</summary>
    Public Function Ran(ByVal sDir As String, Optional ByVal iWaitMs As Integer = 10000) As String
        Dim sFile As String = Path.Combine(sDir, "ran.txt")
        Dim dEnd As Date = Now.AddMilliseconds(iWaitMs)
        Do Until File.Exists(sFile) OrElse Now > dEnd
            Thread.Sleep(100)
        Loop
        Thread.Sleep(200)
        Return IIf(File.Exists(sFile), File.ReadAllText(sFile), "")
    End Function

    ''' <summary>The text of the message box that a click on a start window's button shows.</summary>
    Public Function MessageOf(ByVal sDir As String, ByVal fButton As Func(Of GspStart, Button)) As String
        Dim lTexts As New List(Of String)
        OnUi(Sub()
                 Expect(Reply(DialogResult.OK, lTexts))
                 fButton(StartWindow(sDir)).PerformClick()
                 CloseWindow()
             End Sub)
        Return lTexts(0)
    End Function

    ''' <summary>The text of a message box.</summary>
    Public Function MsgText(ByVal oFrm As Form) As String
        Dim oField As Reflection.FieldInfo = oFrm.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Return If(oField?.GetValue(oFrm), "")
    End Function

    ''' <summary>Answers a message box with the given button.</summary>
    Public Function Reply(ByVal eRes As DialogResult, Optional ByVal lTexts As List(Of String) = Nothing) As Action(Of Form)
        Return Sub(oFrm As Form)
                   If lTexts IsNot Nothing Then lTexts.Add(MsgText(oFrm))
                   oFrm.DialogResult = eRes
               End Sub
    End Function

    ''' <summary>Picks the file in an open-file dialog.</summary>
    Public Function PickFile(ByVal sFile As String) As Action(Of Form)
        Return Sub(oFrm As Form)
                   For Each oCbo As ComboBox In AllControls(oFrm).OfType(Of ComboBox)()
                       If oCbo.DropDownStyle = ComboBoxStyle.DropDown AndAlso oCbo.GetType() Is GetType(ComboBox) Then oCbo.Text = sFile
                   Next
                   CType(oFrm.AcceptButton, Button).PerformClick()
               End Sub
    End Function

    ''' <summary>Cancels a dialog.</summary>
    Public ReadOnly Cancel As Action(Of Form) = Sub(oFrm As Form) oFrm.DialogResult = DialogResult.Cancel

    Private Function AllControls(ByVal oCtl As Control) As IEnumerable(Of Control)
        Return oCtl.Controls.Cast(Of Control).SelectMany(Function(c) AllControls(c).Concat({c}))
    End Function

End Module
