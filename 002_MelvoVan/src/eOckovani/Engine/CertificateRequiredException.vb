Namespace eOckovani.Engine
''' <summary>
''' Vlastní výjimka, vyvolnaná, pokud metoda zodpovědná za výběr certifikátu nenajde vhodný
''' certifikát i přes vyčerpaní všech možných možností (konfigurace, atribut, default).
''' </summary>
Public Class CertificateRequiredException
    Inherits System.Exception

    ''' <summary>
    ''' Only a parameterless constructor exists, so the exception carries the default message.
    ''' </summary>
    Public Sub New()
    End Sub
End Class
End Namespace
