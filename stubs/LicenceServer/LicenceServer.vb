' Stand-in for the vendor's licence server: answers every licence request with INVALID, so no
' key is ever confirmed. Usage: mono LicenceServer.exe [prefix], default http://127.0.0.1:8765/licence/
Imports System
Imports System.Net
Imports System.Text

Module LicenceServer
    Sub Main(args As String())
        Dim listener As New HttpListener()
        listener.Prefixes.Add(If(args.Length > 0, args(0), "http://127.0.0.1:8765/licence/"))
        listener.Start()
        Do
            Dim context As HttpListenerContext = listener.GetContext()
            Dim answer As Byte() = Encoding.ASCII.GetBytes("INVALID")
            context.Response.OutputStream.Write(answer, 0, answer.Length)
            context.Response.Close()
        Loop
    End Sub
End Module
