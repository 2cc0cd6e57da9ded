' Describes a fixed kind of good for work or service lines: its identifier and display name are
' constants, an order entry's name is never editable and no code is shown, and editing an entry is
' passed to a repair-line form.
Option Strict Off
Option Explicit On

Imports soldaro.shop

Public Class GoodTypeWork
    Inherits Good

    Sub New()

    End Sub


    Public Overrides ReadOnly Property ID() As Integer
        Get
            ' A constant, so every instance reports the same identifier.
            Return 2000
        End Get
    End Property


    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Работа/услуга"
        End Get
    End Property


    Public Overrides ReadOnly Property NameEditMode() As soldaro.shop.Good.NameEditModes
        Get
            Return NameEditModes.None
        End Get
    End Property


    Public Overrides Function AllowEditName(ByVal ore As OrderEntry) As Boolean
        Return False
    End Function


    ''' <summary>A work line added to a sale takes its title, price, place and workers in the shop's repair-line editor.</summary>
    Public Overrides Function EditEntry(ByVal oe As OrderEntry) As Boolean
        ' The Using block disposes the form once Edit returns, and Edit's result becomes this
        ' method's result.
        Using f As New frmGoodRepairEditEntry
            Return f.Edit(oe)
        End Using
    End Function


    Public Overrides ReadOnly Property ShowCode() As Boolean
        Get
            Return False
        End Get
    End Property
End Class
