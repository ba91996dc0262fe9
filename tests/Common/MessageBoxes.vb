Imports System.Reflection
Imports System.Threading

Namespace Common
    ''' <summary>
    ''' Under Mono, MsgBox and MessageBox are real forms listed in Application.OpenForms. A watcher records the
    ''' text of each one that opens while it runs and closes it, so a path that ends in a message can be asserted.
    ''' </summary>
    Public Class MessageBoxWatcher
        Implements IDisposable

        Public ReadOnly Texts As New List(Of String)
        Private ReadOnly seen As New HashSet(Of Form)
        Private running As Boolean = True
        Private ReadOnly worker As Thread

        Public Sub New()
            worker = New Thread(AddressOf Watch) With {.IsBackground = True}
            worker.Start()
        End Sub

        Private Sub Watch()
            Dim textField = GetType(Form).Assembly.GetType("System.Windows.Forms.MessageBox+MessageBoxForm") _
                .GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            While running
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
                        f.BeginInvoke(New MethodInvoker(AddressOf f.Close))
                    End If
                Next
                Thread.Sleep(50)
            End While
        End Sub

        ''' <summary>Waits until at least count messages were shown; pumps this thread's messages meanwhile.</summary>
        Public Function WaitFor(count As Integer, Optional timeoutMs As Integer = 20000) As Boolean
            Dim limit = Date.Now.AddMilliseconds(timeoutMs)
            While Date.Now < limit
                SyncLock Texts
                    If Texts.Count >= count Then Return True
                End SyncLock
                Application.DoEvents()
                Thread.Sleep(50)
            End While
            Return False
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            running = False
            worker.Join()
        End Sub
    End Class
End Namespace
