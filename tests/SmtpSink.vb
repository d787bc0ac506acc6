Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' Test helper: a small SMTP receiver on a port of a loopback address that keeps every message it is sent.
''' </summary>
Public Class SmtpSink
    Implements IDisposable

    ''' <summary>
    ''' Started in the constructor and stopped in Dispose; its blocking accept drives the background
    ''' loop in Serve.
    ''' </summary>
    Private ReadOnly listener As TcpListener
    ''' <summary>
    ''' Each entry is the body of one DATA command, with lines joined by newlines; the server thread
    ''' adds under SyncLock on this list, so readers on other threads should lock it too.
    ''' </summary>
    Public ReadOnly Messages As New List(Of String)

    Public Sub New(ByVal address As String, ByVal port As Integer)
        listener = New TcpListener(IPAddress.Parse(address), port)
        listener.Start()
        ' A background thread does not keep the process alive.
        Dim t As New Threading.Thread(AddressOf Serve) With {.IsBackground = True}
        t.Start()
    End Sub

    Private Sub Serve()
        Try
            Do
                ' Only one client is served at a time; later connections wait until this one sends
                ' QUIT or closes.
                Using client = listener.AcceptTcpClient(), stream = client.GetStream(),
                      reader As New StreamReader(stream), writer As New StreamWriter(stream)
                    writer.AutoFlush = True
                    writer.Write("220 sink" & vbCrLf)
                    Dim line = reader.ReadLine()
                    Do While line IsNot Nothing
                        ' Only the text before the first space is compared, case-insensitively, so
                        ' "mail FROM:<a>" yields "MAIL".
                        Dim verb = line.Split(" "c)(0).ToUpperInvariant()
                        If verb = "DATA" Then
                            writer.Write("354 go" & vbCrLf)
                            Dim data As New Text.StringBuilder
                            line = reader.ReadLine()
                            ' A line of just "." ends the body, and the "." is not stored.
                            Do While line IsNot Nothing AndAlso line <> "."
                                data.AppendLine(line)
                                line = reader.ReadLine()
                            Loop
                            SyncLock Messages
                                Messages.Add(data.ToString())
                            End SyncLock
                            writer.Write("250 ok" & vbCrLf)
                        ElseIf verb = "QUIT" Then
                            writer.Write("221 bye" & vbCrLf)
                            ' This leaves only the inner loop, so the connection closes and the
                            ' next is accepted.
                            Exit Do
                        Else
                            writer.Write("250 ok" & vbCrLf)
                        End If
                        line = reader.ReadLine()
                    Loop
                End Using
            Loop
        Catch ex As Exception
        End Try
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Stopping makes the blocked accept throw, which ends Serve through its catch.
        listener.Stop()
    End Sub
End Class
