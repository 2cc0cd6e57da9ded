Imports NUnit.Framework
Imports soldaro.exceed
Imports Xceed.Grid

<TestFixture>
Public Class FilterRowTests
    ''' <summary>
    ''' Only itmFree gets a NullText, so the first test can tell whether the boolean field copies
    ''' its column's NullText into the filter row's cell.
    ''' </summary>
    Private Shared Function Grid() As GridControl
        Dim g As New GridControl
        For Each c In {"itmName", "itmDate", "itmSum", "itmFree"}
            g.Columns.Add(New Column(c, GetType(String)))
        Next
        g.Columns("itmFree").NullText = "Нет"
        Return g
    End Function

    <Test>
    Public Sub UnsetFieldShowsNothingRatherThanItsColumnsNullText()
        Dim fr As New FilterRow(Grid())
        fr.AddBoolean("itmFree", "actFree")
        Assert.That(fr.Row.Cells("itmFree").NullText, [Is].Empty)
    End Sub

    <Test>
    Public Sub FilledFieldsMakeTheWhereFragment()
        Dim updates = 0
        Dim fr As New FilterRow(Grid())
        ' The counter shows when FilterUpdated fires. Fields added between BatchBegin and
        ' BatchEnd(False) must not raise it, so it has to stay at 0 until a cell value is edited.
        AddHandler fr.FilterUpdated, Sub(s) updates += 1
        fr.BatchBegin()
        fr.AddTextField("itmName", "clName")
        With fr.AddRangeDate("itmDate", "[ordDate]")
            .HaveMin = True : .ValueMin = #2024-03-01#
            .HaveMax = True : .ValueMax = #2024-03-31#
        End With
        fr.AddRangeDouble("itmSum", "ordSum").HaveMax = True
        fr.AddBoolean("itmFree", "actFree")
        fr.BatchEnd(False)
        Assert.That(updates, [Is].EqualTo(0))
        fr.Row.Cells("itmName").Value = "O'Neil"
        Assert.That(updates, [Is].EqualTo(1))
        ' Expected fragment: the quote in the text is doubled inside like '%…%'. The date maximum
        ' becomes a strict bound at midnight of the following day. HaveMax on the sum with no
        ' ValueMax set compares with 0. The unset boolean adds no clause.
        Assert.That(fr.GetCurrentFilter(), [Is].EqualTo(
            "(clName like '%O''Neil%') and ([ordDate] >= '2024-03-01T00:00:00' and [ordDate] < '2024-04-01T00:00:00') and (ordSum <= 0)"))
        fr.Row.Cells("itmName").Value = ""
        ' The text clause is gone once its cell is emptied. A range flag changed on the field
        ' object only counts after ChangeDate for that column.
        CType(fr.GetField("itmDate"), FilterRow.DateRangeField).HaveMin = False
        fr.ChangeDate("itmDate")
        Assert.That(fr.GetCurrentFilter(), [Is].EqualTo("([ordDate] < '2024-04-01T00:00:00') and (ordSum <= 0)"))
    End Sub
End Class
