' A tyre search control: the user picks a reference size (width, profile and rim) and gets stock
' tyres whose width and computed clearance fall within chosen tolerances. Event handlers fill the
' Filter slots with SQL conditions. BuildResults turns those slots into a WHERE clause, reads each
' row into a Tyre and keeps the rows within tolerance in c_Results. RedrawResults then fills the
' grid from c_Results, so btnSearch_Click must call BuildResults first. Double-clicking a result
' cell stores the chosen code and count in Result.
Imports soldaro.services
Public Class ctrlTyres
    ''' <summary>
    ''' Millimetres per inch; GetRimDiameter uses it to turn the rim size in inches into
    ''' millimetres.
    ''' </summary>
    Private Const dm As Single = 25.4
    Private c_Results As Collection
    ''' <summary>
    ''' Five SQL condition slots, joined with AND, where blank slots are skipped. Slot 0 is set by
    ''' VendorChanging, slot 1 by UsingChange, slot 2 by SetExistStatus and slot 3 by the rim
    ''' handlers. Slot 4 is a fixed class condition that is always applied.
    ''' </summary>
    Private Filter() As String = {"", "", "", "", "tvClass = '147897EE-61C1-4DF0-B37D-3C7FAEDD4289'"}
    Public Class Tyre
        Private c_Code As Integer
        Private c_Name As String
        Private c_Width As Integer
        Private c_Profile As Integer
        Private c_Radius As Integer
        Private c_Price As Double
        Public Property Ends As Double
        Public Property NetEnds As Double
        ''' <summary>
        ''' Builds the reference size from the combo values; code, name and price stay at their
        ''' defaults.
        ''' </summary>
        Public Sub New(ByVal Width As Integer, ByVal Profile As Integer, ByVal R As Integer)
            c_Width = Width
            c_Profile = Profile
            c_Radius = R
        End Sub
        ''' <summary>
        ''' Parses a goods name with up to four space-separated parts. For "Brand R16 215/65 Model
        ''' X", ss is {"Brand","R16","215/65","Model X"}, which gives Width 215, Profile 65 and
        ''' Radius 16. Name becomes everything after the first word, or only "Model X" when
        ''' UseModelInly is set. A name with too few parts or non-numeric sizes throws here.
        ''' </summary>
        Public Sub New(ByVal Name As String, ByVal Code As Integer, ByVal Price As Double, Optional ByVal UseModelInly As Boolean = False)
            Dim W_P As String()
            Dim ss() As String = Split(Name, " ", 4)
            W_P = Split(ss(2), "/", 2)
            c_Code = Code : c_Price = Price
            If UseModelInly Then
                c_Name = ss(3)
            Else
                Dim s() As String = Split(Name, " ", 2)
                c_Name = s(1)
            End If

            c_Width = CInt(W_P(0))
            c_Profile = CInt(W_P(1))
            ' Drops the leading "R" and relies on VB's implicit string-to-Integer conversion.
            c_Radius = ss(1).Remove(0, 1)
        End Sub

        Public ReadOnly Property Code As Integer
            Get
                Return c_Code
            End Get
        End Property

        Public ReadOnly Property Name As String
            Get
                Return c_Name
            End Get
        End Property

        Public ReadOnly Property Width As Integer
            Get
                Return c_Width
            End Get
        End Property

        Public ReadOnly Property Profile As Integer
            Get
                Return c_Profile
            End Get
        End Property

        Public ReadOnly Property Radius As Integer
            Get
                Return c_Radius
            End Get
        End Property

        Public ReadOnly Property Price As Double
            Get
                Return c_Price
            End Get
        End Property

        Public ReadOnly Property Price(ByVal Count As Integer) As Double
            Get
                Return c_Price * Count
            End Get
        End Property

        ''' <summary>
        ''' Half the outer diameter, rounded to whole mm. For 215/65 R16: 139.75 * 2 + 406.4 =
        ''' 685.9, and 685.9 / 2 = 342.95, which rounds to 343.
        ''' </summary>
        Public ReadOnly Property Clirense As Double
            Get
                Return GetClierence(c_Width, c_Profile, c_Radius)
            End Get
        End Property
    End Class
    ''' <summary>
    ''' The first non-blank slot is prefixed with " WHERE " and each later one with " AND ". When
    ''' every slot is blank, the result is an empty string.
    ''' </summary>
    Private Function GetFilter() As String
        Dim i As Integer : Dim s As String = ""
        For i = 0 To Filter.Length - 1
            ' A non-zero length counts as True, so whitespace-only slots are skipped.
            If Trim(Filter(i)).Length Then
                If s = "" Then
                    s = s & " WHERE " & Filter(i)
                Else
                    s = s & " AND " & Filter(i)
                End If
            End If
        Next
        Return s
    End Function
    ''' <summary>
    ''' Holds an anonymous object with Code and Count, set by SelectItem.
    ''' </summary>
    Private c_Result As Object

    Public ReadOnly Property Result()
        Get
            Return c_Result
        End Get
    End Property

    Public Property AssignedDevision As Devision
    ''' <summary>
    ''' CW and CC are the allowed width and clearance differences in mm; with rbtChangesNo checked
    ''' both are 0, so only exact matches survive. Stock per warehouse of AssignedDevision and total
    ''' stock are left-joined, so AssignedDevision must be set before a search.
    ''' </summary>
    Private Sub BuildResults()
        c_Results = New Collection : Dim pt As New Tyre(CInt(cmbWidth.Text), CInt(cmbProfile.Text), CInt(cmbR.Text))
        Dim CW As Integer, CC As Integer
        If rbtChangesNo.Checked Then CW = 0 : CC = 0
        ' Non-numeric tolerance text throws here, outside the per-row Try.
        If rbtChangeWidth.Checked Then CW = cmbChangeWidth.Text : CC = 0
        If rbtChangeClir.Checked Then CW = 0 : CC = cmbChangeClir.Text
        If rbtChangeAll.Checked Then CW = cmbChangeWidth.Text : CC = cmbChangeClir.Text
        Dim r As SessionReader = Program.Session.ExecuteReader(String.Format("select tvName, tvCode, tvSalePrice, [freesCount], [freetCount] from Goods" & Chr(13) & Chr(10) & "left outer join [dbo].[shop_GoodFreeEndsShop] on [freesGood] = tvCode and [freesWh] = {1}" & Chr(13) & Chr(10) & "left outer join [dbo].[shop_GoodFreeEndsTotal] on [freetGood] = tvCode" & Chr(13) & Chr(10) & "{0} order by tvName", mdlSQL.GetFilter(Filter), AssignedDevision.Warehouse), False, Nothing)
        While r.Read

            ' Any row whose name fails to parse, or whose values fail to convert, is skipped
            ' silently.
            Try
                Dim t As New Tyre(CStr(r("tvName")), CInt(r("tvCode")), CDbl(r("tvSalePrice")))
                If Not IsDBNull(r("freesCount")) AndAlso r("freesCount") > 0 Then
                    t.Ends = r("freesCount")
                End If
                If Not IsDBNull(r("freetCount")) AndAlso r("freetCount") > 0 Then
                    t.NetEnds = r("freetCount")
                End If
                Dim ct As Boolean = True
                With t
                    ' Example with reference 215/65 R16 (clearance 343) and CW = CC = 10. A 225/60
                    ' R16 has a width difference of 10 and a clearance of round(676.4 / 2) = 338,
                    ' a difference of 5, so it is kept.
                    If Math.Abs(t.Width - pt.Width) > CW Then ct = False
                    If Math.Abs(t.Clirense - pt.Clirense) > CC Then ct = False
                End With
                If ct Then c_Results.Add(t)
            Catch ex As Exception
            End Try
        End While
        r.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from c_Results. A width difference shows green up to 10 mm, orange above
    ''' 10 and red above 20. A clearance difference is judged relative to the reference: green,
    ''' orange above 3% and red above 4%.
    ''' </summary>
    Private Sub RedrawResults()
        grdResults.DataRows.Clear()
        ' Stored as Integer, so 139.75 becomes 140; per-tyre heights below are rounded the same
        ' way before comparing.
        Dim p_H As Integer = GetProfileHeight(cmbWidth.Text, cmbProfile.Text)
        Dim c_H As Integer = GetClierence(cmbWidth.Text, cmbProfile.Text, cmbR.Text)
        For Each t As Tyre In c_Results
            Dim R As Xceed.Grid.DataRow = grdResults.DataRows.AddNew
            R.Cells("colID").Value = t.Code
            R.Cells("colName").Value = t.Name
            If Val(cmbWidth.Text) <> t.Width Then
                With R.Cells("colWidthEx")
                    .Value = t.Width - Val(cmbWidth.Text) : .ForeColor = Color.Green
                    If Math.Abs(.Value) > 10 Then .ForeColor = Color.Orange
                    If Math.Abs(.Value) > 20 Then .ForeColor = Color.Red
                End With
            End If
            Dim ph As Integer = GetProfileHeight(t.Width, t.Profile)
            If p_H <> ph Then R.Cells("colProfileEx").Value = ph - p_H
            If t.Clirense <> c_H Then
                With R.Cells("colClirensEx")
                    ' For clearance 338 against 343, od = 1 - 338/343 ≈ 0.015, which stays green.
                    .Value = t.Clirense - c_H : Dim od As Double = Math.Abs(1 - t.Clirense / c_H) : .ForeColor = Color.Green
                    If od > 3 / 100 Then .ForeColor = Color.Orange
                    If od > 4 / 100 Then .ForeColor = Color.Red
                End With
            End If
            R.Cells("colPrice").Value = t.Price
            ' Val returns 0 for non-numeric count text, giving a zero sum.
            R.Cells("colSumm").Value = t.Price * Val(cmbCount.Text)
            If t.NetEnds > 0 Then R.Cells("itmNet").Value = t.NetEnds
            If t.Ends > 0 Then R.Cells("itmEndYou").Value = t.Ends

            R.EndEdit()
        Next
    End Sub

    ''' <summary>
    ''' Fills the size lists with widths 135–355 in steps of 10, profiles 35–80 in steps of 5 and
    ''' rims 12–24. The defaults are 215/65 R16 and a count of 4. Selecting items raises
    ''' TextChanged, which runs DoCalculation, and checking the radios runs the handlers that fill
    ''' Filter slots 1 and 2.
    ''' </summary>
    Private Sub ftmTyres_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim i As Integer = 135
        While i <= 355
            cmbWidth.Items.Add(i)
            i += 10
        End While
        cmbWidth.SelectedItem = 215
        i = 35
        While i <= 80
            cmbProfile.Items.Add(i)
            i += 5
        End While
        cmbProfile.SelectedItem = 65
        i = 12
        While i <= 24
            cmbR.Items.Add(i)
            i += 1
        End While
        cmbR.SelectedItem = 16
        cmbCount.Text = 4
        cmbChangeWidth.SelectedItem = "10" : cmbChangeClir.SelectedItem = "10"
        rbtAllSession.Checked = True : rbtChangeAll.Checked = True
        ' Runs after cmbCount is set, so slot 2 compares stock against 4.
        rbtExistNow.Checked = True
    End Sub

    Private Shared Function GetRimDiameter(ByVal R As Integer) As Single
        Return R * dm
    End Function

    ''' <summary>
    ''' Outer diameter in mm: two sidewall heights plus the rim diameter.
    ''' </summary>
    Private Shared Function GetD(ByVal Width As Integer, ByVal Profile As Integer, ByVal Radius As Integer) As Single
        Return GetProfileHeight(Width, Profile) * 2 + GetRimDiameter(Radius)
    End Function

    Private Shared Function GetProfileHeight(ByVal Width As Integer, ByVal Profile As Integer) As Single
        Return Width * Profile / 100
    End Function

    Private Shared Function GetClierence(ByVal Width As Integer, ByVal Profile As Integer, ByVal Radius As Integer) As Single
        Return Math.Round(GetD(Width, Profile, Radius) / 2)
    End Function
    ''' <summary>
    ''' Refreshes the size labels and the rim filter on each edit. Partially typed, non-numeric text
    ''' throws, and the exception is swallowed. The clearance tolerance is shown as a share of the
    ''' outer diameter, for example 10 / 685.9 ≈ 1.5%.
    ''' </summary>
    Private Sub DoCalculation(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbProfile.TextChanged _
        , cmbR.TextChanged, cmbWidth.TextChanged, cmbChangeClir.TextChanged
        Try
            lblD.Text = FormatNumber(GetD(cmbWidth.Text, cmbProfile.Text, cmbR.Text), 0) & " мм"
            lblProfile.Text = FormatNumber(GetProfileHeight(cmbWidth.Text, cmbProfile.Text), 0) & " мм"
            lblR.Text = FormatNumber(GetRimDiameter(cmbR.Text), 0) & " мм"
            lblClirChange.Text = "мм [" & FormatPercent(Math.Abs(cmbChangeClir.Text / GetD(cmbWidth.Text, cmbProfile.Text, cmbR.Text)), 1) & "]"
            ' When chkCanChange is unchecked, names must contain " R16 " (the current rim), so
            ' only the same rim size is found.
            Filter(3) = IIf(chkCanChange.Checked, "", "tvName like '% R" & CInt(Val(cmbR.Text)) & " %'")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Late-bound sender: it needs Checked and Tag, and only the newly checked control writes its
    ''' Tag into slot 0.
    ''' </summary>
    Private Sub VendorChanging(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If sender.Checked = False Then Exit Sub
        Filter(0) = sender.Tag
    End Sub
    Private Sub UsingChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtUseSummer.CheckedChanged, rbtUseWinter.CheckedChanged, rbtAllSession.CheckedChanged
        If sender.Checked = False Then Exit Sub
        Filter(1) = sender.Tag
    End Sub
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Call BuildResults()
        Call RedrawResults()
    End Sub

    Private Sub chkCanChange_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCanChange.CheckedChanged
        Filter(3) = IIf(chkCanChange.Checked, "", "tvName like '% R" & CInt(Val(cmbR.Text)) & " %'")
    End Sub
    ''' <summary>
    ''' Returns True only when t.Width equals this object's Width, since any difference already
    ''' makes cW positive.
    ''' </summary>
    Public Function CanSetupOn(ByVal t As Tyre, ByVal CanUpDown As Boolean, ByVal CanWidth As Boolean) As Boolean
        Dim cW As Integer = Math.Abs(Width - t.Width)
        If (cW > 0) Or (Width <> t.Width And CanWidth) Then Return False
        Return True
    End Function

    ''' <summary>
    ''' With no changes allowed, the tolerance combos and the rim switch are disabled.
    ''' </summary>
    Private Sub rbtChangesNo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtChangesNo.CheckedChanged
        cmbChangeWidth.Enabled = Not sender.Checked : cmbChangeClir.Enabled = Not sender.Checked
        chkCanChange.Enabled = Not sender.Checked
    End Sub

    ''' <summary>
    ''' Invariant culture keeps the count formatted with a dot in the SQL text. Missing stock rows
    ''' count as 0 through isnull.
    ''' </summary>
    Private Sub SetExistStatus()
        If rbtExistAll.Checked Then Filter(2) = ""
        If rbtExistNow.Checked Then Filter(2) = String.Format(Globalization.CultureInfo.InvariantCulture, "isnull([freesCount], 0) >= {0}", Val(cmbCount.Text))
        If rbtExistNet.Checked Then Filter(2) = String.Format(Globalization.CultureInfo.InvariantCulture, "isnull([freetCount], 0) >= {0}", Val(cmbCount.Text))
    End Sub
    Private Sub ExStatusChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtExistAll.CheckedChanged, rbtExistNet.CheckedChanged, rbtExistNow.CheckedChanged
        Call SetExistStatus()
    End Sub

    Private Sub cmbCount_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbCount.TextChanged
        SetExistStatus()
    End Sub

    Private Sub rbtChangeWidth_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtChangeWidth.CheckedChanged
        cmbChangeClir.Enabled = Not sender.Checked : cmbChangeWidth.Enabled = sender.Checked
    End Sub

    Private Sub rbtChangeClir_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtChangeClir.CheckedChanged
        cmbChangeClir.Enabled = sender.Checked : cmbChangeWidth.Enabled = Not sender.Checked
    End Sub

    Private Sub rbtChangeAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtChangeAll.CheckedChanged
        cmbChangeClir.Enabled = sender.Checked : cmbChangeWidth.Enabled = sender.Checked
    End Sub

    ''' <summary>
    ''' The consumer reads Result late-bound for Code (the row's colID) and Count (Val of the count
    ''' text).
    ''' </summary>
    Private Sub SelectItem(sender As Object, e As EventArgs) Handles celldataRowTemplate1Column11.DoubleClick
        c_Result = New With {.Code = sender.ParentRow.Cells("colID").Value, .Count = Val(cmbCount.Text)}

        Dim RR As Integer = sender.ParentRow.Cells("colID").Value
        Application.DoEvents()
    End Sub

    Private Sub lnkLoadByAvto_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkLoadByAvto.LinkClicked
        Dim MM As New frmGetAvtoNode
        ' SelectModel returns Nothing when no model is chosen, and then the spec panel stays
        ' unchanged.
        Dim XE As Xml.XmlElement = MM.SelectModel
        If XE Is Nothing Then Return
        tyreSpec.LoadXML(XE)
        tyreSpec.Visible = True
    End Sub

    ''' <summary>
    ''' Selecting the combo items raises TextChanged, so the labels and the rim filter are
    ''' recalculated; CInt rounds fractional sizes to whole numbers.
    ''' </summary>
    Private Sub tyreSpec_TyreSelected(ByVal r As Double, ByVal w As Double, ByVal h As Double) Handles tyreSpec.TyreSelected
        cmbWidth.SelectedItem = CInt(w)
        cmbProfile.SelectedItem = CInt(h)
        cmbR.SelectedItem = CInt(r)
    End Sub
End Class
