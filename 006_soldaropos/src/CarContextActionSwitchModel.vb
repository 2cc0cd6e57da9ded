' Action with ID 3 that lets the user pick a modification and then rewrites the mark, model,
' variation, modification and title of every given car in a single UPDATE. It accepts multiple
' cars, and the single-car overload just wraps its car in a list.
Imports soldaro.services
Imports soldaro.services.SQL
Imports XForms = System.Windows.Forms
Imports XUI = lordetra.ui.UI

Public Class CarContextActionSwitchModel
    Inherits CarContextAction

    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 3
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Сменить модель"
        End Get
    End Property

    Public Overrides ReadOnly Property CanMultiple As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides Sub DoAction(car As Cars)
        DoAction(New List(Of Cars) From {car})
    End Sub

    Public Overrides Sub DoAction(cars As List(Of Cars))
        Dim w As New frmModelSelect
        ' Nothing means the selection was cancelled, and the cars are left unchanged.
        Dim _Modification As CarModification = w.SelectModification()
        If _Modification Is Nothing Then Return

        ' Walks up from modification to variation to model so that the mark can be written as
        ' well.
        Dim _Variation As New CarVariation(_Modification.Variation)
        Dim _Model As New CarModels(_Variation.Model)

        Dim _IDs As String = ""
        ' Builds the IN list for the UPDATE, so cars 5 and 9 give "5,9".
        For Each car As Cars In cars
            _IDs &= If(_IDs = "", "", ",") & car.ID
        Next

        Dim _SQL As New classSQLCollection
        With _SQL
            .Add("[carMark]", _Model.Mark)
            .Add("[carModel]", _Model.ID)
            .Add("[carVariation]", _Variation.ID)
            .Add("[carModification]", _Modification.ID)
            .Add("[carTitle]", _Modification.ToString)

        End With
        Program.Session.Execute("update [dbo].[Cars] " & _SQL.UpdateData & " where [carID] in (" & _IDs & ")")
        If Program.Session.LastException IsNot Nothing Then lordetra.ui.UI.Error(Program.Session.LastException)

    End Sub
End Class
