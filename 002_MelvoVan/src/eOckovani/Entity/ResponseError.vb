' Lets Engine attach a parsed service error to any response type that implements or inherits this.
Namespace eOckovani.Entity
Public Interface IResponseError
    Property ResponseError As IResponseErrorModel
End Interface
Public Class ResponseErrorClass : Implements IResponseError
    Public Property ResponseError As IResponseErrorModel Implements IResponseError.ResponseError
End Class
End Namespace
