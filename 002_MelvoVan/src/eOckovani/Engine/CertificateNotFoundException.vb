Namespace eOckovani.Engine
''' <summary>
''' Vlastní výjimka, vyvolnaná, pokud při běhu protokolu z definovaného certifikátu nedojde
''' k nalezení vhodného certifikátu v úložišti Personal. H(Hack)
''' </summary>
Public Class CertificateNotFoundException
    Inherits System.Exception

    ''' <summary>
    ''' Only a parameterless constructor exists, so the exception carries the default message.
    ''' </summary>
    Public Sub New()
    End Sub
End Class
End Namespace
