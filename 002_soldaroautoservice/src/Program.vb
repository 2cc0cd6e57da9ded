''' <summary>
''' The host members this part reads through Program: the POS main window and the shop's client types.
''' </summary>
Module Program
    Public ReadOnly Property PrimaryWindow As soldaro.pos.frmMain
        Get
            Return soldaro.pos.Program.PrimaryWindow
        End Get
    End Property

    Public ReadOnly Property ClientTypes As Collection
        Get
            Return soldaro.shop.Program.ClientTypes
        End Get
    End Property
End Module
