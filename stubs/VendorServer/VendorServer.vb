' Stand-in for the vendor's web server, on this machine only (vendor.example and
' www.connectivity-check.example point at 127.0.0.1, port 80): getdate.php answers today's date as
' yyyy-MM-dd, latestver.txt the text of the version file (the first argument, by default
' stubs/latestver.txt), and any other path an empty 200 reply.
Imports System.IO
Imports System.Net
Imports System.Text

Module VendorServer
    Sub Main(ByVal args() As String)
        Dim versionFile As String = If(args.Length > 0, args(0), "latestver.txt")
        Dim listener As New HttpListener()
        For Each host As String In {"vendor.example", "www.connectivity-check.example", "127.0.0.1"}
            listener.Prefixes.Add("http://" & host & ":80/")
        Next
        listener.Start()
        Console.WriteLine("Vendor server stand-in listening on 127.0.0.1:80")
        Do
            Dim ctx As HttpListenerContext = listener.GetContext()
            Dim reply As String = String.Empty
            Dim path As String = ctx.Request.Url.AbsolutePath.ToLower()
            If path.EndsWith("/getdate.php") Then
                reply = Date.Now.ToString("yyyy-MM-dd")
            ElseIf path.EndsWith("/latestver.txt") Then
                reply = File.ReadAllText(versionFile).Trim()
            End If
            Dim data As Byte() = Encoding.UTF8.GetBytes(reply)
            ctx.Response.StatusCode = 200
            ctx.Response.ContentLength64 = data.Length
            ctx.Response.OutputStream.Write(data, 0, data.Length)
            ctx.Response.Close()
        Loop
    End Sub
End Module
