Imports System.Security.Cryptography

' Stand-in of the SMS gateway (api.smsbrana.cz/smsconnect/http.php) that MelvoVan's ClassSendSms
' calls: plain HTTP GET on 127.0.0.1, port Ports.Sms, path /smsconnect/http.php. It checks the
' login and auth = MD5 of the account's password, time and salt (UTF-8, uppercase hex, as the caller
' makes it), takes action=send_sms with number and message, records the message and answers XML:
' result/err 0 and a new sms_id; a refused call gets HTTP 200 too, with err and its reason.
Public Class Sms
    Private Shared _listener As HttpListener
    Private Shared _cislo As Integer

    ''' <summary>Gateway accounts, login to password; the switch SMSUCET login:password adds one.</summary>
    Public Shared ReadOnly Ucty As New Concurrent.ConcurrentDictionary(Of String, String)
    ''' <summary>The messages sent: number and text.</summary>
    Public Shared ReadOnly Zpravy As New Concurrent.ConcurrentQueue(Of String())

    Public Shared Sub Start(ByVal args As String())
        Dim i = Array.FindIndex(args, Function(a) a.ToUpperInvariant() = "SMSUCET")
        If i >= 0 AndAlso i + 1 < args.Length AndAlso args(i + 1).Contains(":") Then
            Ucty(args(i + 1).Split(":"c)(0)) = args(i + 1).Substring(args(i + 1).IndexOf(":"c) + 1)
        End If
        Start()
        Console.WriteLine("Sms: http://" & Host & ":" & Ports.Sms & "/smsconnect/http.php, accounts: " & String.Join(", ", Ucty.Keys))
    End Sub

    Public Shared Sub Start()
        _listener = Naslouchej(Ports.Sms, "Sms", AddressOf Obsluha)
    End Sub

    Public Shared Sub Zastav()
        If _listener IsNot Nothing Then _listener.Close()
        _listener = Nothing
    End Sub

    Private Shared Sub Obsluha(ByVal ctx As HttpListenerContext)
        Dim q = Web.HttpUtility.ParseQueryString(ctx.Request.Url.Query, Encoding.UTF8)
        Dim heslo As String = Nothing
        Dim xml As String
        If ctx.Request.Url.AbsolutePath <> "/smsconnect/http.php" Then
            ctx.Response.StatusCode = 404
            xml = Chyba(4, "Neznámá adresa.")
        ElseIf q("login") Is Nothing OrElse Not Ucty.TryGetValue(q("login"), heslo) OrElse q("time") Is Nothing OrElse q("salt") Is Nothing OrElse
               q("auth") <> Otisk(heslo & q("time") & q("salt")) Then
            xml = Chyba(1, "Neplatné přihlášení (login, auth).")
        ElseIf q("action") <> "send_sms" Then
            xml = Chyba(3, "Neznámá akce: " & q("action"))
        ElseIf String.IsNullOrWhiteSpace(q("number")) OrElse String.IsNullOrWhiteSpace(q("message")) Then
            xml = Chyba(2, "Schází číslo nebo text zprávy.")
        Else
            Zpravy.Enqueue({q("number"), q("message")})
            Dim id = Threading.Interlocked.Increment(_cislo)
            Console.WriteLine("Sms: " & id & " na " & q("number"))
            xml = "<result><err>0</err><sms_id>" & id & "</sms_id></result>"
        End If
        Dim data = Encoding.UTF8.GetBytes("<?xml version=""1.0"" encoding=""utf-8""?>" & xml)
        Odpovez(ctx, data, "text/xml; charset=utf-8")
    End Sub

    Private Shared Function Chyba(ByVal kod As Integer, ByVal popis As String) As String
        Return "<result><err>" & kod & "</err><popis>" & Security.SecurityElement.Escape(popis) & "</popis></result>"
    End Function

    Private Shared Function Otisk(ByVal text As String) As String
        Using h = MD5.Create()
            Return String.Concat(h.ComputeHash(Encoding.UTF8.GetBytes(text)).Select(Function(b) b.ToString("X2")))
        End Using
    End Function
End Class
