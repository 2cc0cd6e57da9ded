Namespace My.Resources
    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module Resources
        Private c_rm As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager As Global.System.Resources.ResourceManager
            Get
                If c_rm Is Nothing Then c_rm = New Global.System.Resources.ResourceManager("soldaro.revision.Resources", GetType(Resources).Assembly)
                Return c_rm
            End Get
        End Property

        Friend ReadOnly Property replace As Global.System.IO.Stream
            Get
                Return New Global.System.IO.MemoryStream(CType(ResourceManager.GetObject("replace"), Byte()))
            End Get
        End Property

        Friend ReadOnly Property start As Global.System.IO.Stream
            Get
                Return New Global.System.IO.MemoryStream(CType(ResourceManager.GetObject("start"), Byte()))
            End Get
        End Property

        Friend ReadOnly Property vosk As Global.System.IO.Stream
            Get
                Return New Global.System.IO.MemoryStream(CType(ResourceManager.GetObject("vosk"), Byte()))
            End Get
        End Property
    End Module
End Namespace
