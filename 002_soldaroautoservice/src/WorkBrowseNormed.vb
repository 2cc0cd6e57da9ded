' Browses normed (catalog-timed) jobs: before opening the browse form it makes sure the car's
' variation is bound to a labour-time catalog, offering to pick one and saving the binding, then
' passes every argument on to frmWorkBrowseNormed.
Imports System.Data.SqlClient
Imports soldaro.pos
Imports taa.ui

Public Class WorkBrowseNormed
    Inherits WorkBrowser

    Public Overrides ReadOnly Property ID() As String
        Get
            Return "browse_normed"
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Нормированные работы"
        End Get
    End Property

    Public Overrides Sub DoBrowse(n As WorkNaryad, modification As CarModification, car As Cars, ordering As WorkNaryadOrdering, Optional form As Form = Nothing)
        Dim Variation As New CarVariation(modification.Variation, Nothing)
        ' A CostPack of 0 means no catalog is bound; declining either question or closing the
        ' picker without a choice returns without browsing.
        If Variation.CostPack = 0 Then
            If Not UI.QuestionImportant("Автомобиль еще не имеет привязки к каталогу трудоемкостей. Сделать это сейчас?", Nothing) Then Return
            Dim cc As New frmWorkNormedCatalogs
            Dim c As WorkCatalog = cc.SelectCatalog()
            If c IsNot Nothing Then
                If Not UI.QuestionImportant($"Вы действительно хотите привязать каталог трудоемкойстей [{c.Title}] к автомобилю [{car.Title}]?", Nothing) Then Return
                Variation.CostPack = c.ID
                ' A failed save only shows an error, and execution still falls through to open the
                ' browse form.
                If Not Variation.Save(Nothing) Then
                    UI.Error("Не удалось привязать каталог трудоемкостей", Nothing)
                End If
            Else
                Return
            End If
        End If

        Dim bb As New frmWorkBrowseNormed
        bb.DoBrowse(n, modification, car, ordering, form)
    End Sub

End Class
