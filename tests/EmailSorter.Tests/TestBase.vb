Imports System.Net
Imports System.Net.Sockets
Imports System.Text

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Gives every test a settings and learned-cache folder of its own (under the temp folder) and the
''' local name server, and drives the program's windows as a person would.
''' </summary>
Public MustInherit Class TestBase

    Shared Sub New()
        Dim home As String = Path.Combine(Path.GetTempPath(), "emailsorter-tests-" & Process.GetCurrentProcess().Id)
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", Path.Combine(home, "data"))
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Path.Combine(home, "config"))
        If Environment.GetEnvironmentVariable("EMAILSORTER_DNS") Is Nothing Then
            Environment.SetEnvironmentVariable("EMAILSORTER_DNS", "127.0.0.1:5353")
        End If
    End Sub

    Protected Shared Function WriteList(ParamArray lines() As String) As String
        ' The caller gets the path and owns the temp file.
        Dim file As String = Path.GetTempFileName()
        IO.File.WriteAllLines(file, lines)
        Return file
    End Function

    ''' <summary>
    ''' Pumps the message loop so forms, timers and their events keep running while waiting. It
    ''' checks every 10 ms and throws TimeoutException once the given seconds (60 by default) pass.
    ''' </summary>
    Protected Shared Sub PumpUntil(condition As Func(Of Boolean), Optional seconds As Integer = 60)
        Dim deadline As Date = Date.Now.AddSeconds(seconds)
        While Not condition()
            If Date.Now > deadline Then Throw New TimeoutException()
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub

    Protected Shared Function AllControls(parent As Control) As IEnumerable(Of Control)
        ' Recursive and pre-order: each control comes before its descendants.
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    ''' <summary>Runs action; each modal dialog it opens is read (its labels' texts) and then
    ''' handed to the next answer, which fills it in and closes it. Returns the texts read.</summary>
    Protected Shared Function Answering(action As Action, ParamArray answers() As Action(Of Form)) As List(Of String)
        Dim texts As New List(Of String)()
        Dim seen As New List(Of Form)()
        ' A Windows Forms timer ticks on the UI thread. A modal ShowDialog runs its own message
        ' loop, so ticks still fire while action is blocked inside it.
        Using watcher As New Timer() With {.Interval = 50}
            AddHandler watcher.Tick,
                Sub()
                    For Each dialog As Form In Application.OpenForms.Cast(Of Form)().ToList()
                        ' seen stops a dialog that is still closing from being read and answered
                        ' twice.
                        If dialog.Modal AndAlso dialog.Visible AndAlso Not seen.Contains(dialog) Then
                            seen.Add(dialog)
                            texts.Add(String.Join(" ", AllControls(dialog).OfType(Of Label)().Select(Function(l) l.Text)))
                            ' The n-th dialog gets the n-th answer; later dialogs reuse the last
                            ' one, so with 2 answers the fourth dialog gets answers(1).
                            answers(Math.Min(seen.Count, answers.Length) - 1)(dialog)
                        End If
                    Next
                End Sub
            watcher.Start()
            ' The handler only runs while action does, because leaving the Using disposes the
            ' timer.
            action()
        End Using
        Return texts
    End Function

    ''' <summary>
    ''' Setting DialogResult on a modal form closes it.
    ''' </summary>
    Protected Shared ReadOnly PressOk As Action(Of Form) = Sub(dialog) dialog.DialogResult = DialogResult.OK

    Protected Shared Function TypeAndOk(text As String) As Action(Of Form)
        Return Sub(dialog)
                   ' Fills the first TextBox in AllControls order.
                   AllControls(dialog).OfType(Of TextBox)().First().Text = text
                   dialog.DialogResult = DialogResult.OK
               End Sub
    End Function

    ''' <summary>Serves one web page on 127.0.0.1:80 until disposed.</summary>
    Protected Shared Function ServePage(body As String) As IDisposable
        Dim listener As New TcpListener(IPAddress.Loopback, 80)
        listener.Start()
        Dim serving As New Threading.Thread(
            Sub()
                Try
                    ' Connections are served one at a time. Stopping the listener makes
                    ' AcceptTcpClient throw, and the empty Catch ends the thread quietly.
                    Do
                        Using client As TcpClient = listener.AcceptTcpClient(), stream As NetworkStream = client.GetStream()
                            Dim reader As New StreamReader(stream, Encoding.ASCII)
                            ' Request headers are read up to the blank line. ReadLine's Nothing at
                            ' end of stream also equals "" in Visual Basic, so the loop ends there
                            ' too.
                            While reader.ReadLine() <> ""
                            End While
                            ' body.Length is in characters; this equals the byte count because
                            ' ASCII encoding writes one byte per character.
                            Dim reply As Byte() = Encoding.ASCII.GetBytes("HTTP/1.1 200 OK" & vbCrLf & "Content-Type: text/html" & vbCrLf &
                                "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf & body)
                            stream.Write(reply, 0, reply.Length)
                        End Using
                    Loop
                Catch
                End Try
            End Sub)
        ' A background thread does not keep the test process alive.
        serving.IsBackground = True
        serving.Start()
        ' Disposing the returned object stops the listener, which also ends the serving thread.
        Return New Stopper(listener)
    End Function

    Private Class Stopper
        Implements IDisposable
        Private ReadOnly listener As TcpListener
        Public Sub New(listener As TcpListener)
            Me.listener = listener
        End Sub
        Public Sub Dispose() Implements IDisposable.Dispose
            listener.Stop()
        End Sub
    End Class

End Class
