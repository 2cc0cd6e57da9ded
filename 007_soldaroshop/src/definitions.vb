' Defines two finance document types for bank records: a funds-withdrawal type and a salary type.
' Each supplies an editor form, a numeric ID, a display name and an IsThis score, where 0 rules
' the type out for a transaction and a larger value is a stronger match. The salary type also
' builds SQL accept and un-accept scripts into a caller-supplied StringCollection. Accepting may
' first require importing an XML payroll register, then adds one correction row per register entry
' and marks the bank record accepted; un-accepting removes those rows by the record's GUID and
' clears the acceptance fields.
Imports soldaro.pos
Imports soldaro.services
Imports soldaro.services.SQL
Imports System.Xml

Public Class FinanceDocumentVivodSredstv
    Inherits FinanceDocumentType

    Public Overrides Function Edit(ByVal bio As BankIO) As Boolean
        Return (New frmBankIOSimpleForm).Edit(bio)
    End Function
    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 12
        End Get
    End Property
    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Вывод средств"
        End Get
    End Property
    Public Overrides ReadOnly Property NeedContract() As Boolean
        Get
            Return False
        End Get
    End Property
    Public Overrides ReadOnly Property CanConfig() As Boolean
        Get
            Return True
        End Get
    End Property
    Public Overrides Function Config(ByVal xml As XmlDocument) As Boolean
        Return (New frmFinanceDocumentSimpleKeywords).Edit(xml)
    End Function
    ''' <summary>
    ''' Only outgoing payments with no assigned contract are scored. The payment description,
    ''' recipient title and INN are joined with spaces and matched against the keywords held in
    ''' settings, which Config edits. The 2 is passed to CheckKeywords unchanged.
    ''' </summary>
    Public Overrides Function IsThis(ByVal bt As frmBankInvoice.RecogniseItem, ByVal settings As XmlDocument) As Double
        If Not bt.IsInput Then
            If bt.AssignedContract Is Nothing Then
                Return ctrlKeywords.CheckKeywords(bt.BankItem.PayDescription & " " & _
                                                    bt.BankItem.DestinationTitle & " " & _
                                                    bt.BankItem.DestinationINN, 2, settings)
            Else
                Return 0
            End If
        Else
            Return 0
        End If
    End Function
End Class
Public Class FinanceDocumentZarplata
    Inherits FinanceDocumentType

    Public Overrides Function Edit(ByVal bio As BankIO) As Boolean
        Return (New frmFinanceDocumentZarplata).Edit(bio)
    End Function
    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 11
        End Get
    End Property
    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Зарплата"
        End Get
    End Property
    Public Overrides ReadOnly Property NeedContract() As Boolean
        Get
            Return False
        End Get
    End Property
    Public Overrides ReadOnly Property CanConfig() As Boolean
        Get
            Return False
        End Get
    End Property
    Public Overrides Function IsThis(ByVal bt As frmBankInvoice.RecogniseItem, ByVal settings As XmlDocument) As Double
        If Not bt.IsInput Then
            ' Either phrase found anywhere in the description, compared case-insensitively, gives
            ' a fixed score of 1000. Any other outgoing payment, and every incoming one, scores 0.
            If InStr(bt.BankItem.PayDescription, "Заработная плата", CompareMethod.Text) > 0 Or InStr(bt.BankItem.PayDescription, "Аванс по зараб", CompareMethod.Text) > 0 Then
                Return 1000
            Else
                Return 0
            End If
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Undoes GetAcceptScript by deleting only the correction rows whose zpcLink equals this
    ''' record's GUID. FinanceZPFixed rows added during acceptance are left in place.
    ''' </summary>
    Public Overrides Sub GetUnAcceptScript(bio As BankIO, c As Specialized.StringCollection)
        c.Add("delete from [dbo].[FinanceZPCorrect] where [zpcLink] is not null and [zpcLink] = '" & bio.GUID.ToString & "'")
        c.Add("UPDATE [dbo].[BankIO] SET bioAccepted = NULL, bioAcceptor = NULL where [bioID] = " & bio.ID)
    End Sub

    Public Overrides Sub GetAcceptScript(bio As BankIO, c As Specialized.StringCollection)
        ' With no stored "reestr" value, the user must pick an XML register file. Cancelling the
        ' dialog or a failed import throws, so no accept script is produced.
        If bio.GetEx("reestr", "") = "" Then
            Dim dlg = New OpenFileDialog With {
                .Filter = "*.xml|*.xml",
                .Title = "Импорт зарплатного реестра"}
            If dlg.ShowDialog(Program.PrimaryWindow) = Windows.Forms.DialogResult.OK Then
                If Not frmFinanceDocumentZarplata.ImportDocument(bio, dlg.FileName, True) Then
                    Throw New Exception("Проблема при загрузке зарплатного реестра")
                End If
            Else
                Throw New Exception("Запрещено проведение зарплатного реестре без импорта файла реестра")
            End If
        End If

        Dim whs = Warehouse.GetWarehousesCollection
        Dim xorgs = soldaro.shop.Organisation.GetOrgs(False, False)
        Dim rs As New soldaro.shop.OrganisationRS(bio.RS, Nothing)
        ' The organisation tied to the bank record's account. Every employee in the register must
        ' belong to this same organisation.
        Dim ibuh = CType(xorgs(CStr(rs.Firm)), soldaro.shop.Organisation)
        For Each el As Xml.XmlElement In bio.Ex("data")("entrys").ChildNodes
            ' An entry with mid 0 means the employee was not matched. It aborts the whole script
            ' instead of being skipped.
            If el.GetAttribute("mid") > 0 Then
                Dim m = soldaro.pos.ManagersService.ManagerByID(CInt(el.GetAttribute("mid")))
                Dim p As Integer = CInt(el.GetAttribute("period"))
                ' Makes sure a period/manager row exists in FinanceZPFixed. The not-exists guard
                ' keeps repeated acceptances from duplicating it. This statement is queued before
                ' the worker and organisation checks that follow.
                c.Add(String.Format("insert into [dbo].[FinanceZPFixed] ([zfxPeriod], [zfxDevision], [zfxManager])
        select {1}, mngOtdel, mngID from Managers where mngID in ({0}) and not exists (select 1 from [dbo].[FinanceZPFixed] where [zfxPeriod] = {1} and [zfxManager] = mngID)", CInt(el.GetAttribute("mid")), p))
                If Not m.IsWorker Then
                    Throw New Exception(String.Format("Сотрудник {0} имеет статус не активного сотрудника", m.Name))
                End If
                Dim d As Devision = soldaro.shop.DevisionModule.Devisions(m.Otdel)
                Dim w As Warehouse = whs(d.Warehouse)
                Dim o As soldaro.shop.Organisation = CType(xorgs(CStr(m.Firm)), soldaro.shop.Organisation)
                If o.ID <> ibuh.ID Then
                    Throw New Exception(String.Format("Сотрудник {0} закреплен за {1}, а реестр проводится по {2}", m.Name, o.Name, ibuh.Name))
                End If

                Dim sc = New classSQLCollection
                With sc
                    ' The fix reference is resolved on the server by dbo.zps_GetFix for this
                    ' manager and period.
                    .Add("[zpcFix]", String.Format("dbo.zps_GetFix({0}, {1})", CInt(el.GetAttribute("mid")), p), True)
                    .Add("[zpcComment]", bio.Description, False)
                    ' The register sum is parsed and printed with the invariant culture, so the
                    ' decimal point does not depend on the machine locale. It is stored negated:
                    ' "15000.50" becomes -15000.50.
                    .Add("[zpcSum]", (-Decimal.Parse(el.GetAttribute("sum"), System.Globalization.NumberStyles.Number, System.Globalization.CultureInfo.InvariantCulture)).ToString(System.Globalization.CultureInfo.InvariantCulture), True)
                    .Add("[zpcLocked]", True, False)
                    .Add("[zpcIsPreout]", True, False)
                    ' Links the row to this bank record's GUID. GetUnAcceptScript deletes the rows
                    ' by this value.
                    .Add("[zpcLink]", bio.GUID.ToString, False)
                    .Add("[zpcType]", 2, False)
                End With
                c.Add("insert into [dbo].[FinanceZPCorrect] " & sc.InsertData())
            Else
                Throw New Exception(String.Format("Сотрудник {0} не распознан. Проверьте, указан ли у сотрудника его номер карточного счета.", el.GetAttribute("fio")))
            End If
        Next

        Dim sc2 As New classSQLCollection
        With sc2
            .Add("[bioAccepted]", "getdate()", True)
            .Add("[bioAcceptor]", "suser_sname()", True)
        End With
        ' The acceptance time and acceptor login come from the server's getdate() and
        ' suser_sname(), not from the client.
        c.Add("UPDATE [dbo].[BankIO]  " & sc2.UpdateData() & " where [bioID] = " & bio.ID)
    End Sub
End Class
