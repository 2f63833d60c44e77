' Two parameterless exception types signalling a missing or unusable client certificate.
Namespace Isin.Engine

    Public Class CertificateRequiredException
        Inherits Exception
    End Class

    Public Class CertificateNotFoundException
        Inherits Exception
    End Class
End Namespace
