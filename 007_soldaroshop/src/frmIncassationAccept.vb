' Lets a user with the acceptance right check a cash incassation package against the banknotes and
' coins actually delivered. Edit checks the right, stores the package in c_inc, fills the form
' through LoadInfo and shows it modally. Each count control updates its own subtotal, and Reclac
' updates the running total and the difference from the declared sum. For a package that is not
' yet accepted, btnOK_Click writes the counts into the package's XML under data/acceptedcups,
' stamps the acceptance, and runs the package save and a CashOutputs update as one collection. An
' already accepted package is shown read-only with its stored counts.
Imports lordetra.ui
Imports soldaro.pos
Imports soldaro.services

Public Class frmIncassationAccept

    ''' <summary>
    ''' Package being accepted. It is set by Edit and then read by LoadInfo, Reclac and btnOK_Click,
    ''' so the form is only meant to be opened through Edit.
    ''' </summary>
    Private c_inc As CashIncassation

    ''' <summary>
    ''' Редактирование пакета инкассации
    ''' </summary>
    Public Function Edit(ByVal c As CashIncassation) As Boolean
        ' Access is granted only when the right's text is exactly "True". Any other value,
        ' including an empty one, denies access.
        Dim r As String = Rights.GetRight("kkm_incass_accept")
        If r <> "True" Then
            UI.Warning("Нет доступа")
            Return False
        End If

        'load info
        c_inc = c

        ' This must run after c_inc is assigned, because setting counts here raises ValueChanged,
        ' and Reclac reads c_inc.Summ.
        LoadInfo()

        ' The result is True only when btnOK_Click has saved successfully and set DialogResult to
        ' OK. Closing the form any other way returns False.
        Return Me.ShowDialog(UI.PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function

    Private Sub LoadInfo()
        lblPack.Text = FormatNumber(c_inc.Summ)
        lblTitle.Text = String.Format("Пакет инкассации №{0} от {1:d}", c_inc.ID, c_inc.CreateDate)

        Dim m As Manager = DirectCast(ManagersService.Managers(c_inc.Author), Manager)
        lblSafe.Text = If(c_inc.SafeID <> "", c_inc.SafeID, "нет")
        ' The work phone is shown when it is set, otherwise the general phone.
        lblManager.Text = m.FullName & " (" & If(m.WorkPhone = "", m.Phone, m.WorkPhone) & ")"

        'Edit mode
        If c_inc.Applyed <> Date.MinValue Then
            ' A package with a non-empty acceptance date was already accepted, so OK is disabled
            ' to prevent saving it again.
            btnOK.Enabled = False

            ' These are the counts that btnOK_Click stored. Each string is converted implicitly
            ' when assigned to Value, and all controls become read-only.
            Dim ex As System.Xml.XmlElement = c_inc.Ex("data")("acceptedcups")
            num5000.Value = ex("c5000").InnerText
            num5000.ReadOnly = True
            num1000.Value = ex("c1000").InnerText
            num1000.ReadOnly = True
            num2000.Value = ex("c2000").InnerText
            num2000.ReadOnly = True
            num500.Value = ex("c500").InnerText
            num500.ReadOnly = True
            num200.Value = ex("c200").InnerText
            num200.ReadOnly = True
            num100.Value = ex("c100").InnerText
            num100.ReadOnly = True
            num50.Value = ex("c50").InnerText
            num50.ReadOnly = True
            num10.Value = ex("c10").InnerText
            num10.ReadOnly = True
            num5.Value = ex("c5").InnerText
            num5.ReadOnly = True
            num1.Value = ex("c1").InnerText
            num1.ReadOnly = True

        End If
    End Sub

#Region "Cups handlers"
    ''' <summary>
    ''' Each handler shows the subtotal for one denomination. For example, a count of 3 here shows
    ''' 15000.
    ''' </summary>
    Private Sub num5000_ValueChanged(sender As Object, e As EventArgs) Handles num5000.ValueChanged
        lbl5000.Text = FormatNumber(num5000.Value * 5000)
    End Sub

    Private Sub num1000_ValueChanged(sender As Object, e As EventArgs) Handles num1000.ValueChanged
        lbl1000.Text = FormatNumber(num1000.Value * 1000)
    End Sub

    Private Sub num500_ValueChanged(sender As Object, e As EventArgs) Handles num500.ValueChanged
        lbl500.Text = FormatNumber(num500.Value * 500)
    End Sub

    Private Sub num100_ValueChanged(sender As Object, e As EventArgs) Handles num100.ValueChanged
        lbl100.Text = FormatNumber(num100.Value * 100)
    End Sub

    Private Sub num50_ValueChanged(sender As Object, e As EventArgs) Handles num50.ValueChanged
        lbl50.Text = FormatNumber(num50.Value * 50)
    End Sub

    Private Sub num10_ValueChanged(sender As Object, e As EventArgs) Handles num10.ValueChanged
        lbl10.Text = FormatNumber(num10.Value * 10)
    End Sub

    Private Sub num2000_ValueChanged(sender As Object, e As EventArgs) Handles num2000.ValueChanged
        lbl2000.Text = FormatNumber(num2000.Value * 2000)
    End Sub

    Private Sub num200_ValueChanged(sender As Object, e As EventArgs) Handles num200.ValueChanged
        lbl200.Text = FormatNumber(num200.Value * 200)
    End Sub

    Private Sub num5_ValueChanged(sender As Object, e As EventArgs) Handles num5.ValueChanged
        lbl5.Text = FormatNumber(num5.Value * 5)
    End Sub

    Private Sub num1_ValueChanged(sender As Object, e As EventArgs) Handles num1.ValueChanged
        lbl1.Text = FormatNumber(num1.Value * 1)
    End Sub


    ''' <summary>
    ''' Runs on every count change, alongside that control's own subtotal handler. A positive
    ''' difference means more money was counted than declared. For example, declared 10000 and
    ''' counted 2×5000 + 1×100 = 10100 gives 100.
    ''' </summary>
    Private Sub Reclac(sender As Object, e As EventArgs) Handles num5000.ValueChanged, num1000.ValueChanged, num500.ValueChanged, num100.ValueChanged, num50.ValueChanged, num10.ValueChanged, num2000.ValueChanged, num200.ValueChanged, num5.ValueChanged, num1.ValueChanged
        Dim itog As Double = GetSumm()
        lblItog.Text = FormatNumber(itog, 2)

        lblDiff.Text = FormatNumber(itog - c_inc.Summ, 2)
    End Sub


    ''' <summary>
    ''' Adds count × face value over all ten controls. The order differs from the layout but does
    ''' not change the sum. The Decimal values are accumulated as Double.
    ''' </summary>
    Private Function GetSumm() As Double
        Dim r As Double = 0
        r += (num5000.Value * 5000)
        r += (num2000.Value * 2000)
        r += (num500.Value * 500)
        r += (num200.Value * 200)
        r += (num50.Value * 50)
        r += (num5.Value * 5)
        r += (num1000.Value * 1000)
        r += (num100.Value * 100)
        r += (num10.Value * 10)
        r += num1.Value
        Return r
    End Function

