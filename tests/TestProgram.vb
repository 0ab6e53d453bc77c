Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading

' The program has one default instance and one UI thread: tests must not run in parallel.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program once per test run as its users do: working directory = src/, the main form
''' is the VB default instance My.Forms.MainForm, run by Application.Run on its own STA thread; the
''' licence dialog is answered with an empty entry, so Print stays disabled.
''' </summary>
Public Module TestProgram

    ' Modal windows other than the main form (MsgBox, dialogs) are closed by a watcher with
    ' DialogAnswer (OK counts as Yes where a message box has no OK); their texts are recorded,
    ' and so are exceptions of event handlers that WinForms dispatches ("Exception: ...").
    Public Property DialogAnswer As DialogResult = DialogResult.OK
    Public ReadOnly Property Dialogs As New List(Of String)

    Private ReadOnly StartLock As New Object
    Private ui As Thread
    Private marshal As Control
    Private ready As ManualResetEvent
    Private closing As Boolean
    Private uiError As Exception
    Private startForm As Form
    Private runDone As ManualResetEvent
    Private ReadOnly Seen As New HashSet(Of Form)
    Private ReadOnly Handled As New HashSet(Of Form)
    Private configBackup As Byte()

    ''' <summary>Runs body on the UI thread with the newest open main window and waits. A body
    ''' that restarts the program (New, norm menu) returns once the new main window is shown.
    ''' Exceptions are rethrown here.</summary>
    Sub Run(body As Action(Of MainForm))
        Run(Of Object)(Function(f)
                           body(f)
                           Return Nothing
                       End Function)
    End Sub

    Function Run(Of T)(body As Func(Of MainForm, T)) As T
        Start()
        Dim result As T
        Dim err As Exception = Nothing
        Dim done As New ManualResetEvent(False)
        marshal.BeginInvoke(New Action(Sub()
                                           Dialogs.Clear()
                                           runDone = done
                                           startForm = Current()
                                           Try
                                               If startForm IsNot Nothing Then result = body(CType(startForm, MainForm))
                                           Catch ex As Exception
                                               err = ex
                                           End Try
                                           done.Set()
                                       End Sub))
        Dim waited As Diagnostics.Stopwatch = Diagnostics.Stopwatch.StartNew()
        Do Until done.WaitOne(100)
            If Not ui.IsAlive Then Exit Do
            If waited.Elapsed > TimeSpan.FromMinutes(5) Then Throw New TimeoutException("UI thread did not finish the test body")
        Loop
        ' A program still quitting (Quit menu) has no main window left, or has ended: start anew.
        If Not done.WaitOne(0) OrElse startForm Is Nothing Then
            closing = True
            Return Run(body)
        End If
        If err IsNot Nothing Then ExceptionDispatchInfo.Capture(err).Throw()
        Return result
    End Function

    ''' <summary>The newest visible main window (a restart hides the old one).</summary>
    Private Function Current() As Form
        Dim f As Form = Nothing
        For Each o As Form In Application.OpenForms
            If TypeOf o Is MainForm AndAlso o.Visible AndAlso Not o.IsDisposed Then f = o
        Next
        Return f
    End Function

    Private Sub Start()
        SyncLock StartLock
            If ui IsNot Nothing AndAlso closing Then
                ' A program that never ends would hold up the whole run here without a word.
                If Not ui.Join(TimeSpan.FromMinutes(1)) Then Throw New TimeoutException("the program did not end")
                ui = Nothing
            End If
            If ui IsNot Nothing Then Return

            Dim dir As New IO.DirectoryInfo(IO.Path.GetDirectoryName(New Uri(GetType(TestProgram).Assembly.CodeBase).LocalPath))
            Do Until IO.Directory.Exists(IO.Path.Combine(dir.FullName, "src", "userdata"))
                dir = dir.Parent
            Loop
            Environment.CurrentDirectory = IO.Path.Combine(dir.FullName, "src")
            ' Restarts and Quit write config.xml: the run leaves it as it found it.
            If configBackup Is Nothing Then
                Dim config As String = IO.Path.Combine(Environment.CurrentDirectory, "userdata", "config.xml")
                configBackup = IO.File.ReadAllBytes(config)
                AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() IO.File.WriteAllBytes(config, configBackup)
            End If

            closing = False
            uiError = Nothing
            ready = New ManualResetEvent(False)
            ui = New Thread(AddressOf UiMain)
            ui.SetApartmentState(ApartmentState.STA)
            ui.IsBackground = True
            ui.Start()
            If Not ready.WaitOne(TimeSpan.FromMinutes(3)) Then Throw New TimeoutException("main window did not appear")
            If uiError IsNot Nothing Then ExceptionDispatchInfo.Capture(uiError).Throw()
        End SyncLock
    End Sub

    Private Sub UiMain()
        Try
            ' An exception in an event handler that WinForms dispatches (e.g. Paint) is noted here
            ' in place of the error dialog; one thrown by the body itself is rethrown by Run.
            Application.SetUnhandledExceptionMode(UnhandledExceptionMode.CatchException)
            AddHandler Application.ThreadException, Sub(s, e) Dialogs.Add("Exception: " & e.Exception.ToString())
            marshal = New Control()
            marshal.CreateControl()
            Dim watcher As New System.Windows.Forms.Timer With {.Interval = 100}
            AddHandler watcher.Tick, AddressOf Watch
            watcher.Start()

            Dim form As MainForm = Global.BradaVan.Hbv.My.MyProject.Forms.MainForm
            AddHandler form.Shown, Sub() ready.Set()
            AddHandler form.Disposed, Sub() closing = True
            Seen.Add(form)
            Application.Run(form)
        Catch ex As Exception
            uiError = ex
        End Try
        closing = True
        ready.Set()
    End Sub

    ''' <summary>Closes modal windows other than main windows, and notes new main windows.</summary>
    Private Sub Watch(sender As Object, e As EventArgs)
        ' A file dialog shows the same window each time it opens.
        Handled.RemoveWhere(Function(h) Not h.Visible)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If TypeOf f Is MainForm Then
                If Seen.Add(f) Then AddHandler f.Shown, Sub() If f IsNot startForm AndAlso runDone IsNot Nothing Then runDone.Set()
            ElseIf f.Visible AndAlso f.Modal AndAlso Handled.Add(f) Then
                Dialogs.Add(TextOf(f))
                Dim answer As DialogResult = DialogAnswer
                Dim buttons As FieldInfo = f.GetType().GetField("msgbox_buttons", BindingFlags.NonPublic Or BindingFlags.Instance)
                If answer = DialogResult.OK AndAlso buttons IsNot Nothing AndAlso
                   CType(buttons.GetValue(f), MessageBoxButtons) >= MessageBoxButtons.YesNoCancel AndAlso
                   CType(buttons.GetValue(f), MessageBoxButtons) <= MessageBoxButtons.YesNo Then answer = DialogResult.Yes
                If answer = DialogResult.OK AndAlso f.AcceptButton IsNot Nothing AndAlso f.GetType().DeclaringType Is GetType(CommonDialog) Then
                    ' A file dialog takes its preset FileName only through its own OK button.
                    f.BeginInvoke(New Action(AddressOf f.AcceptButton.PerformClick))
                Else
                    f.DialogResult = answer
                End If
            End If
        Next
    End Sub

    ''' <summary>Title and texts of a window (Mono draws a message box text without a control).</summary>
    Private Function TextOf(f As Form) As String
        Dim texts As New List(Of String) From {f.Text}
        Dim msg As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        If msg IsNot Nothing Then texts.Add(CStr(msg.GetValue(f)))
        Dim pending As New Stack(Of Control)(f.Controls.Cast(Of Control))
        While pending.Count > 0
            Dim c As Control = pending.Pop()
            If Not String.IsNullOrEmpty(c.Text) Then texts.Add(c.Text)
            If TypeOf c Is DataGridView Then texts.AddRange(From r As DataGridViewRow In CType(c, DataGridView).Rows, cell As DataGridViewCell In r.Cells Select CStr(cell.FormattedValue))
            For Each child As Control In c.Controls
                pending.Push(child)
            Next
        End While
        Return String.Join(Environment.NewLine, texts)
    End Function

End Module
