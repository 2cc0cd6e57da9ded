''' <summary>
''' Attach adds a right-docked, auto-hidden panel without a close button to the primary window's
''' dock manager. It fills the panel with a tasks list whose services are started before it is
''' added. Each call adds another panel and replaces the reference in c_doc.
''' </summary>
Public Class tasksservice

    Private WithEvents c_doc As DevExpress.XtraBars.Docking.DockPanel

    Public Sub Attach()
        c_doc = pos.Program.PrimaryWindow.DockManager1.AddPanel(DevExpress.XtraBars.Docking.DockingStyle.Right)
        With c_doc
            .Text = "Планировщик задач"
            .TabText = "Задачи"
            .Width = 700
            .Image = My.Resources.note_pin
            .Visibility = DevExpress.XtraBars.Docking.DockVisibility.AutoHide
            .Options.ShowCloseButton = False

            Dim _c As New ctrlTasksList
            With _c
                .Dock = DockStyle.Fill
                .StartServices()
            End With
            .Controls.Add(_c)

        End With
    End Sub


End Class
