' Stand-in for the feed sites, which can't be reached here: a small HTTP proxy that answers
' http://HOST/PATH with the file FOLDER/HOST/PATH, or 404 when there is none.
' Usage: FeedServer.exe FOLDER PORT (listens on 127.0.0.1:PORT)
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Public Module FeedServer

    Public Sub Main(ByVal args() As String)
        Dim listener As New TcpListener(IPAddress.Loopback, CInt(args(1)))
        listener.Start()
        Console.WriteLine("FeedServer: " & Path.GetFullPath(args(0)) & " on 127.0.0.1:" & args(1))
        Serve(listener, args(0))
    End Sub

    ''' <summary>
    ''' Answers one request a connection until the listener is stopped.
    ''' </summary>
    Public Sub Serve(ByVal listener As TcpListener, ByVal folder As String)
        While True
            Dim client As TcpClient
            Try
                client = listener.AcceptTcpClient()
            Catch ex As Exception
                Return
            End Try
            Using client
                Try
                    Answer(client.GetStream(), folder)
                Catch ex As Exception
                    Console.WriteLine(ex.Message)
                End Try
            End Using
        End While
    End Sub

    Private Sub Answer(ByVal stream As NetworkStream, ByVal folder As String)
        Dim reader As New StreamReader(stream, Encoding.ASCII)
        ' Request line: GET http://HOST/PATH HTTP/1.1, then headers up to an empty line.
        Dim requestLine As String = reader.ReadLine()
        While Not String.IsNullOrEmpty(reader.ReadLine())
        End While
        Dim body As Byte() = Nothing
        Dim uri As Uri = Nothing
        Dim parts As String() = requestLine.Split(" "c)
        If parts.Length >= 2 AndAlso Uri.TryCreate(parts(1), UriKind.Absolute, uri) Then
            Dim fileName As String = Path.Combine(folder, uri.Host, Uri.UnescapeDataString(uri.AbsolutePath.TrimStart("/"c)))
            If File.Exists(fileName) Then
                body = File.ReadAllBytes(fileName)
            End If
        End If
        Dim status As String = If(body Is Nothing, "404 Not Found", "200 OK")
        Console.WriteLine(requestLine & " " & status)
        If body Is Nothing Then body = Encoding.ASCII.GetBytes("Not Found")
        Dim head As Byte() = Encoding.ASCII.GetBytes("HTTP/1.1 " & status & vbCrLf & "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
        stream.Write(head, 0, head.Length)
        stream.Write(body, 0, body.Length)
    End Sub

End Module
