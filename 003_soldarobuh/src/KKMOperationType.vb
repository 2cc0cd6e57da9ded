''' <summary>
''' A kind of cash operation (KKMOperations.Type). Plug-in types are found by reflection and keyed
''' by their ID.
''' </summary>
Public MustInherit Class KKMOperationType
    Public Enum KKMModes
        Undefined = 0
        Prihod = 1
        PrihodReturn = 2
        Receive = Prihod
    End Enum

    Public MustOverride ReadOnly Property ID As Integer
    Public MustOverride ReadOnly Property Name As String
    ''' <summary>How the operation goes through the fiscal register, if at all.</summary>
    Public MustOverride ReadOnly Property KKMMode As KKMModes
    Public MustOverride ReadOnly Property MustFiscal As Boolean
    ''' <summary>Accounting has to mark the operation as received (signed).</summary>
    Public MustOverride ReadOnly Property MustSign As Boolean
    Public MustOverride Function Edit(ko As KKMOperations) As Boolean

    Public Overrides Function ToString() As String
        Return Name
    End Function

    ''' <summary>A new operation of this type, or Nothing when its editor was not saved.</summary>
    Public Overridable Function Create() As KKMOperations
        Dim ko As New KKMOperations(0)
        With ko
            .Type = ID
            .KKMMode = KKMMode
            .NeedFiscal = MustFiscal
            .NeedSign = MustSign
            .Devision = soldaro.shop.DevisionServices.CurrentDevision.ID
        End With
        Return If(Edit(ko), ko, Nothing)
    End Function

    Private Shared c_types As Collection
    Public Shared ReadOnly Property Types() As Collection
        Get
            If c_types Is Nothing Then
                c_types = New Collection
                For Each t As KKMOperationType In soldaro.services.Plugin.GetPluginsByType(GetType(KKMOperationType))
                    c_types.Add(t, CStr(t.ID))
                Next
            End If
            Return c_types
        End Get
    End Property
    Public Shared ReadOnly Property Types(id As Integer) As KKMOperationType
        Get
            Return CType(Types()(CStr(id)), KKMOperationType)
        End Get
    End Property
End Class
