' Stand-in services: the HTTP loop that the HttpListener families (update server, CUER, SMS,
' EET, SUKL batches, ISIN) share.
Public Module Naslouchac

    ''' <summary>
    ''' Listens on 127.0.0.1:port and hands each request to obsluha on a background thread of its
    ''' own; the response is closed after it. An exception leaves a line on the console.
    ''' </summary>
    Public Function Naslouchej(ByVal port As Integer, ByVal nazev As String, ByVal obsluha As Action(Of HttpListenerContext)) As HttpListener
        Dim lst As New HttpListener()
        lst.Prefixes.Add("http://" & Host & ":" & port & "/")
        lst.Start()
        Dim vlakno As New Threading.Thread(Sub()
                                               While lst.IsListening
                                                   Dim ctx As HttpListenerContext
                                                   Try
                                                       ctx = lst.GetContext()
                                                   Catch ex As Exception
                                                       Exit While
                                                   End Try
                                                   Try
                                                       obsluha(ctx)
                                                   Catch ex As Exception
                                                       Console.WriteLine(nazev & ": " & ex.Message)
                                                   Finally
                                                       Try
                                                           ctx.Response.Close()
                                                       Catch
                                                       End Try
                                                   End Try
                                               End While
                                           End Sub) With {.IsBackground = True}
        vlakno.Start()
        Return lst
    End Function

    ''' <summary>Writes the body with its type and length.</summary>
    Public Sub Odpovez(ByVal ctx As HttpListenerContext, ByVal data As Byte(), ByVal typ As String)
        ctx.Response.ContentType = typ
        ctx.Response.ContentLength64 = data.Length
        ctx.Response.OutputStream.Write(data, 0, data.Length)
    End Sub
End Module
