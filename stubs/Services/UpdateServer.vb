' Stand-in of the update web server (www.examplesystems.example, folders _update_file/ and
' _update_file_test/) and of the connectivity check (www.google.com) that AutoUpdate's FormAUpd
' calls: plain HTTP on 127.0.0.1, port Ports.UpdateServer. It serves the files of one folder laid
' out as the web root (_update_file/data/update/AutoUpdateDoctorWeb.xml, _update_file/cise/NoveCise.mdb.gz,
' ...), each with its Content-Length; the root "/" answers the connectivity check.
Public Class UpdateServer
    Private Shared _listener As HttpListener
    Private Shared _slozka As String = ""

    ''' <summary>Starter: the folder follows the switch UPDWEB, else .\UpdateWeb in the current folder.</summary>
    Public Shared Sub Start(ByVal args As String())
        Dim i = Array.FindIndex(args, Function(a) a.ToUpperInvariant() = "UPDWEB")
        Start(If(i >= 0 AndAlso i + 1 < args.Length, args(i + 1), "UpdateWeb"))
        Console.WriteLine("UpdateServer: " & _slozka & " on http://" & Host & ":" & Ports.UpdateServer & "/")
    End Sub

    ''' <summary>Serves inSlozka as the web root until Zastav.</summary>
    Public Shared Sub Start(ByVal inSlozka As String)
        _slozka = Path.GetFullPath(inSlozka)
        _listener = Naslouchej(Ports.UpdateServer, "UpdateServer", AddressOf Obsluha)
    End Sub

    Public Shared Sub Zastav()
        If _listener IsNot Nothing Then _listener.Close()
        _listener = Nothing
    End Sub

    Private Shared Sub Obsluha(ByVal ctx As HttpListenerContext)
        Dim relCesta = Uri.UnescapeDataString(ctx.Request.Url.AbsolutePath).TrimStart("/"c)
        Dim soubor = Path.Combine(_slozka, relCesta)
        Dim data As Byte() = Nothing
        If relCesta = "" Then
            data = Encoding.ASCII.GetBytes("OK")
        ElseIf File.Exists(soubor) Then
            data = File.ReadAllBytes(soubor)
        Else
            ctx.Response.StatusCode = 404
            data = Encoding.ASCII.GetBytes("Not found: " & relCesta)
        End If
        Odpovez(ctx, data, "application/octet-stream")
    End Sub
End Class
