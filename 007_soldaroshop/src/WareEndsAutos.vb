''' <summary>
''' Opens the car ware-ends journal as one MDI child of the primary window, creating the form only
''' if none exists or the previous one was disposed, then activating it.
''' </summary>
Public Class WareEndsAutos
  Inherits WareEndsJournal

  Private c_form As frmAutoEnds

  Public Overrides ReadOnly Property ID() As Integer
    Get
      Return 2
    End Get
  End Property

  Public Overrides ReadOnly Property Name() As String
    Get
      Return "Автомобили"
    End Get
  End Property

  Public Overrides Sub Open()
    If c_form Is Nothing OrElse c_form.IsDisposed Then
      c_form = New frmAutoEnds
      c_form.MdiParent = pos.Program.PrimaryWindow
      c_form.Show()
    End If
    c_form.Activate()
  End Sub
End Class
