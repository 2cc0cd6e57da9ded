Partial Class frmZPVedomost
    Inherits System.Windows.Forms.Form

End Class
