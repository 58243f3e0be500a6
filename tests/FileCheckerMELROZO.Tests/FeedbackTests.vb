Imports System.Net
Imports System.Net.Sockets

Public Class FeedbackTests

    ''' <summary>
    ''' Takes one mail on the port that app.config names and returns what it received.
    ''' </summary>
    Private Shared Function ReceiveOneMail(ByVal Listener As TcpListener) As Threading.Tasks.Task(Of String)
        Return Threading.Tasks.Task.Run(Function()
                                            Dim got As New Text.StringBuilder
                                            ' AcceptTcpClient blocks until the form connects,
                                            ' which is why the session runs inside Task.Run and
                                            ' not on the test's thread.
                                            Using client = Listener.AcceptTcpClient(), stream = client.GetStream(),
                                                  reader As New StreamReader(stream), writer As New StreamWriter(stream) With {.AutoFlush = True, .NewLine = vbCrLf}
                                                writer.WriteLine("220 localhost")
                                                Dim inData As Boolean = False
                                                Do
                                                    Dim line = reader.ReadLine()
                                                    If line Is Nothing Then Exit Do
                                                    got.AppendLine(line)
                                                    If inData Then
                                                        ' Until the lone dot, no body line is treated as a
                                                        ' command, so body text starting with DATA or QUIT
                                                        ' is not acted on.
                                                        If line = "." Then inData = False : writer.WriteLine("250 OK")
                                                    ElseIf line.StartsWith("DATA") Then
                                                        inData = True : writer.WriteLine("354 go on")
                                                    ElseIf line.StartsWith("QUIT") Then
                                                        writer.WriteLine("221 bye") : Exit Do
                                                    Else
                                                        writer.WriteLine("250 OK")
                                                    End If
                                                Loop
                                            End Using
                                            Return got.ToString
                                        End Function)
    End Function

    <Fact>
    Sub FeedbackIsMailedAsAppConfigSays()
        ' The listener starts before the form is built so the port is open when Send connects;
        ' Finally stops it even if an assertion fails.
        Dim listener As New TcpListener(IPAddress.Loopback, 2525)
        listener.Start()
        Try
            Dim mail = ReceiveOneMail(listener)
            ' The callback fills in the feedback dialog and presses Send while the dialog is still
            ' open.
            Using answers As New MessageBoxAnswerer(DialogResult.OK, Sub(d)
                                                                         DirectCast(d, frmFeedback).TextBoxMessage.Text = "The struct list needs bd%%%."
                                                                         DirectCast(d, frmFeedback).ButtonSend.PerformClick()
                                                                     End Sub), f As frmMain = NewMainForm()
                f.MenuItemUserFeedback.PerformClick()
            End Using
            ' The 10000 ms limit keeps a connection that never comes from hanging the test; Result
            ' is read only after Wait returns True.
            Assert.True(mail.Wait(10000))
            Assert.Contains("RCPT TO:<filechecker-feedback@localhost>", mail.Result)
            Assert.Contains("MAIL FROM:<filechecker@localhost>", mail.Result)
            Assert.Contains("The struct list needs bd%%%.", mail.Result)
        Finally
            listener.Stop()
        End Try
    End Sub

    <Fact>
    Sub AnEmptyMessageIsNotSent()
        ' The status is copied out inside the callback because the dialog is gone once the menu
        ' click returns.
        Dim status As String = Nothing
        Using answers As New MessageBoxAnswerer(DialogResult.OK, Sub(d)
                                                                     Dim fb = DirectCast(d, frmFeedback)
                                                                     fb.ButtonSend.PerformClick()
                                                                     status = fb.LabelStatus.Text
                                                                     ' An empty message leaves the dialog open after
                                                                     ' Send, so the callback closes it itself.
                                                                     fb.Close()
                                                                 End Sub), f As frmMain = NewMainForm()
            f.MenuItemUserFeedback.PerformClick()
        End Using
        Assert.Equal("Please write a message first.", status)
    End Sub

End Class
