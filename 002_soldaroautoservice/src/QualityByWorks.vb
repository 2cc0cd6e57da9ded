''' <summary>
''' The quality-control result of a closed work order, filed by the control task ([QualityByWorks]).
''' </summary>
Public Class QualityByWorks
    ''' <summary>1: no problems, 2: a problem, else not determined.</summary>
    Public ReadOnly Property ServiseIsGood As Integer
    Public ReadOnly Property ServiceProblem As String = ""
    ''' <summary>1: no problems, 2: a problem, else not determined.</summary>
    Public ReadOnly Property WorksIsGood As Integer
    Public ReadOnly Property WorksProblem As String = ""
    ''' <summary>1: high, 2: low, 3: none.</summary>
    Public ReadOnly Property RecomendLevel As Integer
    Public ReadOnly Property [Resume] As String = ""
    Public ReadOnly Property Naryad As Integer

    Public Shared Function CreateByTask(task As Guid) As QualityByWorks
        Dim q As New QualityByWorks
        Dim r = PublicData.Session.QueryReader("select * from [dbo].[QualityByWorks] where [qbwTask] = @p0", task)
        If r.Read Then
            q._ServiseIsGood = r("qbwServiceIsGood") : q._ServiceProblem = r("qbwServiceProblem")
            q._WorksIsGood = r("qbwWorksIsGood") : q._WorksProblem = r("qbwWorksProblem")
            q._RecomendLevel = r("qbwRecomendLevel") : q._Resume = r("qbwResume") : q._Naryad = r("qbwNaryad")
        End If
        r.Close()
        Return q
    End Function
End Class
