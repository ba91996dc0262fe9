Imports System.IO
Imports System.Reflection
Imports System.Threading

Namespace Common
    ''' <summary>
    ''' Under Mono, MsgBox and MessageBox are real forms listed in Application.OpenForms. A watcher records the
    ''' text of each one that opens while it runs and closes it, so a path that ends in a message can be asserted.
    ''' Settled waits until the path has ended: no thread it started still running, no message it showed still open.
    ''' </summary>
    Public Class MessageBoxWatcher
        Implements IDisposable

        Public ReadOnly Texts As New List(Of String)
        Private ReadOnly seen As New HashSet(Of Form)
        Private ReadOnly open As New List(Of Form) ' seen, or handed in by CloseUntilGone, and not yet gone
        Private running As Boolean = True
        Private ReadOnly worker As Thread
        Private ReadOnly pathWorkers As Workers

        Public Sub New()
            worker = New Thread(AddressOf Watch) With {.IsBackground = True}
            worker.Start()
            pathWorkers = New Workers() ' after the watcher's own thread, which is not the path's
        End Sub

        Private Sub Watch()
            Dim textField = GetType(Form).Assembly.GetType("System.Windows.Forms.MessageBox+MessageBoxForm") _
                .GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            Dim limit = Date.MaxValue
            Do
                Dim stopping = Not running
                If stopping AndAlso limit = Date.MaxValue Then limit = Date.Now.AddSeconds(20)
                Dim forms As New List(Of Form)
                Try
                    For Each f As Form In Application.OpenForms
                        forms.Add(f)
                    Next
                Catch ex As InvalidOperationException
                End Try
                For Each f In forms
                    If f.GetType().Name = "MessageBoxForm" AndAlso f.IsHandleCreated AndAlso f.Visible AndAlso seen.Add(f) Then
                        SyncLock Texts
                            Texts.Add(CStr(textField.GetValue(f)))
                        End SyncLock
                        CloseUntilGone(f)
                    End If
                Next
                SyncLock open
                    open.RemoveAll(Function(f) f.IsDisposed OrElse Not f.Visible)
                    ' Asked again on each pass until it is gone, on the thread that owns it: Mono ignores a Close while
                    ' the window is disabled by another thread's modal loop or another modal window is active; then it
                    ' is answered as closing it answers (Cancel), which ends its modal loop all the same.
                    For Each f In open
                        Try
                            f.BeginInvoke(New MethodInvoker(Sub()
                                                                If f.IsDisposed OrElse Not f.Visible Then Return
                                                                f.Close()
                                                                If Not f.IsDisposed AndAlso f.Visible Then f.DialogResult = DialogResult.Cancel
                                                            End Sub))
                        Catch ex As Exception ' gone meanwhile
                        End Try
                    Next
                    If stopping AndAlso (open.Count = 0 OrElse Date.Now > limit) Then Exit Do
                End SyncLock
                Thread.Sleep(50)
            Loop
        End Sub

        ''' <summary>Closes a window of the path as the messages are closed: on its own thread, until it is gone.</summary>
        Public Sub CloseUntilGone(window As Form)
            SyncLock open
                open.Add(window)
            End SyncLock
        End Sub

        ''' <summary>Waits until at least count messages were shown; pumps this thread's messages meanwhile.</summary>
        Public Function WaitFor(count As Integer, Optional timeoutMs As Integer = 20000) As Boolean
            Return Workers.Until(Function()
                                     SyncLock Texts
                                         Return Texts.Count >= count
                                     End SyncLock
                                 End Function, timeoutMs)
        End Function

        ''' <summary>Waits until no thread started since the watcher began is running and no window it closes is open.</summary>
        Public Function Settled(Optional timeoutMs As Integer = 20000) As Boolean
            Return Workers.Until(Function()
                                     SyncLock open
                                         If open.Count > 0 Then Return False
                                     End SyncLock
                                     Return Not pathWorkers.Running()
                                 End Function, timeoutMs)
        End Function

        ''' <summary>Waits for the path to settle, then stops once every window it closes is gone.</summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            Settled()
            running = False
            worker.Join()
        End Sub
    End Class

    ''' <summary>
    ''' The threads a test's path starts (the licence classes show their messages and dialogs from their own). A new
    ''' thread takes the name of the thread that starts it and the runtime names its own (pool, timer, collector), so
    ''' the threads named as the one that made this, and new since, are the path's.
    ''' </summary>
    Public Class Workers
        Private ReadOnly name As String = File.ReadAllText("/proc/thread-self/comm")
        Private ReadOnly before As New HashSet(Of String)(Directory.GetDirectories("/proc/self/task"))

        Public Function Running() As Boolean
            Return Directory.GetDirectories("/proc/self/task").Any(Function(t) Not before.Contains(t) AndAlso TaskName(t) = name)
        End Function

        ''' <summary>Waits until none of them is running; pumps this thread's messages meanwhile.</summary>
        Public Function Ended(Optional timeoutMs As Integer = 20000) As Boolean
            Return Until(Function() Not Running(), timeoutMs)
        End Function

        Private Shared Function TaskName(task As String) As String
            Try
                Return File.ReadAllText(task & "/comm")
            Catch ex As IOException ' ended meanwhile
                Return ""
            End Try
        End Function

        ''' <summary>Waits until the condition holds, pumping this thread's messages (a worker may wait on one of its
        ''' windows); False once the time is up.</summary>
        Public Shared Function Until(condition As Func(Of Boolean), timeoutMs As Integer) As Boolean
            Dim limit = Date.Now.AddMilliseconds(timeoutMs)
            While Date.Now < limit
                If condition() Then Return True
                Application.DoEvents()
                Thread.Sleep(50)
            End While
            Return condition()
        End Function
    End Class
End Namespace
