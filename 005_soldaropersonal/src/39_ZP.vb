''' <summary>
''' Edits entry 39 on a FinanceZP: Found39Edit binds a sum to Value and a combo box index to the
''' "correct" extended value, and Found39Oklad20 registers it with external editing.
''' Found39Oklad20's CreateEditor builds the control and calls SetZPI, after which each control
''' event writes straight back.
''' </summary>
Public Class Found39Edit

    Private c_zpi As FinanceZP
    ''' <summary>
    ''' Starts true so that control events raised before SetZPI, while c_zpi is still Nothing, are
    ''' ignored; LoadInfo clears it once the controls are filled.
    ''' </summary>
    Private c_loading As Boolean = True

    Friend Sub SetZPI(ByVal zpi As FinanceZP)
        c_zpi = zpi
        LoadInfo()
    End Sub

    Private Sub LoadInfo()
        c_loading = True
        With c_zpi
            numSum.Value = c_zpi.Value
            ' The stored string is converted to an index; with no stored setting, "0" selects the
            ' first item.
            cmbCorrect.SelectedIndex = c_zpi.GetEx("correct", "0")
        End With

        c_loading = False
    End Sub

    Private Sub numSum_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numSum.ValueChanged
        If c_loading Then Exit Sub
        c_zpi.Value = numSum.Value
    End Sub

    Private Sub cmbCorrect_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCorrect.SelectedIndexChanged
        If c_loading Then Exit Sub
        c_zpi.SetEx("correct", cmbCorrect.SelectedIndex)
    End Sub
End Class

Public Class Found39Oklad20
    Inherits [ZPFound]

    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 39
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Оклад по выработке"
        End Get
    End Property

    Public Overrides ReadOnly Property Destination() As [ZPFound].Destinations
        Get
            Return [ZPFound].Destinations.Manager
        End Get
    End Property

    Public Overrides ReadOnly Property EditMode() As [ZPFound].EditModes
        Get
            Return [ZPFound].EditModes.External
        End Get
    End Property


    Overloads Overrides Function CreateEditor(ByRef zpi As FinanceZP) As System.Windows.Forms.Control
        Dim ed As New Found39Edit
        ed.SetZPI(zpi)
        Return ed
    End Function
End Class
