Partial Public Module Program
    ''' <summary>
    ''' Returns whatever main window soldaro.pos.Program holds, without keeping a copy here.
    ''' </summary>
    Public ReadOnly Property PrimaryWindow As soldaro.pos.frmMain
        Get
            Return soldaro.pos.Program.PrimaryWindow
        End Get
    End Property
End Module
