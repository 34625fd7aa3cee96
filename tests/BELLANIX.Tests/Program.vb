<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program once, as its users do (My.Application with frmTarifa as main form), on its own
''' UI thread, and lets the tests act on it there. Dialogs the program opens are answered by the
''' actions a test queues with Answer; any other dialog is recorded and closed.
''' </summary>
Public Module Program
    Private uiThread As Thread
    Private ReadOnly ready As New ManualResetEvent(False)
    Private ReadOnly answers As New List(Of KeyValuePair(Of Type, Action(Of Form)))
    Private ReadOnly handled As New HashSet(Of Form)
    ''' <summary>Text of every message box (frmMsg, frmSiNo) closed without an answer queued.</summary>
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>Exceptions thrown by what Later ran.</summary>
    Private ReadOnly errors As New List(Of Exception)

    ''' <summary>The program's main window (default instances belong to the UI thread, so it is kept here).</summary>
    Public Main As frmTarifa

    ''' <summary>This run's own folder for the files the tests write, apart from any other run's.</summary>
    Private ReadOnly folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "bellanix-tests-" & Process.GetCurrentProcess().Id)).FullName

    ''' <summary>The path of a file named name in this run's folder.</summary>
    Public Function TempFile(ByVal name As String) As String
        Return Path.Combine(folder, name)
    End Function

    ''' <summary>Starts the program if it is not running yet.</summary>
    Public Sub Start()
        If uiThread IsNot Nothing Then Exit Sub
        ' The run's folder goes when the tests end (their domain unloads, or the process exits).
        Dim clean As EventHandler = Sub() If Directory.Exists(folder) Then Directory.Delete(folder, True)
        AddHandler AppDomain.CurrentDomain.DomainUnload, clean
        AddHandler AppDomain.CurrentDomain.ProcessExit, clean
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("it-IT")
        Directory.SetCurrentDirectory(AppDomain.CurrentDomain.BaseDirectory)
        uiThread = New Thread(
            Sub()
                Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("it-IT")
                Dim timer As New Windows.Forms.Timer With {.Interval = 50}
                AddHandler timer.Tick, AddressOf AnswerDialogs
                timer.Start()
                Dim f = Global.BELLANIX.My.MyProject.Forms.frmTarifa
                AddHandler f.Shown,
                    Sub()
                        Main = f
                        ready.Set()
                    End Sub
                Global.BELLANIX.My.MyProject.Application.Run(New String() {})
            End Sub)
        uiThread.SetApartmentState(ApartmentState.STA)
        uiThread.IsBackground = True
        uiThread.Start()
        If Not ready.WaitOne(60000) Then Throw New TimeoutException("the program did not start")
    End Sub

    ''' <summary>Runs action on the UI thread and waits for it, dialogs included.</summary>
    Public Sub [Do](ByVal action As Action)
        Start()
        Dim failure As Exception = Nothing
        Main.Invoke(New MethodInvoker(
            Sub()
                Try
                    action()
                Catch ex As Exception
                    failure = ex
                End Try
            End Sub))
        ' What the action left queued (a command the program defers with BeginInvoke) runs first,
        ' its dialogs answered and closed, before the test goes on.
        Dim aperto = Main.InvokeRequired
        Do While aperto
            Main.Invoke(New MethodInvoker(Sub() aperto = Application.OpenForms.Cast(Of Form).Any(Function(f) f.Visible AndAlso f.Modal)))
            If aperto Then Thread.Sleep(20)
        Loop
        If failure Is Nothing AndAlso errors.Count > 0 Then failure = errors(0) : errors.Clear()
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' <summary>Runs a command of the program's command language, as the menus do.</summary>
    Public Sub Macro(ByVal command As String)
        [Do](Sub() Esegui_macro(command))
    End Sub

    ''' <summary>The next dialog of type T that opens gets this action (fill it, then click OK).</summary>
    Public Sub Answer(Of T As Form)(ByVal action As Action(Of T))
        SyncLock answers
            answers.Add(New KeyValuePair(Of Type, Action(Of Form))(GetType(T), Sub(f) action(DirectCast(f, T))))
        End SyncLock
    End Sub

    ''' <summary>The next time this file dialog opens, the user types name and confirms (Mono's own dialog).</summary>
    Public Sub AnswerFile(ByVal dialog As FileDialog, ByVal name As String)
        Dim campo = Function(n As String) GetType(FileDialog).GetField(n, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog)
        SyncLock answers
            answers.Add(New KeyValuePair(Of Type, Action(Of Form))(GetType(CommonDialog).GetField("form", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog).GetType(),
                                                                 Sub(f)
                                                                     CType(campo("fileNameComboBox"), ComboBox).Text = name
                                                                     CType(campo("openSaveButton"), Button).PerformClick()
                                                                 End Sub))
        End SyncLock
    End Sub

    ''' <summary>
    ''' Runs action on the dialog's thread after this tick (once the dialog is shown). An exception
    ''' it throws closes the dialog and fails the test, where the dialog would stay open.
    ''' </summary>
    Public Sub Later(ByVal dialog As Form, ByVal action As Action)
        dialog.BeginInvoke(New MethodInvoker(
            Sub()
                Try
                    action()
                Catch ex As Exception
                    errors.Add(ex)
                    dialog.Close()
                End Try
            End Sub))
    End Sub

    ''' <summary>Clicks a control as the user does (its Click event).</summary>
    Public Sub Click(ByVal c As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, New Object() {EventArgs.Empty})
    End Sub

    Private Sub AnswerDialogs(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Visible OrElse Not f.Modal OrElse handled.Contains(f) Then Continue For
            Dim action As Action(Of Form) = Nothing
            SyncLock answers
                Dim i = answers.FindIndex(Function(a) a.Key Is f.GetType())
                If i >= 0 Then action = answers(i).Value : answers.RemoveAt(i)
            End SyncLock
            handled.Add(f)
            AddHandler f.VisibleChanged, Sub() handled.Remove(f)
            If action IsNot Nothing Then
                ' After this tick, so that dialogs the action opens are answered or recorded too.
                f.BeginInvoke(action, f)
            Else
                Dim label = f.Controls.Find("Label1", True).FirstOrDefault()
                Messages.Add(f.GetType().Name & ": " & If(label Is Nothing, "", label.Text))
                f.Close()
            End If
        Next
    End Sub
End Module

''' <summary>
''' This assembly run as a program, in a process of its own, for the job that ends the process: it
''' modifies the job, then Lavoro > Fine answered yes, which ends the process with 0. It ends with 3
''' only if the program went on instead.
''' </summary>
Public Module ChildProcess
    Public Function Main() As Integer
        GiudizialiTest.Crea()
        StatementsTest.Rispondi(True)
        Program.Do(Sub() Program.Main.FineToolStripMenuItem.PerformClick())
        Return 3
    End Function

    ''' <summary>Runs Main in a new process with the same runtime; gives its exit code.</summary>
    Public Function Run() As Integer
        Dim p = Process.Start(New ProcessStartInfo(Process.GetCurrentProcess().MainModule.FileName, """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "BELLANIX.Tests.exe") & """") With {.UseShellExecute = False})
        If Not p.WaitForExit(120000) Then p.Kill() : Return -1
        Return p.ExitCode
    End Function
End Module
