''' <summary>
''' Runs PassX as modMain does, one run after another on a single UI thread, and answers the
''' dialogs that a test's call opens there.
''' </summary>
Public Module PassXProgram

    Public ReadOnly strFolder As String = AppDomain.CurrentDomain.BaseDirectory
    Public ReadOnly strSettings As String = strFolder & "settings.ini"

    Private ReadOnly qWork As New BlockingCollection(Of Action)
    Private ReadOnly tMessageBox As Type = GetType(MessageBox).GetNestedType("MessageBoxForm", BindingFlags.NonPublic)
    Private Const INSTANCE As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
    Private thrUi As Thread
    Private evtStopped As New ManualResetEvent(True)
    Private iarPending As IAsyncResult

    ''' <summary>
    ''' Closes the running program, then starts it anew with these command-line arguments, from a
    ''' new settings.ini unless bKeepSettings.
    ''' </summary>
    Public Sub Start(ByVal bKeepSettings As Boolean, ParamArray strArguments As String())
        Dim evtShown As New ManualResetEvent(False)
        Dim mthMain As MethodInfo = GetType(modMain).GetMethod("Main", BindingFlags.NonPublic Or BindingFlags.Static, Nothing, {GetType(String())}, Nothing)

        Quit()
        If Not bKeepSettings Then File.Delete(strSettings)
        If thrUi Is Nothing Then
            thrUi = New Thread(Sub()
                                   For Each actWork As Action In qWork.GetConsumingEnumerable()
                                       actWork()
                                   Next
                               End Sub)
            thrUi.SetApartmentState(ApartmentState.STA)
            thrUi.IsBackground = True
            thrUi.Start()
        End If

        evtStopped.Reset()
        qWork.Add(Sub()
                      Dim wndRunPasswords As FrmPasswords = Nothing
                      Try
                          ' What Sub Main sets before it hands its arguments on.
                          strTestInfo = "Beta 1"
                          INI.Filename = PassX.My.MyProject.Application.Info.DirectoryPath & "\settings.ini"
                          ' A run after the first makes the windows anew, as the module did for the first.
                          If wndMain Is Nothing Then
                              wndMain = New FrmMain
                              wndPasswords = New FrmPasswords
                          End If
                          wndRunPasswords = wndPasswords
                          AddHandler wndMain.Shown, Sub() evtShown.Set()
                          mthMain.Invoke(Nothing, {New String() {"PassX.exe"}.Concat(strArguments).ToArray()})
                      Finally
                          ' The process would end here; the next run must not meet this one's timers.
                          If wndRunPasswords IsNot Nothing Then wndRunPasswords.Dispose()
                          evtStopped.Set()
                      End Try
                  End Sub)
        If Not evtShown.WaitOne(30000) Then Throw New TimeoutException("PassX did not show its window.")
    End Sub

    Public Sub Start()
        Start(False)
    End Sub

    ''' <summary>
    ''' Closes every dialog that is still open and the main window, unsaved changes and all.
    ''' </summary>
    Public Sub Quit()
        If evtStopped.WaitOne(0) Then Return
        Do While Ui(Function() Application.OpenForms.Cast(Of Form)().Any(Function(f) f IsNot wndMain AndAlso f.Visible))
            Ui(Sub() Application.OpenForms.Cast(Of Form)().Last(Function(f) f IsNot wndMain AndAlso f.Visible).Close())
        Loop
        Ui(Sub()
               wndMain.bHasChanged = False
               wndMain.Close()
           End Sub)
        If Not evtStopped.WaitOne(30000) Then Throw New TimeoutException("PassX did not close.")
    End Sub

    ''' <summary>
    ''' Whether the program has ended by itself within a few seconds.
    ''' </summary>
    Public Function Stopped() As Boolean
        Return evtStopped.WaitOne(10000)
    End Function

    Public Sub Ui(ByVal actAction As Action)
        wndMain.Invoke(actAction)
    End Sub

    Public Function Ui(Of T)(ByVal fncValue As Func(Of T)) As T
        Return CType(wndMain.Invoke(fncValue), T)
    End Function

    ''' <summary>
    ''' Waits until the program's timers have brought the condition about.
    ''' </summary>
    Public Sub WaitFor(ByVal fncCondition As Func(Of Boolean))
        Dim datEnd As Date = Now.AddSeconds(10)

        Do Until Ui(fncCondition)
            If Now > datEnd Then Throw New TimeoutException("The condition did not come about.")
            Thread.Sleep(50)
        Loop
    End Sub

    ''' <summary>
    ''' Starts a call that opens a dialog; Finish waits for it to end.
    ''' </summary>
    Public Function Begin(ByVal actAction As Action) As IAsyncResult
        iarPending = wndMain.BeginInvoke(actAction)
        Return iarPending
    End Function

    Public Sub Finish(Optional ByVal iarCall As IAsyncResult = Nothing)
        wndMain.EndInvoke(If(iarCall, iarPending))
    End Sub

    ''' <summary>
    ''' Waits for a shown form of the type, opened by the call begun; Nothing if that call ended
    ''' without one.
    ''' </summary>
    Public Function Opened(ByVal tForm As Type) As Form
        Dim datEnd As Date = Now.AddSeconds(20)

        Do
            Dim frmFound As Form = Ui(Function() Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) tForm.IsInstanceOfType(f) AndAlso f.Visible))
            If frmFound IsNot Nothing Then Return frmFound
            If iarPending.IsCompleted Then Return Nothing
            Thread.Sleep(50)
        Loop While Now < datEnd

        Throw New TimeoutException("No " & tForm.Name & " was shown.")
    End Function

    Public Function Opened(Of T As Form)() As T
        Return CType(Opened(GetType(T)), T)
    End Function

    ''' <summary>
    ''' Answers the message box that the call begun shows with the button, and gives its text.
    ''' </summary>
    Public Function Answer(Optional ByVal strButton As String = "OK") As String
        Dim frmBox As Form = Opened(tMessageBox)

        If frmBox Is Nothing Then Return Nothing
        Return Ui(Function()
                      Dim btnAnswer As Button = CType(tMessageBox.GetField("buttons", INSTANCE).GetValue(frmBox), Button()).First(Function(b) b IsNot Nothing AndAlso b.Text.Replace("&", "") = strButton)
                      btnAnswer.PerformClick()
                      Return CStr(tMessageBox.GetField("msgbox_text", INSTANCE).GetValue(frmBox))
                  End Function)
    End Function

    ''' <summary>
    ''' Runs a call and gives the text of the message box it shows, answered with the button;
    ''' Nothing when it shows none.
    ''' </summary>
    Public Function Message(ByVal actAction As Action, Optional ByVal strButton As String = "OK") As String
        Begin(actAction)
        Message = Answer(strButton)
        Finish()
    End Function

    ''' <summary>
    ''' Types the filename into the file dialog that the call begun shows, and accepts it.
    ''' </summary>
    Public Sub ChooseFile(ByVal dlgFile As FileDialog, ByVal strFilename As String)
        Opened(GetType(CommonDialog).GetField("form", INSTANCE).GetValue(dlgFile).GetType())
        Ui(Sub()
               CType(GetType(FileDialog).GetField("fileNameComboBox", INSTANCE).GetValue(dlgFile), ComboBox).Text = strFilename
               CType(GetType(FileDialog).GetField("openSaveButton", INSTANCE).GetValue(dlgFile), Button).PerformClick()
           End Sub)
    End Sub

    ''' <summary>
    ''' Accepts the print dialog that the call begun shows, as its Print button does.
    ''' </summary>
    Public Sub AcceptPrint(ByVal dlgPrint As PrintDialog)
        Opened(GetType(CommonDialog).GetField("form", INSTANCE).GetValue(dlgPrint).GetType())
        Ui(Sub() CType(GetType(PrintDialog).GetField("accept_button", INSTANCE).GetValue(dlgPrint), Button).PerformClick())
    End Sub

End Module

''' <summary>
''' The tests share one program and one display, so they run one at a time.
''' </summary>
<CollectionDefinition("PassX", DisableParallelization:=True)>
Public Class PassXCollection
    Implements ICollectionFixture(Of PassXRun)
End Class

''' <summary>
''' Closes the program after the last test.
''' </summary>
Public Class PassXRun
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        Quit()
    End Sub
End Class
