Option Strict On
Option Explicit On

Namespace My.Resources

    ''' <summary>
    ''' Strongly typed access to the program's images (My Project\Resources.resx).
    ''' </summary>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("AutoUpdate.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property QuadeDex512() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("QuadeDex512"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Chat() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Chat"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Cross() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Cross"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
