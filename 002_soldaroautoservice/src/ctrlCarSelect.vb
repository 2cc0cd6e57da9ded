Imports soldaro.services
Imports soldaro.pos
Imports soldaro.shop
Imports System.Data.SqlClient
Imports Xceed.Grid

''' <summary>
''' A user-control for picking a car from a grid loaded from the Cars table, with each car's client
''' name where one is set. A four-slot filter array gathers the conditions for the query: a one-shot
''' client condition, a text search, a fixed condition and one set by the host. FillCars stores a
''' Cars object in each row's Tag, and SelectedCar reads it back from there. A car made through the
''' add form is kept in a field and the grid selection is cleared, so SelectedCar returns that new
''' car until a row is picked again.
''' </summary>
Public Class ctrlCarSelect
    Dim c_selectedcar As Cars
    Dim c_selectedclient As Client
    ''' <summary>
    ''' Slots: 0 is client, 1 is search, 2 always excludes rows where carPreCar is nonzero, 3 comes
    ''' from SetCondition.
    ''' </summary>
    Dim c_carfilter() As String = {"", "", "[carPreCar] = 0", ""}
    Public Sub SetCondition(c As String)
        c_carfilter(3) = c
    End Sub
    Private Sub LoadCars()
        PublicData.Session.ExecuteReader("select Cars.*, clName from Cars left outer join Clients on clID = [carClient]  " & GetFilter(c_carfilter) & " order by carGosNumber", AddressOf FillCars, 60)

    End Sub

    Private Sub btnCarSearch_Click(sender As Object, e As EventArgs) Handles btnCarSearch.Click
        c_carfilter(1) = GetSearchConditionByMultyField(txtCarSearch.Text, "carGosNumber,carVIN,carDocName,carTitle")
        LoadCars()

    End Sub
    Private Sub txtCarSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCarSearch.KeyPress
        ' Enter runs the search; setting Handled keeps the character out of the text box.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            btnCarSearch.PerformClick()
        End If
    End Sub
    Public Sub SetClient(cl As Client)
        c_selectedclient = cl

        ' Matches cars the client owns, plus cars on work orders where the client is the customer
        ' or payer.
        c_carfilter(0) = $"((carID in (select [wknCar] from [dbo].[WorkNaryad] where [wknClient] = {c_selectedclient.ID} or [wknPayer] = {c_selectedclient.ID})) or (carClient = {c_selectedclient.ID}))"
        LoadCars()
        ' Cleared right after loading, so a later search is not limited to this client.
        c_carfilter(0) = ""
    End Sub
    Public Event CarCreated(newcar As Cars)
    Private Sub btnCarAdd_Click(sender As Object, e As EventArgs) Handles btnCarAdd.Click
        Dim f As New frmCreateAutomobile
        If c_selectedclient IsNot Nothing Then f.ClientAssign = c_selectedclient.ID
        Dim res = f.CreateCar
        If res IsNot Nothing Then
            c_selectedcar = res
            ' Clearing the selection makes SelectedCar return the new car instead of a grid row.
            grdCars.SelectedRows.Clear()
            RaiseEvent CarCreated(res)
        End If
    End Sub

    Public ReadOnly Property SelectedCar As Cars
        Get
            If grdCars.SelectedRows.Count > 0 Then
                ' A selected grid row overrides any car stored after creation.
                c_selectedcar = Nothing
                Return grdCars.SelectedRows(0).Tag
            End If
            Return c_selectedcar
        End Get
    End Property
    Public Event CarSelected()
    Private Sub SelectIt(sender As Object, e As EventArgs) Handles celldataRowTemplate3Column1.DoubleClick, celldataRowTemplate3Column11.DoubleClick, celldataRowTemplate3Column12.DoubleClick, celldataRowTemplate3Column13.DoubleClick, celldataRowTemplate3Column14.DoubleClick, celldataRowTemplate3Column15.DoubleClick
        ' Clearing the stored car makes listeners get the clicked row from SelectedCar.
        c_selectedcar = Nothing
        RaiseEvent CarSelected()
    End Sub

    Private Sub btnCarEdit_Click(sender As Object, e As EventArgs) Handles btnCarEdit.Click
        If grdCars.SelectedRows.Count > 0 Then
            ' Reloads only when Edit reports True.
            If SelectedCar.Edit Then
                LoadCars()
            End If

        End If
    End Sub

    Private Sub FillCars(sqlRead As Session.ReaderArgs)
        If sqlRead.IsOk Then
            grdCars.DataRows.Clear()
            While sqlRead.Read
                Dim nRow = grdCars.DataRows.AddNew
                nRow.Tag = New Cars(sqlRead)
                nRow.Cells("carYear").Value = sqlRead.Values("carYear")
                nRow.Cells("carNumber").Value = sqlRead.Values("carGosNumber")
                nRow.Cells("carTitle").Value = sqlRead.Values("carTitle")
                nRow.Cells("carDocTitle").Value = sqlRead.Values("carDocName")
                nRow.Cells("carVIN").Value = sqlRead.Values("carVIN")
                ' The left outer join gives a null name for cars with no client, so the owner cell
                ' stays empty.
                If Not IsDBNull(sqlRead.Values("clName")) Then nRow.Cells("itmOwner").Value = sqlRead.Values("clName")
                nRow.EndEdit()

            End While
        End If
    End Sub
End Class
