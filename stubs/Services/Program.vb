' Stand-in services: starts every service family on its own 127.0.0.1 port (Ports.vb) and runs until Enter or kill.
Public Class Program
    ''' <summary>Each family adds its starter here; a starter opens its hosts and returns.</summary>
    Public Shared ReadOnly Starters As New List(Of Action(Of String())) From {
        AddressOf Np.Start,
        AddressOf Eet.Start,
        AddressOf Cuer.Start,
        AddressOf Sms.Start,
        AddressOf Cuep.Start,
        AddressOf Cuzo.Start,
        AddressOf UpdateServer.Start,
        AddressOf Isin.Start,
        AddressOf DpnSluzby.Start
    }

    Public Shared Sub Main(ByVal args As String())
        ' Mono's WCF hosts each hold a pool thread; with the default minimum (one per CPU) the
        ' HttpListener hosts got no thread for their requests for seconds after the start.
        Threading.ThreadPool.SetMinThreads(64, 64)
        For Each start In Starters
            start(args)
        Next
        Console.WriteLine("Services running on " & Host & ". Ctrl+C ends.")
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub
End Class
