''' <summary>
''' New warranty order (type 2): only warranty contracts (type 401) of the client are offered.
''' </summary>
Public Class frmCreateNaryadGarant
    Inherits frmCreateNaryadDefault

    Public Overloads Function CreateNaryad() As Boolean
        ctrlCont.SetCondition("[contType] = 401")
        ctrlCont.btnAddContract.Visible = False
        Return CreateNaryad(2)
    End Function

    ''' <summary>The warranty coupon (АГО) is dated today until the order's form changes it.</summary>
    Protected Overrides Function Prepare(n As WorkNaryad) As Boolean
        n.SetEx("agodate", Today.ToShortDateString)
        Return True
    End Function
End Class
