''' <summary>
''' Resources of the project (My Project\Resources.resx), as My.Resources.
''' </summary>
Namespace My.Resources
    Friend Module Resources
        Private _resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager As Global.System.Resources.ResourceManager
            Get
                If _resourceMan Is Nothing Then
                    _resourceMan = New Global.System.Resources.ResourceManager("MelvoVan.Resources", GetType(Resources).Assembly)
                End If
                Return _resourceMan
            End Get
        End Property

        ''' <summary>
        ''' Short warning sound (WAV) of a refused key, as a stream that stays open while it plays.
        ''' </summary>
        Friend ReadOnly Property Ding As Global.System.IO.Stream
            Get
                Return New Global.System.IO.MemoryStream(CType(ResourceManager.GetObject("Ding"), Byte()))
            End Get
        End Property
    End Module
End Namespace
