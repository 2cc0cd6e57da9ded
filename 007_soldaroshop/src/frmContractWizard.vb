''' <summary>
''' Form class whose body declares no members or handlers.
''' </summary>
Public Class frmContractWizard

End Class
