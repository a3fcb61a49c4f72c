' Stand-in for the update server www.valretia.com: serves the files of a folder on a loopback
' port, by the path of each request, to programs that reach it as their HTTP proxy.
' Usage: UpdateServer.exe FOLDER PORT

Module modUpdateServer

    Sub Main(ByVal strArguments As String())
        Serve(strArguments(0), CInt(strArguments(1)))
    End Sub

    ''' <summary>
    ''' Answers requests until the process ends: the file under strFolder at the request's path, or
    ''' 404 when there is none.
    ''' </summary>
    Public Sub Serve(ByVal strFolder As String, ByVal intPort As Integer)
        Dim hlServer As New HttpListener

        hlServer.Prefixes.Add("http://*:" & intPort & "/")
        hlServer.Start()
        Console.WriteLine("Serving " & strFolder & " on port " & intPort)

        Do
            Dim hlContext As HttpListenerContext = hlServer.GetContext()
            Dim strFile As String = Path.Combine(strFolder, Uri.UnescapeDataString(hlContext.Request.Url.AbsolutePath.TrimStart("/"c)))

            If File.Exists(strFile) Then
                Dim bytFile As Byte() = File.ReadAllBytes(strFile)

                hlContext.Response.ContentLength64 = bytFile.Length
                hlContext.Response.OutputStream.Write(bytFile, 0, bytFile.Length)
            Else
                hlContext.Response.StatusCode = 404
            End If

            hlContext.Response.Close()
        Loop
    End Sub

End Module
