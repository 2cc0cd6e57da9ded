''' <summary>
''' Defines the vendor-payment finance document type, identified as 30, with editing through
''' frmBankIOVendorPayment. GetAcceptScript appends acceptance SQL to the caller's collection and
''' does not run it. The constructor subscribes handlers to BankIOAccept and BankIOUnAccept that add
''' bonus and cleanup statements to e.sqls. Every MoneyIO row created here carries the document GUID
''' in its link, and the unaccept handler deletes by that link.
''' </summary>
Public Class FinanceDocumentVendorPayment
    Inherits FinanceDocumentType
    Public Overrides Function Edit(ByVal bio As BankIO) As Boolean
        Dim f As New frmBankIOVendorPayment
        Return f.Edit(bio)
    End Function
    Public Overrides ReadOnly Property Icon As System.Drawing.Image
        Get
            Return My.Resources.money_delete_16
        End Get
    End Property

    Public Overrides ReadOnly Property QuickAccess As Boolean
        Get
            Return True
        End Get
    End Property
    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 30
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Оплата поставщику"
        End Get
    End Property

    ''' <summary>
    ''' When a contract is set, a MoneyIO row linked to the document's GUID is inserted, dated by
    ''' the bank date. The BankIO row is stamped as accepted in every case.
    ''' </summary>
    Public Overrides Sub GetAcceptScript(bio As BankIO, c As Specialized.StringCollection)
        If bio.Contract > 0 Then
            Dim sm As New services.SQL.classSQLCollection
            With sm
                .Add("[pioDate]", bio.BankDate, False)
                .Add("[pioPayDate]", bio.BankDate, False)
                .Add("[pioLink]", bio.GUID, False)
                .Add("[pioContract]", bio.Contract, False)
                .Add("[pioSum]", bio.Summ, False)
                .Add("[pioDevision]", DevisionServices.CurrentDevision.ID, False)
                .Add("[pioType]", 1, False)
                .Add("[pioState]", 1, False)
                .Add("[pioIsInput]", 1, False)
                ' With InNumber "45" and ID 12 this yields "<name> №45 (рег. №12), <description>";
                ' with a blank InNumber it yields " №12". Mid cuts the result to 250 characters.
                .Add("[pioDescription]", Mid(bio.GetDefinition.Name & If(bio.InNumber = "", " №" & bio.ID, " №" & bio.InNumber & " (рег. №" & bio.ID & ")") & ", " & bio.Description, 1, 250), False)
            End With
            c.Add("insert into [dbo].[MoneyIO] " & sm.InsertData())
        End If
        Dim s As New services.SQL.classSQLCollection
        With s
            ' These two values are SQL function text, which is why their flag is True while the
            ' literal values above use False.
            .Add("[bioAccepted]", "getdate()", True)
            .Add("[bioAcceptor]", "suser_sname()", True)
        End With
        c.Add("UPDATE [dbo].[BankIO]  " & s.UpdateData() & " where [bioID] = " & bio.ID)
    End Sub
    Public Sub New()
        AddHandler BankIOAccept, Sub(e)
                                     ' The handler runs for every accepted document, so this check
                                     ' limits it to this type with a contract present.
                                     If e.doc.Type = ID AndAlso Not e.cont Is Nothing Then
                                         For Each bd As ctrlBonus.BonusData In ctrlBonus.GetBonusData(e.cont)
                                             If bd.Active Then
                                                 Dim bonusContract As New Contract(bd.Contract, Nothing)
                                                 ' A missing bonus contract throws, which stops the
                                                 ' acceptance instead of writing a row to a
                                                 ' nonexistent account.
                                                 If bonusContract.ID = 0 Then Throw New Exception("Не верные настройки бонусного счета (отсутствует счет №" & bd.Contract & ")")
                                                 ' The bonus is the sum times ByPay percent, rounded
                                                 ' to whole units away from zero: 1250 at 2% gives
                                                 ' 25, and 1225 at 2% gives 24.5, which becomes 25.
                                                 Dim cv As Double = Math.Round(e.doc.Summ * (bd.ByPay / 100), 0, MidpointRounding.AwayFromZero)
                                                 Dim cdoc As String = ""
                                                 ' The contract is named by its external number when
                                                 ' present, otherwise by its internal ID.
                                                 If e.cont.InNumber <> "" Then
                                                     cdoc = e.cont.InNumber
                                                 Else
                                                     cdoc = e.cont.ID
                                                 End If
                                                 ' A bonus that rounds to zero produces no MoneyIO
                                                 ' row.
                                                 If cv <> 0 Then
                                                     ' Unlike GetAcceptScript, this row is dated by the
                                                     ' document date and is created already executed with
                                                     ' Type 0; its GUID link lets the unaccept handler
                                                     ' remove it.
                                                     With New MoneyIO(0, Nothing)
                                                         .Link = e.doc.GUID
                                                         .Type = 0
                                                         .State = MoneyIO.States.Executed
                                                         .IsInput = True
                                                         .IsManual = False
                                                         .Devision = DevisionServices.CurrentDevision.ID
                                                         .Date = e.doc.Date
                                                         .PayDate = e.doc.Date
                                                         .Sum = cv
                                                         .Contract = bd.Contract
                                                         .Description = Name & " №" & e.doc.InNumber & " (рег. №" & e.doc.ID & ") на сумму " & FormatNumber(e.doc.Summ, 2) & ", договор №" & cdoc
                                                         e.sqls.Add(.SaveSQL)
                                                     End With
                                                 End If
                                             End If
                                         Next
                                     End If
                                 End Sub
        AddHandler BankIOUnAccept, Sub(e As BankIOAcceptArgs)
                                       ' This handler has no type check, so unaccepting any
                                       ' document deletes every MoneyIO row whose link equals that
                                       ' document's GUID.
                                       e.sqls.Add("delete from MoneyIO where pioLink = '" & e.doc.GUID.ToString & "'")
                                   End Sub
    End Sub
End Class
