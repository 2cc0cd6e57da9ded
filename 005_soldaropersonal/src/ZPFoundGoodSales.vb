' Defines calculation kind 2, a percentage of department parts margin that takes the timesheet
' into account. With External editing, its CreateEditor returns a ZPFoundGoodSalesEditor whose
' changes go into the FinanceZP's Value and its excludeuser setting.
Imports soldaro.pos
Imports System
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic
Public Class ZPFoundGoodSales
    Inherits ZPFound

    Public Overrides ReadOnly Property Destination() As Destinations
        Get
            Return Destinations.Manager
        End Get
    End Property

    Public Overrides Function DoCalculation(ByVal manager As Manager, ByVal period As FinancePeriod, ByVal settings As System.Xml.XmlDocument) As FoundResult
        Return Nothing
    End Function

    Public Overrides ReadOnly Property EditMode() As EditModes
        Get
            Return EditModes.External
        End Get
    End Property

    ''' <summary>
    ''' A new editor is created on every call, and SetZPI loads the record's current values into its
    ''' controls before the control is returned.
    ''' </summary>
    Public Overrides Function CreateEditor(ByRef zpi As soldaro.personal.FinanceZP) As System.Windows.Forms.Control
        Dim dlg As New ZPFoundGoodSalesEditor
        dlg.SetZPI(zpi)
        Return dlg
    End Function

    Public Overrides ReadOnly Property CrossDevision() As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 2
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Запчасти: Процент с маржинальной прибыли по отделу (с учетом табеля)"
        End Get
    End Property


End Class