#End Region

    ''' <summary>
    ''' Создание нод
    ''' </summary>
    Private Sub CreateNode(ByVal parent As System.Xml.XmlElement, ByVal name As String, ByVal value As String)
        ' The element is created by the parent's own document so that AppendChild accepts it.
        Dim e As System.Xml.XmlElement = parent.OwnerDocument.CreateElement(name)
        e.InnerText = value
        parent.AppendChild(e)
    End Sub

    ''' <summary>
    ''' сохранение фактически привезенных купюр инкассатором
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' The comparison is exact, so any mismatch asks for confirmation. Declining returns before
        ' anything is changed.
        If GetSumm() <> c_inc.Summ Then
            If Not UI.QuestionImportant("Вы действительно хотите принять пакет с отклонением?") Then
                Return
            End If
        End If

        ' Makes sure acceptedcups exists and is empty, so that saving again does not duplicate the
        ' child nodes.
        If c_inc.Ex("data")("acceptedcups") Is Nothing Then
            CreateNode(c_inc.Ex("data"), "acceptedcups", "")
        Else
            c_inc.Ex("data")("acceptedcups").InnerXml = ""
        End If

        Dim ex As System.Xml.XmlElement = c_inc.Ex("data")("acceptedcups")
        ' These node names must match the ones LoadInfo reads.
        CreateNode(ex, "c5000", num5000.Value)
        CreateNode(ex, "c2000", num2000.Value)
        CreateNode(ex, "c1000", num1000.Value)
        CreateNode(ex, "c500", num500.Value)
        CreateNode(ex, "c200", num200.Value)
        CreateNode(ex, "c100", num100.Value)
        CreateNode(ex, "c50", num50.Value)
        CreateNode(ex, "c10", num10.Value)
        CreateNode(ex, "c5", num5.Value)
        CreateNode(ex, "c1", num1.Value)

        ' Both statements go to ExecuteCollection together.
        Dim coll As Specialized.StringCollection = New Specialized.StringCollection()
        With c_inc
            .Applyed = Now
            .Applyer = Session.CurrentLogin.Login() 'полагаем, что применяет тот, кто в этот момент вошел в систему
            .ApplySumm = GetSumm

            coll.Add(.SaveSQL())
        End With
        ' Marks every CashOutputs row linked to this package with the server time and server
        ' login. This is separate from Applyed (client clock) and Applyer (session login).
        coll.Add("update [dbo].[CashOutputs] set [outApply] = getdate(), [outApplyer] = suser_sname() where [outIncassation] = " & c_inc.ID)

        ' On failure, the form stays open and shows the error. The c_inc properties set above keep
        ' their new values.
        If Session.ExecuteCollection(coll, False) Then
            lordetra.ui.UI.Alert("Пакет принят")
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            lordetra.ui.UI.Error(Session.LastException)
        End If
    End Sub

    Private Sub GroupBox1_Enter(sender As Object, e As EventArgs) Handles GroupBox1.Enter

    End Sub
End Class
