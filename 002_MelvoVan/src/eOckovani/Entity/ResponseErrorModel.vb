' Holds a service error's code, description and detail list; Engine fills it by deserializing the
' raw error body.
Namespace eOckovani.Entity
Public Class ResponseErrorModel
    Implements IResponseErrorModel

    Public Property KodChyby As String Implements IResponseErrorModel.KodChyby
    Public Property PopisChyby As String Implements IResponseErrorModel.PopisChyby
    Public Property DetailChyby As List(Of Object) Implements IResponseErrorModel.DetailChyby
End Class
End Namespace
