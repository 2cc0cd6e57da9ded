''' <summary>
''' Shows the salary register attached to a bank movement (BankIO) and lets the user load, clear,
''' accept or unaccept it. Edit keeps the movement in c_bio, fills the form through LoadInfo and
''' shows it modally. Load and Clear change the movement and call LoadInfo themselves, while Accept
''' and UnAccept rely on the movement's Accepted and UnAccepted events to refresh. The shared
''' ImportDocument can also run without the form: it reads a register XML file, checks it against
''' the movement, writes one entry per employee under Ex("data")("entrys") and saves. LoadInfo reads
''' those entries back into the grid and enables Accept only when no row carries an error.
''' </summary>
Public Class frmFinanceDocumentZarplata

    ''' <summary>
    ''' Declared WithEvents so that c_bio_Accepted and c_bio_UnAccepted can reload the form after
    ''' Accept or UnAccept.
    ''' </summary>
    Private WithEvents c_bio As BankIO

    Public Function Edit(b As BankIO) As Boolean
        Me.c_bio = b
        ' The labels and grid are filled before the modal dialog opens, so the user first sees the
        ' movement's current state.
        LoadInfo()
        Return Me.ShowDialog(soldaro.pos.Program.PrimaryWindow) = System.Windows.Forms.DialogResult.OK
    End Function

    Private Sub LoadInfo()
        With c_bio
            lblSum.Text = FormatNumber(.Summ, 2)
            Dim rs As New OrganisationRS(.RS, Nothing)
            Dim firm As New Organisation(rs.Firm, Nothing)
            lblFirm.Text = firm.Name
            lblRS.Text = rs.Name & ", " & rs.Number
            ' This assignment overwrites the one above, so the label shows the negated sum; a Summ
            ' of -1500 is shown as 1500 with two decimals.
            lblSum.Text = FormatNumber(-.Summ, 2)

            ' These lookup tables are read once per refresh: warehouses keyed by ID, and
            ' organisations keyed by the firm ID as a string.
            Dim dep As Dictionary(Of Integer, Warehouse) = Warehouse.GetWarehousesCollection()

            Dim orgs As Collection = Organisation.GetOrgs(False, False)

            ' An empty "reestr" value means no register is loaded. BtnClear_Click resets it to "",
            ' which brings the form back to this state.
            If .GetEx("reestr", "") = "" Then
                btnLoad.Visible = True
                btnClear.Visible = False
                btnAccept.Visible = False
                btnUnAccept.Visible = False

                lblReestr.Text = "не загружен"
                grdItems.DataRows.Clear()
            Else
                btnLoad.Visible = False
                btnClear.Visible = True
                ' Once the movement is accepted, Clear is disabled, and exactly one of Accept and
                ' UnAccept is visible.
                btnClear.Enabled = Not c_bio.IsAccepted
                btnAccept.Visible = Not c_bio.IsAccepted
                btnUnAccept.Visible = c_bio.IsAccepted

                Dim needErrorAttach As Boolean = False

                lblReestr.Text = c_bio.GetEx("reestr", "")
                grdItems.DataRows.Clear()
                ' Each child is an "entry" element written by ImportDocument, and row.Tag keeps
                ' that element with its grid row.
                For Each r As Xml.XmlElement In .Ex("data")("entrys").ChildNodes
                    Dim row As Xceed.Grid.DataRow = grdItems.DataRows.AddNew()
                    row.Tag = r
                    row.Cells("itmName").Value = r.GetAttribute("fio")
                    ' ImportDocument writes mid = 0 when no employee matched the personal account,
                    ' so such rows fall to the "not found" branch.
                    If CDbl(r.GetAttribute("mid")) > 0 Then
                        Dim man As soldaro.pos.Manager = soldaro.pos.ManagersService.ManagerByID(CInt(r.GetAttribute("mid")))
                        If Not man.IsWorker Then
                            row.Cells("itmName").ErrorDescription = "Сотрудник не принят на работу"
                            needErrorAttach = True
                        End If
                        Dim d As Devision = DevisionModule.Devisions(man.Otdel)
                        Dim w As Warehouse = dep(d.Warehouse)
                        row.Cells("itmDevision").Value = w.Name & " - " & d.Name
                        Dim org As Organisation = CType(orgs(CStr(man.Firm)), Organisation)
                        With row.Cells("itmFirm")
                            .Value = org.Name
                            ' The employee's firm must be the firm that owns the movement's
                            ' account. Otherwise the cell is flagged and Accept stays disabled.
                            If org.ID <> firm.ID Then
                                .ErrorDescription = "Предприятие реестра не совпадает с предприятием сотрудника"
                                needErrorAttach = True
                            End If
                        End With
                    Else
                        row.Cells("itmName").ErrorDescription = "Сотрудник не найден"
                        needErrorAttach = True
                    End If
                    row.Cells("itmRes").Value = r.GetAttribute("res")
                    ' Val reads only the leading number with "." as the decimal point, so
                    ' "1500.50" gives 1500.5 and text that is not a number gives 0.
                    row.Cells("itmSum").Value = Val(r.GetAttribute("sum"))
                    row.Cells("itmDestperiod").Value = r.GetAttribute("pertitle")
                    row.EndEdit()
                Next
                ' A single flagged row anywhere in the register disables Accept.
                btnAccept.Enabled = Not needErrorAttach
            End If
        End With
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs, Optional gui As Boolean = True) Handles btnClose.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Holds one row from personal_getLastFixes: the employee ID, the active period ID, and a title
    ''' made of MonthName in the current culture followed by the year.
    ''' </summary>
    Private Class ManagerLastZP
        Public Manager As Integer
        Public ActivePeriod As Integer
        Public Title As String = ""
        Public Sub New(reader As soldaro.services.SessionReader)
            Me.Manager = CInt(reader("mngID"))
            Me.ActivePeriod = CInt(reader("perID"))
            Me.Title = MonthName(CInt(reader("perMonth"))) & " " & reader("perYear")
        End Sub
    End Class

    ''' <summary>
    ''' Passes the date to the procedure as a short date string in the current culture. The rows
    ''' gathered by the callback are returned; if the call fails, the error is shown instead.
    ''' </summary>
    Private Shared Function GetLastPeriods(d As Date) As List(Of ManagerLastZP)
        Dim res As New List(Of ManagerLastZP)
        Program.Session.ExecuteReader(String.Format("exec dbo.personal_getLastFixes '{0}'", d.ToShortDateString()), Sub(e)
                                                                                                                       If e.IsOk Then
                                                                                                                           Do While e.Reader.Read
                                                                                                                               res.Add(New ManagerLastZP(e.Reader))
                                                                                                                           Loop
                                                                                                                       Else
                                                                                                                           lordetra.ui.UI.Error(Program.Session.LastException, Nothing)
                                                                                                                       End If
                                                                                                                   End Sub, 60)
        Return res
    End Function

    ''' <summary>
    ''' Linear search that returns the first period for the employee, or Nothing when the employee
    ''' has none.
    ''' </summary>
    Private Shared Function GetManagerLast(pers As List(Of ManagerLastZP), man As Integer) As ManagerLastZP
        For Each l As ManagerLastZP In pers
            If l.Manager = man Then Return l
        Next
        Return Nothing
    End Function

    ' под импортом понимаем проверку правильности реестра с файлом
    Public Shared Function ImportDocument(bio As BankIO, ByVal file As String, Optional gui As Boolean = True) As Boolean
        Const errfiledoesnotmatch As String = "Не верный формат файла"
        Const errcontract As String = "Выбранный реестр сформирован по другому предприятию и не может быть загружен"
        Const errdoubleload As String = "Выбранный реестр уже был загружен ранее"
        Const errdoesnotequsum As String = "Сумма реестра не совпадает с суммой движения по счету"
        Const errfixcontract As String = "Не удалось зафиксировать ссылку на реестр"

        Dim io As Xml.XmlDocument = New Xml.XmlDocument
        Dim data As Xml.XmlElement = Nothing
        Dim ctrl As Xml.XmlElement = Nothing
        ' Any failure here, including a missing СчетаПК element (indexing Nothing), is reported as
        ' a wrong file format.
        Try
            io.Load(file)
            data = io("СчетаПК")("РезультатЗачисленияЗарплаты")
            ctrl = io("СчетаПК")("КонтрольныеСуммы")
        Catch ex As Exception
            If gui Then lordetra.ui.UI.Error(errfiledoesnotmatch, Nothing)
            Return False
        End Try
        Dim rs As New OrganisationRS(bio.RS, Nothing)
        Dim org As New Organisation(rs.Firm, Nothing)
        ' The file's ИНН attribute must equal the INN of the firm that owns the movement's
        ' account.
        If io("СчетаПК").GetAttribute("ИНН") <> org.INN Then
            If gui Then lordetra.ui.UI.Error(errcontract, Nothing)
            Return False
        End If

        ' проверяем на дублирование
        Dim dbls As Integer = CInt(Program.Session.ExecuteScalar(String.Format("select count(*) from [dbo].[BankIO] where [bioType] = 11 and [bioEx].value('(data/rid)[1]', 'varchar(40)') = '{0}'",
                                 io("СчетаПК").GetAttribute("ИдПервичногоДокумента").Replace("'", "''")), False, Nothing))
        ' Loading the same file again into the movement that already holds its ID is allowed. For
        ' example, count 1, a saved movement and an equal rid give 0, so the check passes.
        If Not bio.IsNew And bio.GetEx("rid", "") = io("СчетаПК").GetAttribute("ИдПервичногоДокумента") Then dbls -= 1
        If dbls > 0 Then
            If gui Then lordetra.ui.UI.Error(errdoubleload, Nothing)
            Return False
        End If

        ' проверяем на контрольные суммы
        Dim checksum As Double = Val(ctrl("СуммаИтого").InnerText)
        ' The file total is compared with the absolute movement sum. A Summ of -1500 matches
        ' СуммаИтого "1500.00", but Val turns "1500,00" into 1500.
        If checksum <> Math.Abs(bio.Summ) Then
            If gui Then lordetra.ui.UI.Error(errdoesnotequsum, Nothing)
            Return False
        End If

        ' Earlier entries are wiped so that a new import replaces them. This happens in memory
        ' before the loop; Save is reached only after every entry passes.
        If bio.Ex("data")("entrys") Is Nothing Then
            bio.Ex("data").AppendChild(bio.Ex.CreateElement("entrys"))
        Else
            bio.Ex("data")("entrys").InnerXml = ""
        End If

        ' Periods are fetched once, for the movement's date, and shared by all entries.
        Dim managerPeriods As List(Of ManagerLastZP) = GetLastPeriods(bio.Date)
        Dim mids As String = ""

        ' Each entry copies the personal account, sum, result and full name, and then tries to
        ' link an employee.
        For Each we As Xml.XmlElement In data.ChildNodes

            Dim entry As Xml.XmlElement = bio.Ex.CreateElement("entry")
            bio.Ex("data")("entrys").AppendChild(entry)
            entry.SetAttribute("rs", we("ЛицевойСчет").InnerText)
            entry.SetAttribute("sum", we("Сумма").InnerText)
            entry.SetAttribute("res", we("Результат").InnerText)
            entry.SetAttribute("fio", we("Фамилия").InnerText & " " & we("Имя").InnerText & " " & we("Отчество").InnerText)

            Dim man As soldaro.pos.Manager = Nothing
            ' An employee matches when the "rs" value stored on the employee equals the file's
            ' personal account. The first match wins.
            For Each m As soldaro.pos.Manager In soldaro.pos.ManagersService.Managers
                If m.GetEx("rs", "") = we("ЛицевойСчет").InnerText Then
                    man = m
                    Exit For
                End If
            Next
            If man IsNot Nothing Then
                entry.SetAttribute("mid", man.ID)
                mids = mids & If(mids = "", "", ",") & CStr(man.ID)

                ' выставляем значение по зарплатному календарю на дату реестра
                Dim l As ManagerLastZP = GetManagerLast(managerPeriods, man.ID)
                ' Without a period the salary could not be posted, so the register is refused.
                If l Is Nothing Then
                    If gui Then lordetra.ui.UI.Error("Для сотрудника " & man.Name & " не найден расчетный период на дату реестра", Nothing)
                    Return False
                End If
                entry.SetAttribute("period", l.ActivePeriod)
                entry.SetAttribute("pertitle", l.Title)
            Else
                ' An unmatched entry gets mid and period 0 and no pertitle. LoadInfo then marks it
                ' as not found.
                entry.SetAttribute("mid", 0)
                entry.SetAttribute("period", 0)
            End If

        Next
        With bio
            ' The rid stored here is what the duplicate check queries, and the "reestr" value
            ' tells LoadInfo that a register is loaded.
            .SetEx("rid", io("СчетаПК").GetAttribute("ИдПервичногоДокумента"))
            .SetEx("reestr", io("СчетаПК").GetAttribute("НомерРеестра"))
            .SetEx("contract", io("СчетаПК").GetAttribute("НомерДоговора"))
            .SetEx("date", io("СчетаПК").GetAttribute("ДатаРеестра"))

            If Not .Save(Nothing) Then
                If gui Then lordetra.ui.UI.Error(errfixcontract, Nothing)
                Return False
            End If
        End With
        Return True
    End Function

    Private Sub BtnLoad_Click(sender As Object, e As EventArgs) Handles btnLoad.Click
        If dlgImport.ShowDialog(soldaro.pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK Then
            ' The form is refreshed only after a successful import. On failure ImportDocument has
            ' already shown the error when gui is True.
            If ImportDocument(c_bio, dlgImport.FileName, True) Then
                LoadInfo()
            End If
        End If
    End Sub

    Private Sub BtnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        With c_bio
            ' Clearing "rid" lets the same file pass the duplicate check again. The entries
            ' themselves stay in Ex but are no longer shown.
            .SetEx("reestr", "")
            .SetEx("rid", "")
            If .Save(Nothing) Then
                LoadInfo()
            Else
                lordetra.ui.UI.Error(Program.Session.LastException, Nothing)
            End If
        End With
    End Sub

    Private Sub BtnUnAccept_Click(sender As Object, e As EventArgs) Handles btnUnAccept.Click
        ' No reload happens here. The UnAccepted event calls LoadInfo.
        c_bio.UnAccept()
    End Sub

    Private Sub BtnAccept_Click(sender As Object, e As EventArgs) Handles btnAccept.Click
        ' No reload happens here. The Accepted event calls LoadInfo.
        c_bio.Accept(True)
    End Sub

    Private Sub c_bio_Accepted(d As BankIO) Handles c_bio.Accepted
        LoadInfo()
    End Sub

    Private Sub c_bio_UnAccepted(d As BankIO) Handles c_bio.UnAccepted
        LoadInfo()
    End Sub

End Class
