' Edits one Authority record (a power of attorney, going by its messages) in a modal dialog. Edit
' keeps the record, fills the controls through LoadInfo and shows the form. On OK, SetData checks
' the inputs and copies them back, and only then is Save called. Choosing a different contact
' changes ContactID, refreshes the contact label and reloads the position choices from earlier
' records for that contact. The attachment link shows how many files are stored under the record's
' GUID.
Imports soldaro.services
Imports soldaro.lordetra.kladrapi
Imports soldaro.tasks.ext
Imports soldaro.wms.ext
Imports lordetra.services
Imports lordetra.ui
Imports System.Data.SqlClient
Imports soldaro.store


Public Class frmClientAuthprity
    ''' <summary>
    ''' The record being edited. Edit sets it, and every other method reads or writes it, so Edit
    ''' must run before the form is shown.
    ''' </summary>
    Private c_auth As Authority
    Private c_loding As Boolean = True
    Public Sub New()

        ' Этот вызов является обязательным для конструктора форм Windows Forms.
        InitializeComponent()

        ' Добавьте все инициализирующие действия после вызова InitializeComponent().

    End Sub

    ''' <summary>
    ''' Returns True only when the OK handler saved the record and set DialogResult to OK. Closing
    ''' the dialog any other way returns False.
    ''' </summary>
    Public Function Edit(ByVal au As Authority) As Boolean
        c_auth = au
        LoadInfo()
        c_loding = False
        Return Me.ShowDialog(lordetra.UI.UI.PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function

    ''' <summary>
    ''' With ContactID 0 the label shows the free-text Contact and Phone kept on the record, or a
    ''' placeholder when Contact is empty. A linked client is loaded fresh, and its earlier
    ''' positions are reloaded too.
    ''' </summary>
    Private Sub RefreshClient()
        If c_auth.ContactID = 0 Then
            If c_auth.Contact = "" Then
                lnkContact.Text = "Не указан"
            Else
                lnkContact.Text = c_auth.Contact & ", " & c_auth.Phone
            End If
        Else
            Dim c As New soldaro.shop.Client(c_auth.ContactID, Nothing)
            lnkContact.Text = c.FullName & ", " & c.Phone
            LoadContactHistory()
        End If
    End Sub

    Private Sub LoadInfo()
        With c_auth
            txtNumber.Text = .ExternalNumber
            calDate.Value = .Date
            calTill.Value = .Till
            cmbDolgn.Text = .Dolgn
            chkAutoClose.Checked = .AutoClose
            RefreshClient()

            ' The closing document is shown only when AutoClose is set and DocumentLink is
            ' positive. Otherwise the label is cleared.
            If .AutoClose And .DocumentLink > 0 Then
                Dim d As New OrderDocument(.DocumentLink, Nothing)
                lblClosedAt.Text = "Накладная №" & d.Number & " от " & d.Date.ToShortDateString & ", (рег №" & d.ID & ")"
            Else
                lblClosedAt.Text = ""
            End If

            ' Attachments are counted only for saved records, so a new record keeps the link text
            ' set in the designer.
            If Not .IsNew Then RefreshAtt()
        End With
    End Sub

    Private Sub RefreshAtt()
        Dim fs As New FileContainer(c_auth.GUID, soldaro.store.File.FGUIDType.Authority)
        If fs.Files.Count = 0 Then
            lnkAtt.Text = "без вложений"
        Else
            lnkAtt.Text = String.Format("Вложено {0} документов", fs.Files.Count)
        End If
    End Sub

    ''' <summary>
    ''' Every check runs before returning, so each failing control gets its own error mark at once.
    ''' Values are copied into the record only when all checks pass. The expired-date check applies
    ''' only to new records and can be overridden: for example, a new record with Till set to
    ''' yesterday passes that check if the user answers yes.
    ''' </summary>
    Private Function SetData() As Boolean
        errprov.Clear()
        Dim err As Boolean
        If c_auth.IsNew Then
            If calTill.Value < Today Then
                If Not UI.Question("Регистрация просроченной доверенности не имеет смысла. Продолжить?", Nothing) Then
                    errprov.SetError(calTill, "Дата окончания действия доверенности уже прошла")
                    err = True
                End If
            End If
        End If
        ' This check runs for existing records too. If both date checks fail, this message
        ' replaces the earlier one on calTill.
        If calTill.Value < calDate.Value Then
            errprov.SetError(calTill, "Дата окончания действия доверенности не может быть раньше ее начала")
            err = True
        End If
        If txtNumber.Text.Trim = "" Then
            errprov.SetError(txtNumber, "Укажите номер доверенности")
            err = True
        End If
        If c_auth.ContactID = 0 Then
            errprov.SetError(lnkContact, "Не указано доверенное лицо")
            err = True
        End If
        ' For example, a two-letter position is rejected.
        If cmbDolgn.Text.Length < 3 Then
            errprov.SetError(cmbDolgn, "Укажите должность доверенного лица")
            err = True
        End If
        If err Then Return False

        With c_auth
            .ExternalNumber = txtNumber.Text
            ' The start date goes through ToShortDateString, which drops its time part. Till is
            ' stored exactly as picked.
            .Date = CDate(calDate.Value.ToShortDateString)
            .Till = calTill.Value
            .Dolgn = cmbDolgn.Text
            .AutoClose = chkAutoClose.Checked
        End With
        Return True
    End Function

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If SetData() Then
            ' If the save fails, the session's last exception message is added when there is one,
            ' and the dialog stays open.
            If c_auth.Save(Nothing) Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                Dim stxt As String = ""
                If Program.Session.LastException IsNot Nothing Then stxt = ": " & Program.Session.LastException.Message
                UI.Error("Не удалось сохранить элемент" & stxt, Nothing)
            End If
        End If
    End Sub

    Private Sub lnkContact_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkContact.LinkClicked
        ' Only a linked client can be opened for editing, so a free-text contact ignores the
        ' click.
        If c_auth.ContactID > 0 Then
            With New soldaro.shop.Client(c_auth.ContactID, Nothing)
                If .Edit() Then RefreshClient()
            End With
        End If
    End Sub

    Private Sub LoadContactHistory()
        ' Replaces the combo items with the distinct positions recorded for this contact in
        ' Authority, sorted alphabetically.
        Dim read As SessionReader = Program.Session.ExecuteReader("select distinct autDolgn From [dbo].[Authority] where autContactID = " & c_auth.ContactID & " order by autDolgn", False, Nothing)
        cmbDolgn.Properties.Items.Clear()
        While read.Read
            cmbDolgn.Properties.Items.Add(read!autDolgn)
        End While
        read.Close()
    End Sub

    Private Sub lnkChangeDov_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkChangeDov.LinkClicked
        With New frmClientSelect
            ' Only clients matching clType = 1 are offered. A client without a phone is rejected
            ' before ContactID changes.
            .SetCondition("clType = 1")
            Dim cl As Client = .SelectClient()
            If Not cl Is Nothing Then
                If cl.Phone = "" Then
                    UI.Error("Использование контактного лица без номера телефона не допустимо. Укажите номер телефона контрагента", Nothing)
                    Exit Sub
                End If
                c_auth.ContactID = cl.ID
                RefreshClient()
                LoadContactHistory()
                ' The alphabetically first earlier position fills the box only when it is empty.
                If cmbDolgn.Text = "" And cmbDolgn.Properties.Items.Count > 0 Then
                    cmbDolgn.Text = CStr(cmbDolgn.Properties.Items(0))
                End If
            End If
        End With
    End Sub

    Private Sub frmClientAuthprity_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' After Open returns, the count is read again and the label is set with the same wording as
    ''' RefreshAtt.
    ''' </summary>
    Private Sub lnkAtt_Click(sender As Object, e As EventArgs) Handles lnkAtt.Click
        Dim fs As New FileContainer(c_auth.GUID, soldaro.store.File.FGUIDType.Authority)
        fs.Open()
        If fs.Files.Count = 0 Then
            lnkAtt.Text = "без вложений"
        Else
            lnkAtt.Text = String.Format("Вложено {0} документов", fs.Files.Count)
        End If
    End Sub

	''' <summary>
	''' Holds one row with the autContact, autDolgn and autPhone columns. ToString returns FIO, so
	''' lists display the person's name.
	''' </summary>
	Private Class HistoryItem
		Public Property FIO As String
		Public Property Dolgn As String
		Public Property Phone As String

		Public Sub New(ByVal read As SessionReader)
			FIO = CStr(read!autContact)
			Dolgn = CStr(read!autDolgn)
			Phone = CStr(read!autPhone)
		End Sub

		Public Overrides Function ToString() As String
			Return FIO
		End Function
	End Class
End Class
