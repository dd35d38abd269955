' Stand-in for the vendor's update server: a small HTTP server on 127.0.0.1 that the program reaches
' through http_proxy. It answers GET http://www.plotmanager.example/downloads/evderen_plotmanager.version
' (the absolute address a proxy receives) with the version file, read anew for every request;
' anything else gets 404.
' Aufruf: mono UpdateServer.exe [Port, 8089] [Versionsdatei, evderen_plotmanager.version im Projektordner]
Module UpdateServer

    Const Adresse As String = "http://www.plotmanager.example/downloads/evderen_plotmanager.version"

    Sub Main(ByVal args() As String)
        Dim Port As Integer = If(args.Length > 0, CInt(args(0)), 8089)
        Dim VersionFile As String = If(args.Length > 1, args(1), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "evderen_plotmanager.version"))
        Dim Server As New TcpListener(IPAddress.Loopback, Port)
        Server.Start()
        Console.WriteLine("UpdateServer 127.0.0.1:" & Port & " " & Path.GetFullPath(VersionFile))
        Do
            Using Client As TcpClient = Server.AcceptTcpClient()
                Try
                    Dim Stream As NetworkStream = Client.GetStream()
                    Dim Reader As New StreamReader(Stream, Text.Encoding.ASCII)
                    Dim Anfrage() As String = Split(Reader.ReadLine(), " ")
                    Do While Reader.ReadLine() <> ""
                    Loop
                    Dim Status As String = "404 Not Found"
                    Dim Inhalt() As Byte = Text.Encoding.ASCII.GetBytes("Not Found")
                    If Anfrage.Length = 3 AndAlso Anfrage(0) = "GET" AndAlso Anfrage(1) = Adresse Then
                        Status = "200 OK"
                        Inhalt = File.ReadAllBytes(VersionFile)
                    End If
                    Console.WriteLine(Join(Anfrage, " ") & " -> " & Status)
                    Dim Kopf() As Byte = Text.Encoding.ASCII.GetBytes("HTTP/1.1 " & Status & vbCrLf & "Content-Type: text/plain" & vbCrLf & _
                                                                       "Content-Length: " & Inhalt.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                    Stream.Write(Kopf, 0, Kopf.Length)
                    Stream.Write(Inhalt, 0, Inhalt.Length)
                Catch ex As Exception
                    Console.WriteLine(ex.Message)
                End Try
            End Using
        Loop
    End Sub

End Module
