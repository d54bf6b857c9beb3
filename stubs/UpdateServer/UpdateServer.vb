' Stand-in for the maker's download server, which can't be had here. It listens on 127.0.0.1 only
' and serves the files of one folder by the file name of the request path; "/" answers 200, so the
' update dialog's connection probe succeeds when http_proxy points at this server.
' Start: mono UpdateServer.exe [port [folder]]; the defaults are 8088 and the folder "files"
' beside the program.
Public Module UpdateServer

    Public Sub Main(ByVal args As String())
        Dim iPort As Integer = If(args.Length > 0, CInt(args(0)), 8088)
        Dim sFolder As String = If(args.Length > 1, args(1), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "files"))
        Dim oListener As New TcpListener(IPAddress.Loopback, iPort)
        oListener.Start()
        Console.WriteLine("Serving " & sFolder & " on 127.0.0.1:" & iPort)
        Do
            Using oClient As TcpClient = oListener.AcceptTcpClient()
                Try
                    Answer(oClient.GetStream(), sFolder)
                Catch ex As IOException
                End Try
            End Using
        Loop
    End Sub

    ''' <summary>
    ''' Takes the request line in plain form ("GET /x HTTP/1.1") and in proxy form
    ''' ("GET http://host/x HTTP/1.1"), skips the headers and sends the file, or 404.
    ''' </summary>
    Private Sub Answer(ByVal oStream As NetworkStream, ByVal sFolder As String)
        Dim oReader As New StreamReader(oStream, Encoding.ASCII)
        Dim lPara As String() = (oReader.ReadLine() & "  ").Split(" "c)
        Do While oReader.ReadLine() <> ""
        Loop
        Dim sTarget As String = lPara(1)
        If sTarget.Contains("://") Then sTarget = New Uri(sTarget).AbsolutePath
        Dim sName As String = Uri.UnescapeDataString(sTarget.Split("?"c)(0))
        sName = sName.Substring(sName.LastIndexOf("/") + 1)
        Dim sFile As String = Path.Combine(sFolder, sName)
        Dim aBody As Byte() = {}, sStatus As String = "200 OK"
        If sName.Length > 0 Then
            If File.Exists(sFile) Then aBody = File.ReadAllBytes(sFile) Else sStatus = "404 Not Found"
        End If
        Console.WriteLine(lPara(0) & " " & lPara(1) & " -> " & sStatus)
        Dim aHead As Byte() = Encoding.ASCII.GetBytes("HTTP/1.1 " & sStatus & vbCrLf & "Content-Length: " & aBody.Length & vbCrLf &
                                                      "Content-Type: application/octet-stream" & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
        oStream.Write(aHead, 0, aHead.Length)
        oStream.Write(aBody, 0, aBody.Length)
    End Sub

End Module
