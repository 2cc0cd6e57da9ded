' Holds bank statement data and the results of matching each payment to a client and contract. A
' ClientBank subclass reads a statement in Import and returns an ImportResult of BankItem rows.
' GetContract turns one row into candidate contracts through a stored procedure. RecogniseItem
' records how a row was matched. ContractData wraps a contract with its balance and, when asked,
' loads its recent orders or external documents. ClientBanks finds the ClientBank plugins once and
' then reuses that collection.
Imports System.IO, DevExpress.Spreadsheet, DevExpress.Export, DevExpress.Portable.Input, lordetra.Robot, soldaro.wms.ext, lordetra.Tasks.Commands, soldaro.services

Partial Public Class frmBankInvoice
    Inherits System.Windows.Forms.Form


    Partial Public Class RecogniseItem

        ''' <summary>
        ''' notFound is the first member and so has the value zero, so a new RecogniseItem starts
        ''' with ResultLevel set to notFound.
        ''' </summary>
        Public Enum ResultLevels

            notFound
            multipled
        End Enum

        ''' <summary>
        '''     Флаг требуется списание средств
        ''' </summary>
        Public Property IsInput As Boolean = False

        ''' <summary>
        '''     Уровень результата
        ''' </summary>
        Public Property ResultLevel As ResultLevels

        ''' <summary>
        '''     Предсказанный тип документа
        ''' </summary>
        Public Property ProjectedType As FinanceDocumentType

        Public Property ProjectedTypeRatio As Double = 0

        ''' <summary>
        '''     Найденный клиент
        ''' </summary>
        Public Property FoundedClient As Client

        ''' <summary>
        '''     Назначенный договор
        ''' </summary>
        Public Property AssignedContract As ContractData

        ''' <summary>
        '''     Список найденных договоров
        ''' </summary>
        Public Property ResultContracts As New List(Of ContractData)

        ''' <summary>
        '''     Список связанных договоров
        ''' </summary>
        Public Property LinkedContracts As New List(Of ContractData)

        ''' <summary>
        '''     Ручное назначение
        ''' </summary>
        Public Property ManualReAssigned As Boolean = False

        ''' <summary>
        '''     Исключить из черно-выписки
        ''' </summary>
        Public Property Exclude As Boolean = False

        ''' <summary>
        ''' Extra name/value pairs, created empty with each item so that callers can add to it
        ''' without first checking for Nothing.
        ''' </summary>
        Public Property Ex As New Collections.Specialized.NameValueCollection

    End Class

    Public Class ContractData

        Public Property Contract As Contract

        Public Property Raiting As Double = 0

        Public Property Balance As Double = 0

        Public Sub New()

        End Sub

        ''' <summary>
        ''' Builds the contract from the current row of the same reader. Balance stays at 0 when
        ''' pioBalance is DBNull, so the query feeding this reader must return a pioBalance column.
        ''' </summary>
        Public Sub New(reader As SessionReader)
            Contract = New Contract(reader)
            If Not IsDBNull(reader("pioBalance")) Then
                Balance = reader("pioBalance")
            End If
        End Sub

        Public Property Orders As New List(Of Realisation)

        ''' <summary>
        ''' Adds the contract's ten most recent orders, newest first, each with its total from
        ''' shop_OrderSums. The list is not cleared first, so a second call adds the same orders
        ''' again. Contract must be set, because its ID goes straight into the query text.
        ''' </summary>
        Public Sub BuildExtras()
            Dim reader = Program.Session.ExecuteReader(
                                "select top 10 ordID, oreSumm " &
                                " from Orders inner join shop_OrderSums os on ordID = os.oreOrder" &
                                " where ordContract = " & Contract.ID & " order by ordDate desc")

            While reader.Read
                Orders.Add(New Realisation(reader))
            End While
            reader.Close()
        End Sub

        Public Class Realisation
            Public Property ID As Integer


            Public Property Summ As Double

            ''' <summary>
            ''' The sum is rounded to two decimals with halves going away from zero, so 2.125
            ''' becomes 2.13.
            ''' </summary>
            Public Sub New(read As SessionReader)
                ID = read("ordID")
                Summ = Math.Round(read("oreSumm"), 2, MidpointRounding.AwayFromZero)
            End Sub

        End Class


        Public Property ExternalDocs As New List(Of ExtDoc)

        ''' <summary>
        ''' Adds up to twenty of the contract's external documents, newest first, keeping only the
        ''' number and date of each. As with BuildExtras, repeated calls append to the list and
        ''' Contract must already be set.
        ''' </summary>
        Public Sub BuildVendorExtras()
            Dim reader = Program.Session.ExecuteReader(
                                "select top 20 indNumber, indDate, indSumm" &
                                " from ExternalDocuments" &
                                " where indContract = " & Contract.ID & " order by indDate desc")

            While reader.Read
                ExternalDocs.Add(New ExtDoc With {
                                 .Number = reader("indNumber"),
                                 .DocDate = reader("indDate")
                                 })
            End While
            reader.Close()
        End Sub

        Public Class ExtDoc

            Public Property Number As String
            Public Property DocDate As Date
        End Class
    End Class



End Class

Public MustInherit Class ClientBank

    ''' <summary>
    ''' RS starts as an empty string, while Items stays Nothing until the importer assigns a list.
    ''' </summary>
    Public Class ImportResult

        Public Property RS As String = ""
        Public Property Items As List(Of BankItem)

    End Class

    Public Class BankItem

        Public Sub New()

        End Sub

        Public Property ID As String
        Public Property PayDate As Date
        Public Property BankDate As Date
        Public Property PaySumm As Double
        Public Property PayDescription As String

        'Плательщик/Получатель
        Public Property PayerINN As String
        Public Property PayerKPP As String
        Public Property PayerTitle As String
        Public Property PayerRS As String
        Public Property PayerBIK As String

        Public Property PayerBank As String
        Public Property PayerBankKS As String

        Public Property DestinationINN As String
        Public Property DestinationKPP As String
        Public Property DestinationTitle As String
        Public Property DestinationRS As String

    End Class


    ''' <summary>
    ''' ID, Name and Shedule must be supplied by every importer; Icon is optional and falls back to
    ''' Nothing.
    ''' </summary>
    Public MustOverride ReadOnly Property ID As String

    Public MustOverride ReadOnly Property Name As String

    Public MustOverride ReadOnly Property Shedule As Boolean

    Public Overridable ReadOnly Property Icon As Image
        Get
            Return Nothing
        End Get
    End Property

    Public MustOverride Function Import() As ImportResult

    ''' <summary>
    ''' Looks up candidate contracts for a statement row using the payer's INN and KPP and the
    ''' destination account. One Contract is built per row the procedure returns, so the list is
    ''' empty when nothing matches.
    ''' </summary>
    Public Shared Function GetContract(bi As BankItem) As List(Of Contract)

        Dim p As New SQL.classSQLCollection

        With p
            .Add("inn", bi.PayerINN)
            .Add("kpp", bi.PayerKPP)
            .Add("rs", bi.DestinationRS)
        End With


        ' The parameters are passed in the order inn, kpp, rs, as collected above.
        Dim reader = Program.Session.ExecuteReader("exec bank_clientbankcontragent " & p.GetSPParameters)

        GetContract = New List(Of Contract)()

        While reader.Read
            GetContract.Add(New Contract(reader))
        End While

        ' The reader is closed once every row has been read, and the list held in the function
        ' name is the result.
        reader.Close()

    End Function


End Class

Module ClientBankModule

    Private c_clientbanks As Collection

    ''' <summary>
    ''' The plugins are loaded on the first read and cached. If the lookup returns Nothing, it is
    ''' tried again on the next read.
    ''' </summary>
    Public ReadOnly Property ClientBanks As Collection
        Get
            If c_clientbanks Is Nothing Then
                c_clientbanks = soldaro.services.Plugin.GetPluginsByType(GetType(ClientBank))
            End If

            Return c_clientbanks
        End Get
    End Property


End Module
