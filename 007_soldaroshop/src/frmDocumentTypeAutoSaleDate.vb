Public Class frmDocumentTypeAutoSaleDate
    Private c_doc As OrderDocument
    Private c_start As String = ""
    Private c_shown As Date? = Nothing

    Public Sub New()
        ' Вызов необходим для конструктора форм Windows Forms.
        InitializeComponent()

        ' Добавьте все инициализирующие действия после вызова InitializeComponent().

    End Sub

    Public Function Edit(d As OrderDocument) As Boolean
        c_doc = d
        calDate.MinDate = CDate("01.01." & d.CreateDate.Year)
        calDate.MaxDate = CDate("31.12." & d.CreateDate.Year)
        c_start = c_doc.Date.ToShortDateString()
        c_shown = Nothing
        Try
            ' A value outside MinDate/MaxDate throws; the picker keeps its previous value,
            ' which is not written back to the document unless the user changes it.
            calDate.Value = c_doc.Date
        Catch ex As Exception
            c_shown = calDate.Value
        End Try
        Return ShowDialog(pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function


    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        With (c_doc)
            If Not c_shown.HasValue OrElse calDate.Value.Date <> c_shown.Value.Date Then .Date = calDate.Value
            ' Compared by day only, so an unchanged day skips saving but still returns OK.
            If .Date.ToShortDateString() <> c_start Then
                If .Save(Nothing) Then
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                    Me.Close()
                Else
                    ' On failure the dialog stays open.
                    UI.Error("Не удалось сохранить дату", Nothing)
                End If
            Else
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
                Return
            End If
        End With

    End Sub


End Class
