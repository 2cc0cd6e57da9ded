''' <summary>
''' Extends the surplus posting with a money entry. DoAction first saves an executed incoming
''' payment linked to the packet GUID. Its amount is each line's price times its surplus, summed.
''' DoAction then hands over to the base posting, which runs under this class's own ID, towaremoney.
''' It rates 85, just below the plain variant's 90 for the same condition. UnAction deletes every
''' money entry linked to the packet GUID and then runs the base reversal.
''' </summary>
Public Class CloserInvoiceActionToWareWithMoney : Inherits CloserInvoiceActionToWare
    Public Overrides ReadOnly Property Scope() As String
        Get
            Return "Излишки"
        End Get
    End Property
    Public Overrides ReadOnly Property ID() As String
        Get
            Return "towaremoney"
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Оприходовать с официальным зачетом на баланс"
        End Get
    End Property

    Public Overrides Function IsMustBeMe(ByVal source As WareDocument, ByVal cont As Contract, ByVal we As WareCheckCloser.ApplyData) As Integer
        If we.CheckCount > we.Count And we.MaterialReturn = 0 Then
            Return 85
        Else
            Return 0
        End If
    End Function

    Public Overrides Function DoAction(ByVal source As WareDocument, ByVal cont As Contract, ByVal check As WareCheck, ByVal items As System.Collections.Generic.List(Of WareCheckCloser.ApplyData)) As Boolean
        'Оприходовать
        Dim allm As Double = 0
        For Each ad As WareCheckCloser.ApplyData In items
            ' Each line is rounded to two places, half away from zero, before it is added. A price
            ' of 0.125 times a surplus of 1 adds 0.13.
            allm += Math.Round(ad.Price * (ad.CheckCount - ad.Count), 2, MidpointRounding.AwayFromZero)
        Next
        Dim mio As New MoneyIO
        With mio
            .Link = check.GUID
            .IsInput = True
            If check.FirstClose = Date.MinValue Then
                .Date = Now
            Else
                .Date = check.FirstClose
            End If
            .PayDate = .Date
            .Sum = allm
            .Type = MoneyIO.Types.Payment
            .State = MoneyIO.States.Executed
            .Devision = check.Devision
            .Contract = source.Contract
            .Description = "Излишки по документу №" & source.ExternalNumber & " (рег. №" & source.ID & ") от " & source.Date.ToShortDateString & ", Акт №" & check.ID
        End With
        ' If the payment cannot be saved, no goods are posted. If the base posting fails
        ' afterwards, the saved payment remains.
        If Not mio.Save() Then Return False

        Return MyBase.DoAction(source, cont, check, items)
    End Function

    Public Overrides Function UnAction(check As WareCheck) As Boolean
        ' Removes payments by the packet GUID, the same link set in DoAction, so a payment left
        ' from an earlier close is removed as well.
        Program.Session.Execute("delete from [dbo].[MoneyIO] where [pioLink] = '" & check.GUID.ToString & "'", False)

        Return MyBase.UnAction(check)
    End Function
End Class
