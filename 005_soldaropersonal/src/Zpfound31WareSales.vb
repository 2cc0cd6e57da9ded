' Registers calculation kind 31, a percentage of margin profit for the shop an employee is
' assigned to, taking the timesheet into account. It mirrors kind 2 by using External editing and
' the same ZPFoundGoodSalesEditor, so both kinds keep their settings in the FinanceZP's Value and
' excludeuser extra. Unlike kind 2, which reports CrossDevision False, it reports True.
Imports System
Imports System.Xml
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic
Imports soldaro.pos

Public Class ZPFound31WareSales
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
    ''' Builds a new editor on each call, already loaded from zpi.
    ''' </summary>
    Public Overrides Function CreateEditor(ByRef zpi As soldaro.personal.FinanceZP) As System.Windows.Forms.Control
        Dim dlg As New ZPFoundGoodSalesEditor
        dlg.SetZPI(zpi)
        Return dlg
    End Function


    Public Overrides ReadOnly Property CrossDevision() As Boolean
        Get
            Return True
        End Get
    End Property


    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 31
        End Get
    End Property


    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Запчасти: Процент с маржинальной прибыли по магазину приписки (с учетом табеля)"
        End Get
    End Property


End Class
