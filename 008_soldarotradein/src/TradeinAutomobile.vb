''' <summary>A used car taken in under trade-in (TradeinAutomobile): its data, the deal terms and its expenses.</summary>
Public Class TradeinAutomobile
    ''' <summary>
    ''' Stays 0 until the constructor finds a row or Save inserts one; Save uses it to choose
    ''' between update and insert.
    ''' </summary>
    Public Property ID As Integer
    Public Property VIN As String = ""
    Public Property Client As Integer
    Public Property Complectation As Integer
    Public Property DocName As String = ""
    Public Property PTS As String = ""
    Public Property PTSDate As Date = Today
    Public Property Year As Integer = Today.Year
    Public Property Color As String = ""
    Public Property BuyDate As Date = Today
    Public Property BuyCost As Double
    Public Property BuyManager As Integer
    Public Property SalePrice As Double
    Public Property Run As Integer
    Public Property GosNumber As String = ""
    Public Property EngineNumber As String = ""
    Public Property NoPay As Boolean
    Public Property BuyMode As Integer
    Public Property BuyReturn As Double
    Public Property CreditDebt As Double
    Public Property DirectLost As Double
    Public Property Invoice As Integer
    Public Property Sale As Integer

    ''' <summary>
    ''' Each entry is the name of a property and also the column "tia" plus that name, read and
    ''' written by CallByName, so a name here must match a property exactly; Invoice and Sale are
    ''' only ever read, never written by Save.
    ''' </summary>
    Private Shared ReadOnly Columns As String() = {"VIN", "Client", "Complectation", "DocName", "PTS", "PTSDate", "Year", "Color", "BuyDate", "BuyCost", "BuyManager", "SalePrice", "Run", "GosNumber", "EngineNumber", "NoPay", "BuyMode", "BuyReturn", "CreditDebt", "DirectLost"}

    Public Sub New(id As Integer)
        ' An id of 0 or less, or a row that is not found, leaves a blank object with ID 0 and the
        ' defaults above.
        If id <= 0 Then Return
        Dim r = Session.QueryReader("select * from TradeinAutomobile where tiaID = @p0", id)
        If r Is Nothing OrElse Not r.Read Then Return
        Me.ID = id
        For Each c In Columns.Concat({"Invoice", "Sale"})
            Dim v = r("tia" & c)
            ' NULL columns keep the property defaults; for example, tiaColor is set through the
            ' Color property.
            If Not IsDBNull(v) Then CallByName(Me, c, CallType.Let, v)
        Next
    End Sub

    ''' <summary>The car entered for this VIN and not yet received by an invoice, or Nothing.</summary>
    Public Shared Function GetFree(vin As String) As TradeinAutomobile
        ' max(tiaID) picks the newest of several uninvoiced entries for a VIN; with no match, max
        ' gives NULL and the function returns Nothing.
        Dim id = Session.QueryValue("select max(tiaID) from TradeinAutomobile where tiaVIN = @p0 and tiaInvoice = 0", vin)
        Return If(id Is Nothing OrElse IsDBNull(id), Nothing, New TradeinAutomobile(CInt(id)))
    End Function

    Public Function Save() As Boolean
        Dim sql As New services.SQL.classSQLCollection, bound As New List(Of Object)
        For Each c In Columns
            sql.Add("tia" & c, CallByName(Me, c, CallType.Get))
        Next
        ' An update is True only when a row changed.
        If ID > 0 Then Return Session.QueryExecute("update TradeinAutomobile" & sql.UpdateData(bound) & " where tiaID = " & ID, bound.ToArray) > 0
        ' The insert and the @@IDENTITY select run in one batch, so the new key comes back in the
        ' same call.
        Dim nid = Session.QueryValue("insert into TradeinAutomobile" & sql.InsertData(False, bound) & " select @@IDENTITY", bound.ToArray)
        If nid Is Nothing OrElse IsDBNull(nid) Then Return False
        Me.ID = CInt(nid)
        Return True
    End Function

    ''' <summary>The car's expenses so far (TradeinDrops).</summary>
    Public Function GetLosts() As Double
        ' Sums every expense row of this car, giving 0 when there are none.
        Return CDbl(Session.QueryValue("select isnull(sum(tidSum), 0) from TradeinDrops where tidAutoID = @p0", ID))
    End Function

    ''' <summary>Scope of the trade-in cars' characteristic groups (AutoSettingsGroup); its pictures use it too.</summary>
    Public Const SettingsScope As Integer = 140

    ''' <summary>Edits the sale price, mileage, colour and number, and the characteristics (values keyed by
    ''' the car); True when something was saved.</summary>
    Public Function Edit() As Boolean
        Dim f As New Form With {.Text = $"Автомобиль {DocName}, VIN {VIN}", .FormBorderStyle = FormBorderStyle.FixedDialog, .Size = New Size(460, 480), .StartPosition = FormStartPosition.CenterParent, .MinimizeBox = False, .MaximizeBox = False}
        ' Price and mileage start from the saved values, within the pickers' maxima of 100,000,000
        ' (two decimals) and 10,000,000.
        Dim numPrice As New NumericUpDown With {.Maximum = 100000000, .DecimalPlaces = 2, .Value = CDec(SalePrice)}
        Dim numRun As New NumericUpDown With {.Maximum = 10000000, .Value = Run}
        Dim txtColor As New TextBox With {.Text = Color}, txtGos As New TextBox With {.Text = GosNumber}
        Dim btnOK As New Button With {.Text = "OK", .DialogResult = DialogResult.OK}, btnParam As New Button With {.Name = "btnParam", .Text = "Характеристика...", .AutoSize = True}
        Dim grd As New DataGridView With {.Name = "grdSettings", .Dock = DockStyle.Bottom, .Height = 250, .ReadOnly = True, .AllowUserToAddRows = False, .RowHeadersVisible = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
        grd.Columns.Add("itmParam", "Характеристика") : grd.Columns.Add("itmValue", "Значение")
        ' Characteristic edits are saved by their own editors at once, so this stays True even
        ' when the form is cancelled.
        Dim changed = False
        Dim load = Sub()
                       grd.Rows.Clear()
                       ' Lists every parameter in the groups of this scope, with this car's value
                       ' if any; the car's ID is matched against asvComplectation.
                       Dim r = Session.QueryReader("select aspID, aspTitle, asvID, asvValueString from AutoSettingsGroup inner join AutoSettingsParams on aspGroup = asgID left join AutoSettingsValues on asvParam = aspID and asvComplectation = @p0 where asgScope = @p1 order by asgPosition, aspPosition, aspTitle", ID, SettingsScope)
                       While r IsNot Nothing AndAlso r.Read
                           ' The Tag holds the parameter ID and the value ID, using 0 when the car
                           ' has no value yet.
                           grd.Rows(grd.Rows.Add(r("aspTitle"), r("asvValueString"))).Tag = {CInt(r("aspID")), If(IsDBNull(r("asvID")), 0, CInt(r("asvID")))}
                       End While
                   End Sub
        AddHandler grd.CellDoubleClick, Sub(sender, e)
                                            If e.RowIndex < 0 Then Return
                                            Dim k As Integer() = grd.Rows(e.RowIndex).Tag
                                            ' A value ID of 0 gives a new value bound to the
                                            ' parameter and this car.
                                            Dim p As New AutoSettingsParams(k(0)), v As New AutoSettingsValues(k(1)) With {.Param = k(0), .Complectation = ID}
                                            ' A parameter with a "values" list opens the list
                                            ' editor, and any other opens the string editor;
                                            ' success marks a change and reloads.
                                            If If(p.GetEx("values", "") <> "", New frmAutoSettingValueList().Edit(p, v), New frmAutoSettingValueString().Edit(p, v)) Then changed = True : load()
                                        End Sub
        AddHandler btnParam.Click, Sub()
                                       If grd.CurrentRow Is Nothing Then Return
                                       ' Edits the parameter definition itself, so it reloads the
                                       ' grid without counting as a change to the car.
                                       If New frmAutoSettingValueStringParam().Edit(New AutoSettingsParams(CType(grd.CurrentRow.Tag, Integer())(0))) Then load()
                                   End Sub
        Dim t As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 2}
        For Each p In {("Розничная цена", CType(numPrice, Control)), ("Пробег", numRun), ("Цвет", txtColor), ("Гос.номер", txtGos), ("", btnParam), ("", btnOK)}
            t.Controls.Add(New Label With {.Text = p.Item1, .AutoSize = True})
            ' Every input except the characteristic button is set to 180 px wide.
            If p.Item2 IsNot btnParam Then p.Item2.Width = 180
            t.Controls.Add(p.Item2)
        Next
        f.Controls.Add(t)
        ' The grid is added after the fill table, so it takes the bottom 250 px before the table
        ' fills the rest.
        f.Controls.Add(grd)
        f.AcceptButton = btnOK
        load()
        If f.ShowDialog(PrimaryWindow) <> DialogResult.OK Then Return changed
        ' The price, mileage, colour and number are copied back only on OK.
        SalePrice = numPrice.Value : Run = CInt(numRun.Value) : Color = txtColor.Text : GosNumber = txtGos.Text
        If Save() Then Return True
        UI.Error(Session.LastException, Nothing)
        Return changed
    End Function
End Class

''' <summary>An expense of a trade-in car (TradeinDrops), linked to the document that made it.</summary>
Public Class TradeinDrops
    Public Property ID As Integer
    Public Property AutoID As Integer
    Public Property Link As Guid
    Public Property Description As String = ""
    Public Property Sum As Double

    Public Sub New(id As Integer)
        ' Only sets the ID; nothing is loaded from the database.
        Me.ID = id
    End Sub

    ''' <summary>The insert, for the callers' batches (which run text).</summary>
    Public Function SaveSQL() As String
        Dim sql As New services.SQL.classSQLCollection
        sql.Add("tidAutoID", AutoID) : sql.Add("tidLink", Link) : sql.Add("tidDescription", Description) : sql.Add("tidSum", Sum)
        ' Builds the insert from these four values; tidDate is not among them.
        Return "insert into TradeinDrops" & sql.InsertData()
    End Function
End Class
