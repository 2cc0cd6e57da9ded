Public Class frmMoveToDevision
	''' <summary>
	''' InitializeComponent must run first; until then every designer control is Nothing.
	''' </summary>
	Public Sub New()

		' This call is required by the Windows Form Designer.
		InitializeComponent()

	End Sub
End Class
