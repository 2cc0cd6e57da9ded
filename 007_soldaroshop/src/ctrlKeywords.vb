' Edits a list of keyword entries kept as item elements under data/keywords in an XmlDocument.
' Setting XmlData loads the entries into the grid. Each row's Tag holds its XmlElement, so edits,
' inserts and deletes change the document directly. XmlData must be set, and the document must
' have a data element, before any grid events fire. The shared CheckKeywords scores text against
' the same structure.
Imports Xceed.Grid
Imports soldaro.tasks.ext
Imports System.Xml
Imports soldaro.robot.command

Public Class ctrlKeywords

    ''' <summary>
    ''' Shared by every handler; grid rows point at elements inside this document.
    ''' </summary>
    Private c_xml As XmlDocument
    ''' <summary>
    ''' CheckKeywords uses the literal "keywords", so this value must stay equal to it.
    ''' </summary>
    Private ReadOnly c_scope As String = "keywords"

    Public Property XmlData() As XmlDocument
        Get
            Return c_xml
        End Get
        Set(ByVal Value As XmlDocument)
            c_xml = Value
            ' Assigning Nothing leaves the grid and insertion row as they were.
            If Not c_xml Is Nothing Then
                Me.InsertionRow1.Visible = True
                Me.LoadData()
            End If
        End Set
    End Property

    Private Sub LoadData()
        ' Create the container on first load so later AppendChild and RemoveChild calls have a
        ' parent.
        If c_xml("data")(c_scope) Is Nothing Then
            c_xml("data").AppendChild(c_xml.CreateElement(c_scope))
        End If

        ' Clearing first keeps a reassigned document from duplicating rows.
        Me.grdItems.DataRows.Clear()
        Dim node As XmlElement
        For Each node In c_xml("data")(c_scope).ChildNodes
            Dim row As DataRow = Me.grdItems.DataRows.AddNew
            row.Tag = node
            row.Cells("itmKeywords").Value = node.InnerText
            ' Only the exact string "True" checks the box; a missing or other value gives False.
            If node.GetAttribute("case") = "True" Then
                row.Cells("itmReg").Value = True
            Else
                row.Cells("itmReg").Value = False
            End If
            row.EndEdit()
        Next
    End Sub

    ''' <summary>
    ''' Редактирование в режиме встроенной ячейки, сохраняем введенное в тег строки
    ''' </summary>
    Private Sub EditRow(ByVal sender As System.Object, ByVal e As Xceed.Grid.EditLeftEventArgs) Handles celldataRowTemplate1Column1.EditLeft
        Dim node As XmlElement = sender.ParentRow.Tag
        node.InnerText = sender.Value
    End Sub

    ''' <summary>
    ''' Зафиксирована новая строка, добавляем в xml
    ''' </summary>
    Private Sub RowInserted(ByVal sender As System.Object, ByVal e As Xceed.Grid.RowInsertedEventArgs) Handles InsertionRow1.RowInserted
        Dim node As XmlElement = c_xml.CreateElement("item")
        e.DataRow.Tag = node
        node.InnerText = e.DataRow.Cells("itmKeywords").Value
        ' A blank checkbox cell compares as False, so the attribute becomes "False".
        If e.DataRow.Cells("itmReg").Value = True Then
            node.SetAttribute("case", "True")
        Else
            node.SetAttribute("case", "False")
        End If

        c_xml("data")(c_scope).AppendChild(node)
    End Sub

    ''' <summary>
    ''' Нажата клавиша delete при активной строке, удаляем строку
    ''' </summary>
    Private Sub DeleteHandler(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles celldataRowTemplate1Column1.KeyUp
        If e.KeyCode = Keys.Delete Then
            ' While the cell is being edited, Delete edits the text instead of removing the row.
            If Me.grdItems.CurrentCell.IsBeingEdited Then
                Return
            End If

            Dim node As XmlElement = sender.ParentRow.Tag
            c_xml("data")(c_scope).RemoveChild(node)
            sender.ParentRow.Remove()
        End If
    End Sub

    ''' <summary>
    ''' Проверяем подходит ли кличевые слова для текста
    ''' </summary>
    ''' <param name="source">Текст для поиска</param>
    ''' <param name="maxratio">Максимальный вохможный вес</param>
    Public Shared Function CheckKeywords(ByVal source As String, ByVal maxratio As Double, ByVal settigs As XmlDocument) As Double
        ' With no keywords element the score is 0.
        If settigs("data")("keywords") Is Nothing Then
            Return 0
        End If

        ' Because the result starts at 0, a negative entry score is never returned.
        CheckKeywords = 0
        Dim node As XmlElement
        For Each node In settigs("data")("keywords").ChildNodes
            If Trim(node.InnerText) = "" Then
                Continue For
            End If

            Dim ratio As Double = 0
            ' Terms are split on ";". Empty terms and a lone "-" are dropped.
            Dim arr() As String = Array.FindAll(Split(node.InnerText, ";"), Function(term) term <> "" AndAlso term <> "-")
            ' Each term gets an equal share. For example, with maxratio 10 and "a;b;-c;d", each
            ' term weighs 2.5. A source containing a, b and c scores 2.5.
            Dim rateln As Double = maxratio / arr.Length
            Dim comp As CompareMethod
            If node.GetAttribute("case") = "True" Then
                comp = CompareMethod.Binary
            Else
                comp = CompareMethod.Text
            End If

            Dim keyword As String
            For Each keyword In arr
                ' A leading dash marks a term that subtracts when found; Mid drops the dash.
                If keyword.StartsWith("-") Then
                    If InStr(1, source, Mid(keyword, 2), comp) > 0 Then
                        ratio -= rateln
                    End If
                Else
                    ' InStr matches substrings, so "cat" also matches "category".
                    If InStr(1, source, keyword, comp) > 0 Then
                        ratio += rateln
                    End If
                End If
            Next

            ' The best single entry wins; scores of different entries are not added.
            If ratio > CheckKeywords Then
                CheckKeywords = ratio
            End If
        Next
    End Function

End Class
