Imports System.Collections.Specialized

Namespace soldaro.device.client
    ''' <summary>An online fiscal register (KKM) on the device server, addressed by its entry point.</summary>
    Public Class OnlineKKM
        ''' <summary>
        ''' The entry point that every operation of this register is sent to through Wire.Request.
        ''' </summary>
        Private ReadOnly c_path As String

        Public Sub New(entryPoint As String)
            c_path = entryPoint
        End Sub

        Public Class OperationResult
            Public Property IsOk As Boolean
            Public ReadOnly Property Results As New NameValueCollection
            ''' <summary>
            ''' Filled with the server's errors, the message of an exception thrown by the request,
            ''' or the local sum-check message.
            ''' </summary>
            Public ReadOnly Property Exceptions As New List(Of String)
        End Class

        Public Class Cheque
            ''' <summary>Taxation systems as the fiscal data format numbers them.</summary>
            Public Enum NalogModes
                Osno = 1
            End Enum

            Public Property DocumentNumber As String = ""
            Public Property DocumentInformation As String = ""
            Public Property DocumentBarcode As String = ""
            Public Property UserName As String = ""
            Public Property UserINN As String = ""
            Public Property ClientName As String = ""
            Public Property ClientINN As String = ""
            Public Property Email As String = ""
            Public Property NalogMode As NalogModes = NalogModes.Osno
            Public Property PrintIt As Boolean = True
            ''' <summary>When set, a cheque whose payments fall short of its items is refused before it is sent.</summary>
            Public Property EnableCheckSumm As Boolean = True
            Public ReadOnly Property Items As New List(Of Item)
            Public ReadOnly Property Payments As New List(Of Payment)

            Public Class Item
                Public Enum ItemTypes
                    Good = 1
                    ''' <summary>
                    ''' Several names in these enums share a value (Item and Good here, and the
                    ''' Russian names), so either name sends the same number.
                    ''' </summary>
                    Item = 1
                    Excise = 2
                    Service = 4
                    PaymentGiven = 10
                    ПредоплатаАванс = 10
                End Enum
                Public Enum NalogTaxes
                    Nds20 = 1
                    ''' <summary>
                    ''' Nds20 and Nds18 are the same value, and GetNalogByRate maps both rates 18
                    ''' and 20 to it.
                    ''' </summary>
                    Nds18 = 1
                    НДС18 = 1
                    Nds10 = 2
                    Mode6 = 6
                    БезНДС = 6
                End Enum
                Public Enum PaymentModes
                    Предоплата_100 = 1
                    Prepay = 1
                    Avans = 3
                    FullRaschet = 4
                    Полный_расчет = 4
                End Enum

                Public Property Name As String = ""
                Public Property Count As Double
                Public Property Price As Double
                ''' <summary>
                ''' The sum check takes Count × Price − Discount, so Discount is an amount for the
                ''' whole line, not per unit.
                ''' </summary>
                Public Property Discount As Double
                Public Property NalogTax As NalogTaxes = NalogTaxes.Mode6
                Public Property ItemType As ItemTypes = ItemTypes.Good
                Public Property PaymentMode As PaymentModes = PaymentModes.FullRaschet
                Public Property Devision As Integer
                Public Property MarkKIZ As String = ""
            End Class

            Public Class Payment
                Public Enum PaymentTypes
                    Cash = 0
                    Наличные = 0
                    Деньги = 0
                    Electronically = 1
                    ''' <summary>
                    ''' Electronically, Card and Bank are one value.
                    ''' </summary>
                    Card = 1
                    Bank = 1
                End Enum
                Public Property Type As PaymentTypes = PaymentTypes.Cash
                Public Property Sum As Double
            End Class
        End Class

        Public Shared Function GetNalogByRate(rate As Double, def As Cheque.Item.NalogTaxes) As Cheque.Item.NalogTaxes
            Select Case rate
                ' Rates are compared exactly as Doubles: 20.0 matches, while 19.99 falls to def.
                Case 18, 20 : Return Cheque.Item.NalogTaxes.Nds20
                Case 10 : Return Cheque.Item.NalogTaxes.Nds10
                Case Else : Return def
            End Select
        End Function

        Public Function Test() As OperationResult
            Return Run("test", Nothing)
        End Function

        Public Function Sale(ch As Cheque) As OperationResult
            Return Run("sale", ch)
        End Function

        Public Function Returns(ch As Cheque) As OperationResult
            Return Run("return", ch)
        End Function

        Public Function ReportX() As OperationResult
            Return Run("x", Nothing)
        End Function

        Public Function ReportZ() As OperationResult
            Return Run("z", Nothing)
        End Function

        Public Function PrintSlip(text As String) As OperationResult
            Return Run("slip", New With {text})
        End Function

        Private Function Run(op As String, args As Object) As OperationResult
            Dim res As New OperationResult
            ' Only a Cheque argument gets the sum check; the other operations go straight to the
            ' request.
            Dim ch = TryCast(args, Cheque)
            If ch IsNot Nothing AndAlso ch.EnableCheckSumm Then
                ' For example, lines of 2 × 150 with a discount of 20 and 1 × 45.5 give 280 + 45.5
                ' = 325.5; payments of 300 are less, so the cheque is refused. Both sides are
                ' rounded to two places before they are compared.
                Dim total = Math.Round(ch.Items.Sum(Function(i) i.Count * i.Price - i.Discount), 2)
                If Math.Round(ch.Payments.Sum(Function(p) p.Sum), 2) < total Then
                    res.Exceptions.Add(String.Format("Сумма оплат меньше итога чека ({0:n2})", total))
                    ' Returns without contacting the register, with IsOk False and the message as
                    ' the only exception.
                    Return res
                End If
            End If
            Try
                Dim r = Wire.Request(c_path, op, args)
                res.IsOk = Wire.IsOk(r)
                res.Exceptions.AddRange(Wire.Errors(r))
                res.Results.Add(Wire.Results(r))
            Catch ex As Exception
                ' A thrown request gives IsOk False and the exception's message, instead of an
                ' exception for the caller.
                res.IsOk = False
                res.Exceptions.Add(ex.Message)
            End Try
            Return res
        End Function
    End Class
End Namespace
