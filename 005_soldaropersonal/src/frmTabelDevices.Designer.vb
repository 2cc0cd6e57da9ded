<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmTabelDevices
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.lstItems = New ListBox With {.Location = New Point(10, 10), .Size = New Size(200, 200), .IntegralHeight = False}
        Me.numID = New NumericUpDown With {.Location = New Point(320, 10), .Width = 80, .Maximum = 1000000}
        Me.txtTitle = New TextBox With {.Location = New Point(320, 38), .Width = 180}
        Me.txtSerial = New TextBox With {.Location = New Point(320, 66), .Width = 180}
        Me.txtIP = New TextBox With {.Location = New Point(320, 94), .Width = 180}
        Me.numPort = New NumericUpDown With {.Location = New Point(320, 122), .Width = 80, .Maximum = 65535}
        Me.btnAdd = New Button With {.Text = "Добавить", .Location = New Point(10, 218)}
        Me.btnDelete = New Button With {.Text = "Удалить", .Location = New Point(91, 218)}
        Me.btnSave = New Button With {.Text = "Сохранить", .Location = New Point(320, 150)}
        Dim y = 13
        For Each t In {"Номер", "Наименование", "Серийный номер", "IP-адрес", "Порт"}
            Me.Controls.Add(New Label With {.Text = t, .Location = New Point(220, y), .AutoSize = True})
            y += 28
        Next
        Me.Controls.AddRange({lstItems, numID, txtTitle, txtSerial, txtIP, numPort, btnAdd, btnDelete, btnSave})
        Me.ClientSize = New Size(512, 250)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Text = "Устройства учета рабочего времени"
    End Sub

    Friend WithEvents lstItems As ListBox
    Friend WithEvents numID, numPort As NumericUpDown
    Friend WithEvents txtTitle, txtSerial, txtIP As TextBox
    Friend WithEvents btnAdd, btnDelete, btnSave As Button
End Class
