Imports System.Net
Imports System.Net.Sockets

''' <summary>A plain SMTP listener on localhost:25 that keeps each mail it is given.</summary>
Public Class SmtpListener
    Implements IDisposable
    ''' <summary>
    ''' Binds loopback port 25, since the tests point the program's mail host at localhost.
    ''' </summary>
    Private ReadOnly listener As New TcpListener(IPAddress.Loopback, 25)
    ''' <summary>
    ''' A concurrent queue, because mails are added on the listener thread and read on the test
    ''' thread.
    ''' </summary>
    Public ReadOnly Mails As New Concurrent.ConcurrentQueue(Of String)

    Public Sub New()
        listener.Start()
        ' A background thread, so a listener still blocked in AcceptTcpClient does not keep the
        ' test process alive.
        Dim t As New Threading.Thread(AddressOf Serve) With {.IsBackground = True}
        t.Start()
    End Sub

    Private Sub Serve()
        Try
            Do
                ' Clients are served one at a time. Every command but QUIT gets 250, and after
                ' DATA the lines up to a lone dot are joined with LF, since ReadLine drops the
                ' CRLF.
                Using client As TcpClient = listener.AcceptTcpClient(), stream As NetworkStream = client.GetStream(),
                      reader As New StreamReader(stream), writer As New StreamWriter(stream) With {.AutoFlush = True, .NewLine = vbCrLf}
                    writer.WriteLine("220 localhost ready")
                    Dim line As String = reader.ReadLine()
                    Do While line IsNot Nothing AndAlso Not line.StartsWith("QUIT", StringComparison.OrdinalIgnoreCase)
                        If line.StartsWith("DATA", StringComparison.OrdinalIgnoreCase) Then
                            writer.WriteLine("354 go on")
                            Dim mail As New Text.StringBuilder
                            line = reader.ReadLine()
                            Do While line IsNot Nothing AndAlso line <> "."
                                mail.Append(line).Append(vbLf)
                                line = reader.ReadLine()
                            Loop
                            Mails.Enqueue(mail.ToString())
                        End If
                        writer.WriteLine("250 ok")
                        line = reader.ReadLine()
                    Loop
                    writer.WriteLine("221 bye")
                End Using
            Loop
        Catch ex As Exception
            ' the listener was stopped
        End Try
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Stop makes the blocked AcceptTcpClient throw, and the catch in Serve ends the loop.
        listener.Stop()
    End Sub
End Class
