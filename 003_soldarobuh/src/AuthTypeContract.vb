''' <summary>
''' Доверенность на подпись договоров
''' </summary>
Public Class AuthTypeContract
    Inherits AuthType

    Public Overrides ReadOnly Property ID() As Integer
        Get
            ' Create copies this value into ManagerAuthority.Type to tag new records as contract
            ' authorities.
            Return 0
        End Get
    End Property
    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Подпись документов от имени предприятия"
        End Get
    End Property

    Public Overrides Sub Print(ByVal au As ManagerAuthority)
        Dim rep As New soldaro.services.Reporting.ReportForm

        Dim p As New Microsoft.VisualBasic.Collection
        ' The authority's ID reaches the report as the parameter mauid.
        p.Add(New soldaro.services.Reporting.frmReport.ReportSettings.ReportParams("mauid", au.ID))

        ' The ".\" path resolves against the process working directory.
        rep.LoadReport(".\reports\repManagerAuthority.rpt", Database.Session, p)
        ' Shown as a non-modal MDI child, so Print returns as soon as the report window opens.
        rep.MdiParent = soldaro.pos.Program.PrimaryWindow
        rep.Show()

    End Sub
    Public Overrides Function Create() As Boolean
        ' A record built with ID 0 and tagged with this type's ID; the result of its own Edit is
        ' returned.
        Dim ma As New ManagerAuthority(0)
        ma.Type = Me.ID
        Return ma.Edit()
    End Function
    Public Overrides Function Edit(ByVal a As ManagerAuthority) As Boolean
        ' A fresh form for each call; True only if the form closes with OK.
        Return New frmManagerAuthority().Edit(a)
    End Function

End Class
