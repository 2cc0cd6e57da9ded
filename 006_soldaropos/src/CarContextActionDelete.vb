' Action with ID 2 that deletes one car row from the Cars table and reports any database error to
' the user.
Imports soldaro.services
Imports soldaro.services.SQL

Public Class CarContextActionDelete
    Inherits CarContextAction

    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 2
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Удалить"
        End Get
    End Property

    Public Overrides ReadOnly Property Icon As Image
        Get
            Return My.Resources.delete
        End Get
    End Property

    ''' <summary>
    ''' CanMultiple is inherited as False.
    ''' </summary>
    Public Overrides Sub DoAction(car As Cars)
        ' Failure is read from Session.LastException after the call and shown as an error.
        Program.Session.Execute("delete from [dbo].[Cars] where carID = " & car.ID)
        If Program.Session.LastException IsNot Nothing Then lordetra.ui.UI.Error(Program.Session.LastException)
    End Sub

    Public Overrides Sub DoAction(cars As List(Of Cars))
    End Sub
End Class
