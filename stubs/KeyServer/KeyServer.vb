' Stand-in for the vendor's key server, which can't be had here. It listens on 127.0.0.1 and
' answers every request with "404 Not Found" and an empty body: it never hands out a key.
' Usage: mono KeyServer.exe PORT, then run the program with http_proxy=http://127.0.0.1:PORT.
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Public Module KeyServer

    Public Sub Main(ByVal args As String())
        Serve(Listen(CInt(args(0))))
    End Sub

    ''' <summary>Starts listening on 127.0.0.1; port 0 takes any free port.</summary>
    Public Function Listen(ByVal port As Integer) As TcpListener
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Return listener
    End Function

    ''' <summary>Reads each request up to the end of its headers and refuses it.</summary>
    Public Sub Serve(ByVal listener As TcpListener)
        Dim answer As Byte() = Encoding.ASCII.GetBytes("HTTP/1.1 404 Not Found" & vbCrLf & "Content-Length: 0" & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
        Do
            Using client As TcpClient = listener.AcceptTcpClient()
                Dim stream As NetworkStream = client.GetStream()
                Dim request As New StringBuilder
                Dim buffer(4095) As Byte
                Do
                    Dim count As Integer = stream.Read(buffer, 0, buffer.Length)
                    If count = 0 Then Exit Do
                    request.Append(Encoding.ASCII.GetString(buffer, 0, count))
                Loop Until request.ToString().Contains(vbCrLf & vbCrLf)
                stream.Write(answer, 0, answer.Length)
            End Using
        Loop
    End Sub
End Module
