' Edits one organisation bank record in a modal dialog. EditBank stores the record in c_bank,
' fills the controls through LoadInfo and shows the form. Pressing the BIK field's button looks
' the BIK up in an online XML service, writes the result into c_bank and reloads the controls. OK
' copies the BIK and short name back, then saves.
Imports System.Net
Imports System.Text
Imports DevExpress.Data.Filtering.Helpers
Imports soldaro.pos
Imports taa.ui
Imports taa.services
Imports System.Xml

Public Class frmBank

    ''' <summary>
    ''' Record shared by every handler; set by EditBank before the form is shown.
    ''' </summary>
    Private c_bank As OrganisationBank

    ''' <summary>
    ''' Returns the text between the first "&lt;td&gt;" and "&lt;/td&gt;" that follow
    ''' "&lt;th&gt;name&lt;/th&gt;", e.g. "&lt;th&gt;ks&lt;/th&gt;&lt;td&gt;301&lt;/td&gt;" with
    ''' name "ks" gives "301"; an absent header gives "".
    ''' </summary>
    Private Function CutParam(ByVal src As String, ByVal name As String) As String
        Dim delim() As String = Split(src, "<th>" & name & "</th>")
        If delim.Length > 1 Then
            Dim del() As String = Split(delim(1), "<td>", 2)
            del = Split(del(1), "</td>")
            Return del(0)
        Else
            Return ""
        End If

    End Function


    ''' <summary>
    ''' True only when btnOK_Click saved successfully and set DialogResult to OK; closing any other
    ''' way gives False.
    ''' </summary>
    Public Function EditBank(ByVal b As OrganisationBank) As Boolean


        Me.c_bank = b
        LoadInfo()
        Return Me.ShowDialog(soldaro.pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function

    Private Sub LoadInfo()
        With c_bank
            txtBIK.Text = .ID
            txtShot.Text = .Shot
            txtName.Text = .Name
            txtKS.Text = .KS
            txtAddress.Text = .Address
            txtTel.Text = .Telephone
            txtOKPO.Text = .OKPO
            txtReg.Text = .RegNumber
            ' A default date is skipped, so the calendar keeps its current value.
            If .RegDate <> Nothing Then
                calReg.Value = .RegDate
            End If
        End With

    End Sub

    ''' <summary>
    ''' Lookup results go straight into c_bank, so they are already in the record passed to EditBank
    ''' before OK is pressed.
    ''' </summary>
    Private Sub txtBIK_ButtonClick(ByVal sender As Object, ByVal e As EventArgs) Handles txtBIK.ButtonClick
        Dim cli As WebClient = New System.Net.WebClient()
        cli.Encoding = System.Text.Encoding.UTF8
        Dim uri As String = WebHosts.Map("http://www.bik-info.ru/api.html?type=xml&bik=" & txtBIK.Text & "&kind=bik&type=xml&user_id=YOUR_BIK_INFO_USER_ID")
        Dim pageHtml As String
        Try
            pageHtml = cli.DownloadString(uri)
            ' The service signals an unknown BIK with "Ошибка!" in the body, matched
            ' case-insensitively.
            If InStr(pageHtml, "Ошибка!", CompareMethod.Text) > 0 Then
                UI.Warning("Нет данных о банке с таким БИК. Проверьте корректность данных и повторите попытку.", Nothing)
                Return
            End If

        Catch ex As Exception

            UI.Warning("Не удадлось получить информацию о банке.", Nothing)
            Return

        End Try

        'internalCode - Внутренний код
        'bik - БИК банка
        'name - Полное наименование банка
        'ks - Номер корреспондентского счета
        'city - Город местонахождения банка
        'address - Адрес банка
        'phone - Телефон/факс банка
        'type - Тип кредитной организации
        'parent_bik - БИК головной кредитной организации(для филиалов)
        'okpo - Код ОКПО
        'zip - Почтовый индекс
        'regnum - Регистрационный номер
        'catch - Расчетная палата
        'dateadd - Дата включения в справочник
        'ceased - Дата прекращения деятельности
        'changed - Дата последнего изменения

        Dim doc As XmlDocument = New XmlDocument()
        ' With no resolver, DTDs and external entities in the response are not fetched.
        doc.XmlResolver = Nothing
        Try
            doc.LoadXml(pageHtml)
        Catch ex As XmlException
            UI.Warning("Не удадлось получить информацию о банке.", Nothing)
            Return
        End Try
        ' The document element must be named "bik"; its attributes carry the bank data.
        If doc.Item("bik") Is Nothing Then
            UI.Warning("Не удадлось получить информацию о банке.", Nothing)
            Return
        End If

        With c_bank

            .ID = doc.Item("bik").GetAttribute("bik")
            .Shot = doc.Item("bik").GetAttribute("name")
            ' The short name and the full name both take the "name" attribute. A missing attribute
            ' yields an empty string.
            .Name = doc.Item("bik").GetAttribute("name")
            .KS = doc.Item("bik").GetAttribute("ks")
            .Town = doc.Item("bik").GetAttribute("city")
            .Address = doc.Item("bik").GetAttribute("address")
            .Telephone = doc.Item("bik").GetAttribute("phone")
            .OKPO = doc.Item("bik").GetAttribute("okpo")
            .RegNumber = doc.Item("bik").GetAttribute("regnum")
            .RegDate = doc.Item("bik").GetAttribute("dateadd")

        End With

        ' Reloads the controls from the updated record.
        LoadInfo()

    End Sub

    ''' <summary>
    ''' Only the BIK and short name are read back from the text boxes. The other fields keep
    ''' whatever c_bank holds from loading or from the lookup.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        With c_bank
            .ID = txtBIK.Text
            .Shot = txtShot.Text
        End With

        If c_bank.Save(Nothing) Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            Dim err As String = ""
            ' The session's last exception message is appended when one exists. The form stays
            ' open, so the user can retry.
            If Program.Session.LastException IsNot Nothing Then err = ": " & Program.Session.LastException.Message
            UI.Error("Не удалось сохранить изменения из-за ошибки" & err, Nothing)
        End If
    End Sub
End Class
