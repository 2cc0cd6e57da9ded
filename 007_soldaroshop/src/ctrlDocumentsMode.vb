' Binds a contract's document-related extended values to checkboxes. SetContract must run first:
' it keeps the contract, loads the values and then forces the lock boxes by contract application.
' Before a save, the PreSave handler writes each box back under the keys LoadInfo read, so both
' key lists must stay in step.
Imports soldaro.pos

Public Class ctrlDocumentsMode
    Private WithEvents c_contract As Contract
    Dim c_loading As Boolean = True


    Public Sub SetContract(ByVal cont As Contract)
        Me.c_contract = cont


        LoadInfo()

        ' Runs after LoadInfo so these forced states replace the stored ones and stay locked even
        ' with edit rights. Works contracts never lock works; realisation contracts never lock
        ' goods and always lock works.
        If Me.c_contract.GetDefinition.ContractApplication = ContractType.ContractApplications.caWorks Then
            chkLockWorks.Checked = False
            chkLockWorks.Enabled = False

        ElseIf Me.c_contract.GetDefinition.ContractApplication = ContractType.ContractApplications.caRealisation Then
            chkLockGoods.Checked = False
            chkLockGoods.Enabled = False

            chkLockWorks.Checked = True
            chkLockWorks.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Every box is written, enabled or not, so states forced by SetContract are saved too.
    ''' </summary>
    Private Sub c_contract_PreSave(sender As Object, ByRef cancel As Boolean) Handles c_contract.PreSave
        Me.c_contract.SetEx("nodocuments", chkLockDocs.Checked)
        Me.c_contract.SetEx("nodocumentsofficial", chkOnlyUnofficial.Checked)
        Me.c_contract.SetEx("signdocs", chkDocsSign.Checked)
        Me.c_contract.SetEx("allownoauth", chkNoAuthority.Checked)
        Me.c_contract.SetEx("lockgoods", chkLockGoods.Checked)
        Me.c_contract.SetEx("lockworks", chkLockWorks.Checked)
    End Sub


    Private Sub LoadInfo()
        Dim hard_signed As Boolean = Me.c_contract.IsSigned
        ' With this right, a signed contract stays editable for every box below.
        If Rights.GetRight("cont_editsigned") = "True" Then hard_signed = False

        chkDocsSign.Enabled = Not hard_signed

        If Rights.GetRight("doc_withoutauth") = "True" Then
            Me.chkNoAuthority.Enabled = Not hard_signed
        Else
            Me.chkNoAuthority.Enabled = False
        End If

        chkLockDocs.Enabled = Not hard_signed
        chkDocsSign.Enabled = Not hard_signed
        chkLockGoods.Enabled = Not hard_signed
        chkLockWorks.Enabled = Not hard_signed

        ' Enablement is set first, so a change here that raises CheckedChanged enables
        ' chkOnlyUnofficial from the final state.
        Me.chkLockDocs.Checked = Me.c_contract.GetEx("nodocuments", "False")
        Me.chkOnlyUnofficial.Checked = Me.c_contract.GetEx("nodocumentsofficial", "False")
        Me.chkDocsSign.Checked = Me.c_contract.GetEx("signdocs", "False")
        Me.chkLockGoods.Checked = Me.c_contract.GetEx("lockgoods", "False")
        Me.chkLockWorks.Checked = Me.c_contract.GetEx("lockworks", "False")
        ' Compared as text, so only the exact value "True" checks the box.
        If Me.c_contract.GetEx("allownoauth", "") = "True" Then
            Me.chkNoAuthority.Checked = True
        Else
            Me.chkNoAuthority.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Unofficial documents can be allowed only while documents are switched off, and only
    ''' while that flag itself is editable.
    ''' </summary>
    Private Sub chkLockDocs_CheckedChanged(sender As Object, e As EventArgs) Handles chkLockDocs.CheckedChanged
        Me.chkOnlyUnofficial.Enabled = Me.chkLockDocs.Checked And Me.chkLockDocs.Enabled
    End Sub
End Class
