' Stand-in services: the 127.0.0.1 port of each service family, in one place.
Public Module Ports
    Public Const Host As String = "127.0.0.1"
    ''' <summary>AutoUpdate's update web folder and connectivity check (HTTP).</summary>
    Public Const UpdateServer As Integer = 18080
    ''' <summary>Sick-leave (DPN) SOAP services of ČSSZ, one path per service (Dpn.vb).</summary>
    Public Const Dpn As Integer = 18090
    ''' <summary>CUER prescription service of SUKL (SOAP 1.1, path /cuer/Lekar).</summary>
    Public Const Cuer As Integer = 18085
    ''' <summary>SMS gateway that ClassSendSms calls (HTTP GET /smsconnect/http.php; Sms.vb).</summary>
    Public Const Sms As Integer = 18086
    ''' <summary>Sickness-insurance (NP) WCF services of ČSSZ, one path per contract (Np.vb).</summary>
    Public Const Np As Integer = 18110
    ''' <summary>EET sales registration of MFČR, plain SOAP POST on any path (Eet.vb).</summary>
    Public Const Eet As Integer = 18111
    ''' <summary>CUEP voucher service of SUKL (SOAP 1.1, path /cuep; Cuep.vb).</summary>
    Public Const Cuep As Integer = 18095
    ''' <summary>CUZO vaccination service of SUKL (SOAP 1.1, path /cuzo) and SUKL's vakciny/sarze (REST, /) one port up (Cuzo.vb).</summary>
    Public Const Cuzo As Integer = 18100
    ''' <summary>ISIN REST service of ÚZIS (HTTP, resources v1/... under /api/; Isin.vb).</summary>
    Public Const Isin As Integer = 18120
End Module
