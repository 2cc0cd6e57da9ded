' Compares a bank acquiring register loaded from an Excel workbook with the acquiring records
' stored in the database for a chosen organisation. Choosing an organisation enables the browse
' button. Loading a file parses its OTCH sheet into the shared items list, and LoadItems then
' queries the database over that list's date span and fills the grid. For each database record,
' FindLink claims at most one unused bank row and marks it Used so that it cannot match again.
' Unmatched records and commission mismatches are highlighted in khaki, and unaccepted records are
' greyed out.
Imports System
Imports System.Data
Imports System.Xml
Imports lordetra.ui
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports soldaro.data
Imports soldaro.proc
Imports soldaro.services
Imports System.Drawing
Imports GemBox.Spreadsheet


Public Class frmAcquaringCompare
    ''' <summary>
    ''' One row of the bank register, filled from fixed column positions of the OTCH sheet; Used is
    ''' set once FindLink pairs it with a database record.
    ''' </summary>
    Public Class BankOperation
        Public Organisation As String
        Public Merchant As String
        Public PosNumber As String
        Public [Date] As Date
        Public Summ As Double
        Public Comission As Double
        Public ToPay As Double
        Public IsOwn As Boolean
        Public Last4Digits As String
        Public AuthCode As String
        Public Used As Boolean = False
    End Class
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rows of the most recently loaded register. The list is rebuilt on each browse, so every
    ''' comparison starts with all Used flags false.
    ''' </summary>
    Private items As List(Of BankOperation)

    Private Sub btnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowse.Click
        If dlgOpen.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        txtFile.Text = dlgOpen.FileName

        Dim reestr As ExcelFile
        Dim sheet As ExcelWorksheet

        Try
            reestr = ExcelFile.Load(dlgOpen.FileName)
        Catch ex As Exception
            UI.Error("Не удалось открыть файл: " & ex.Message, Nothing)
            Exit Sub
        End Try

        'проверяем, является ли наш формат:
        If Not reestr.Worksheets.Contains("OTCH") Then
            UI.Error("Выбранный файл не является реестром из банка", Nothing)
            Exit Sub
        End If

        sheet = reestr.Worksheets("OTCH")
        items = New List(Of BankOperation)
        ' Columns are read by index: 0 to 4 from the start, 5 as the fallback amount, 7 to 11
        ' after that; column 6 is not read.
        For i As Integer = 0 To sheet.Rows.Count - 1
            Dim itemAuthCode As ExcelCell = sheet.Cells(i, 11)
            ' Rows whose column 11 is empty or not numeric are skipped, so only rows carrying a
            ' numeric auth code become operations.
            If itemAuthCode.Value Is Nothing OrElse Not IsNumeric(CStr(itemAuthCode.Value)) Then
                Continue For 'исклюаем пустые строки
            End If
            Dim rec As New BankOperation
            With rec
                .Organisation = sheet.Cells(i, 0).Value
                .Merchant = sheet.Cells(i, 1).Value
                .PosNumber = sheet.Cells(i, 2).Value
                .Date = sheet.Cells(i, 3).Value
                ' When column 4 is empty, the amount comes from column 5 with its sign flipped, so
                ' 150 there becomes Summ -150.
                If sheet.Cells(i, 4).Value IsNot Nothing Then
                    .Summ = sheet.Cells(i, 4).Value
                Else
                    .Summ = -sheet.Cells(i, 5).Value
                End If
                .Comission = sheet.Cells(i, 7).Value
                .ToPay = sheet.Cells(i, 8).Value
                .IsOwn = sheet.Cells(i, 9).Value = "+"
                .Last4Digits = sheet.Cells(i, 10).Value
                .AuthCode = sheet.Cells(i, 11).Value
            End With
            items.Add(rec)
        Next

        LoadItems()
    End Sub
    Private Function GetLastDate() As Date
        ' With no rows this returns Nothing, which for Date is its minimum value.
        If items.Count = 0 Then Return Nothing
        Dim result As Date = items(0).Date
        For Each item As BankOperation In items
            If item.Date > result Then result = item.Date
        Next
        Return result
    End Function
    Private Function GetFirstDate() As Date
        If items.Count = 0 Then Return Nothing
        Dim result As Date = items(0).Date
        For Each item As BankOperation In items
            If item.Date < result Then result = item.Date
        Next
        Return result
    End Function
    ''' <summary>
    ''' Попытка найти связаную операцию по предоставленным атрибутам
    ''' </summary>
    Private Function FindLink(auth As String, opdate As Date, card As String, summ As Double) As BankOperation
        'поиск по Ауз. коду
        Dim op As BankOperation
        ' First pass matches on auth code plus calendar day. It takes the first unused row in file
        ' order.
        For Each op In items
            If Not op.Used Then
                ' Comparing ToShortDateString strings ignores the time of day, so 10:15 and 18:40
                ' on the same day match.
                If op.AuthCode = auth And op.Date.ToShortDateString = opdate.ToShortDateString Then
                    op.Used = True
                    Return op
                End If
            End If
        Next

        'поиск по последним четырем цифрам карты
        Dim c As String = Mid(card, card.Length - 3)
        ' Second pass is used only when no auth-code match exists. Mid is 1-based, so for a
        ' 16-character card Mid(card, 13) yields characters 13 to 16, the last four digits; amount
        ' and day must also match exactly.
        For Each op In items
            If Not op.Used Then
                If op.Last4Digits = c And op.Summ = summ And op.Date.ToShortDateString = opdate.ToShortDateString Then
                    op.Used = True
                    Return op
                End If
            End If
        Next

        Return Nothing
    End Function
    Private Sub LoadItems()
        grdItems.DataRows.Clear()
        ' The query range spans the earliest to the latest register date. These must be read
        ' before the grid is filled, because FindLink mutates items but not their dates.
        Dim d0 As Date = GetFirstDate()
        Dim d1 As Date = GetLastDate()

        ' Appending 23:59:59 to the upper bound keeps records from the whole last day. The
        ' procedure needs the ID of the selected organisation, which the browse button guarantees
        ' is set.
        Dim r As SessionReader = Session.ExecuteReader("exec dbo.bank_acquaringrecords " & cmbOrganisation.SelectedItem.ID &
                                              ", '" & d0.ToShortDateString & "', '" & d1.ToShortDateString & " 23:59:59'", False, Nothing)
        While r.Read
            Dim row As Xceed.Grid.DataRow = grdItems.DataRows.AddNew()
            row.Cells("itmRec").Value = CInt(r("acqID"))
            row.Cells("itmType").Value = CStr(r("acqType"))
            row.Cells("itmNumber").Value = CStr(r("acqCard"))
            row.Cells("itmOwner").Value = CStr(r("acqOwner"))
            ' Round-tripping through a short date string drops the time, so the grid shows the day
            ' only.
            row.Cells("itmDate").Value = CDate(CDate(r("acqDate")).ToShortDateString)
            Dim x As New XmlDocument
            ' acqEx holds XML with a data root whose TermNum, MerchNum, AuthCode, RRN and IsPIN
            ' children supply the terminal columns.
            x.LoadXml(r("acqEx"))

            row.Cells("itmTerminal").Value = x("data")("TermNum").InnerText
            row.Cells("itmMerchant").Value = x("data")("MerchNum").InnerText
            row.Cells("itmAuthCode").Value = x("data")("AuthCode").InnerText
            row.Cells("itmRRN").Value = x("data")("RRN").InnerText
            row.Cells("itmPin").Value = If(x("data")("IsPIN").InnerText = "1", "Да", "")
            ' Records are matched in reader order, so an earlier record claims a shared bank row
            ' before a later one can.
            Dim link As BankOperation = FindLink(x("data")("AuthCode").InnerText, r("acqDate"), r("acqCard"), r("acqAmount"))
            x = Nothing
            row.Cells("itmSumm").Value = CDbl(r("acqAmount"))
            row.Cells("itmComission").Value = CDbl(r("acqComission"))
            ' The commission is the percentage applied to the amount, rounded half away from zero:
            ' 1234.56 at 2.1 gives 25.92576, which becomes 25.93.
            row.Cells("itmComissionSumm").Value = CDbl(Math.Round(r("acqAmount") * r("acqComission") / 100, 2, MidpointRounding.AwayFromZero))
            If link IsNot Nothing Then
                row.Cells("linkSumm").Value = link.Summ
                row.Cells("linkComm").Value = link.Comission
                row.Cells("linkAuth").Value = link.AuthCode
                row.Cells("linkLast4Digits").Value = link.Last4Digits
                ' The bank's commission is compared with the computed commission sum, not the
                ' percentage, so any difference after rounding flags the cell.
                If link.Comission <> row.Cells("itmComissionSumm").Value Then
                    row.Cells("linkComm").BackColor = Color.Khaki
                End If
            Else
                row.BackColor = Color.Khaki
            End If

            ' A sales order takes priority. Otherwise the warehouse document type code selects a
            ' WareIODocument whose Name labels the number.
            If Not IsDBNull(r("ordID")) Then
                row.Cells("itmDoc").Value = "Реализация №" & r("ordID")
            ElseIf Not IsDBNull(r("wdcID")) Then
                Dim doc As WareIODocument = DirectCast(WareIODocumentTypes(CStr(r("wdcType"))), WareIODocument)

                row.Cells("itmDoc").Value = doc.Name & " №" & r("wdcID")
            End If
            ' Records with acqAccepted false stay in the grid but are drawn grey.
            If Not r("acqAccepted") Then
                'неподтвержденные записи серым цветом:
                row.ForeColor = Color.Gray
            End If

            row.EndEdit()
        End While
        r.Close()
    End Sub

    Private Sub frmAcquaringCompare_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        For Each o As Organisation In Organisation.GetOrgs(True, True)
            cmbOrganisation.Items.Add(o)
        Next
    End Sub

    Private Sub cmbOrganisation_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbOrganisation.SelectedIndexChanged
        ' Browse stays disabled until an organisation is chosen, because LoadItems reads
        ' SelectedItem.ID.
        btnBrowse.Enabled = cmbOrganisation.SelectedItem IsNot Nothing
    End Sub
End Class
