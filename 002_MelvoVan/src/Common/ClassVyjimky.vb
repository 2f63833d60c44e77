Namespace Common
''' <summary>
''' Exceptions of the part; imported by Np/classnptiskdokl.vb, no member is used yet.
''' </summary>
Public Class ClassVyjimky
End Class
End Namespace
