' Edits one card top-up operation held in a CardsOperations object. Edit stores the object, fills
' the controls and shows the form as a modal dialog. After loading, each change to a control is
' written back to the object and saved at once, and any failure is reported. Accept and unaccept
' are passed to the object, and its events refresh the title and which fields are locked.
' CardOperationOut handles operations of type 1: it adds SQL for card ledger rows when such an
' operation is accepted or unaccepted, and opens frmCardOperationOut to create or edit one.
Imports soldaro.services
Imports lordetra.ui

Public Class frmCardOperationIn

    ''' <summary>
    ''' WithEvents makes the CreatedNew and CompletedChanged handlers follow whichever object is
    ''' assigned here.
    ''' </summary>
    Private WithEvents c_co As CardsOperations
    ''' <summary>
    ''' Setting control values in LoadInfo raises their change events. While this flag is True those
    ''' handlers exit, so loading does not save the values back. LoadInfo clears it as its last
    ''' step.
    ''' </summary>
    Private c_loading As Boolean = True

    ''' <summary>
    ''' c_co must be set before LoadInfo runs. Returns True only when the dialog ends with OK, which
    ''' btnClose sets.
    ''' </summary>
    Public Function Edit(ByVal co As CardsOperations) As Boolean
        c_co = co
        LoadInfo()

        Return ShowDialog(Program.PrimaryWindow) = System.Windows.Forms.DialogResult.OK
    End Function

    Private Sub LoadInfo()
        TextServices.AddTextServices(txtDesc)

        With c_co
            txtDesc.Text = .Description
            numSum.Value = .Sum
            ' A new operation has no ID yet, so its title is set later by the CreatedNew handler.
            If Not .IsNew Then RefreshTitle()
            calDate.Value = .Date

            Dim cc As New Cards(.Card, Nothing)
            Dim client As New Clients(cc.Client, Nothing)
            ' For example, card ID 15 with Number 0 gives "15, name, phone", and with Number 42 it
            ' gives "15 (42), name, phone".
            lblCard.Text = CStr(cc.ID) + If(cc.Number > 0, " (" & cc.Number & ")", "") + ", " + client.FullName + ", " + client.Phone
        End With

        RefreshLockState()
        c_loading = False
    End Sub

    Private Sub RefreshTitle()
        Text = "Пополнение счета №" & c_co.ID
    End Sub

    ''' <summary>
    ''' Everything is locked first, and then only the state that matches the Completed value is
    ''' unlocked.
    ''' </summary>
    Private Sub RefreshLockState()
        btnAccept.Visible = False
        btnUnAccept.Visible = False
        txtDesc.ReadOnly = True
        numSum.Enabled = False
        calDate.Enabled = False

        ' An operation that is not completed stays editable and shows Accept. A completed one
        ' shows Unaccept, which is enabled only when the right's string equals "True".
        If c_co.Completed = Nothing Then
            btnAccept.Visible = True
            txtDesc.ReadOnly = False
            numSum.Enabled = True
            calDate.Enabled = True
        Else
            btnUnAccept.Visible = True
            btnUnAccept.Enabled = (Rights.GetRight("bon_opsunaccept") = "True")
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccept.Click
        txtDesc.Focus()

        ' The description must be at least 10 characters long before the operation can be
        ' completed.
        If txtDesc.TextLength < 10 Then
            UI.Error("Не задано описание операции", Nothing)
        Else
            ' Controls are not re-locked here. That is done by the CompletedChanged handler.
            c_co.Complete()
        End If
    End Sub

    Private Sub numSum_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numSum.ValueChanged
        If c_loading = True Then Exit Sub
        With c_co
            .Sum = numSum.Value

            If Not .Save(Nothing) Then UI.Error(Program.Session.LastException, Nothing)
        End With
    End Sub

    Private Sub txtDesc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDesc.TextChanged
        If c_loading = True Then Exit Sub
        With c_co
            ' Only the first 200 characters are stored, but the text box still shows any longer
            ' text.
            .Description = Mid(txtDesc.Text, 1, 200)
            If Not .Save(Nothing) Then UI.Error(Program.Session.LastException, Nothing)
        End With
    End Sub

    Private Sub c_co_CreatedNew() Handles c_co.CreatedNew
        RefreshTitle()
    End Sub

    Private Sub btnUnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnAccept.Click
        c_co.UnComplete()
    End Sub

    Private Sub c_co_CompletedChanged() Handles c_co.CompletedChanged
        RefreshLockState()
    End Sub

    Private Sub calDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles calDate.ValueChanged
        If c_loading = True Then Exit Sub
        With c_co
            ' Stored as a short date string, so the time part is dropped.
            .Date = calDate.Value.ToShortDateString
            If Not .Save(Nothing) Then UI.Error(Program.Session.LastException, Nothing)
        End With
    End Sub

End Class

Public Class CardOperationOut
    Inherits CardOperation

    Public Sub New()
        ' The handlers are attached to events of the CardsOperations type, and each new instance
        ' attaches another pair. The Type check limits them to operations with ID 1. Rows are not
        ' written directly: their SQL is appended to e.SQL.
        AddHandler CardsOperations.OperationAccept, Sub(e As CardsOperations.CardOperationArgs)
                                                        If e.Operation.Type = Me.ID Then
                                                            Dim cio As New CardsIO(0, Nothing)
                                                            With cio
                                                                ' The ledger row is linked to the operation by its
                                                                ' GUID, so unaccepting it can find the row later.
                                                                .Link = e.Operation.GUID
                                                                .Activate = e.Operation.Date
                                                                .Description = e.Operation.Description
                                                                .Sum = e.Operation.Sum
                                                                .Devision = e.Operation.Devision
                                                                .Card = e.Card.ID
                                                                .Active = True
                                                                e.SQL.Add(.SaveSQL())
                                                            End With
                                                        End If
                                                    End Sub
        AddHandler CardsOperations.OperationUnAccept, Sub(e As CardsOperations.CardOperationArgs)
                                                          If e.Operation.Type = Me.ID Then
                                                              ' Rows already linked to the operation are
                                                              ' deactivated. An inactive reversing row with the
                                                              ' negated sum is then added, so a sum of 500 is
                                                              ' recorded as -500.
                                                              e.SQL.Add("update [dbo].[CardsIO] set cardioActive = 0 where [cardioLink] = '" & e.Operation.GUID.ToString & "'")

                                                              Dim cio As New CardsIO(0, Nothing)
                                                              With cio
                                                                  .Link = e.Operation.GUID
                                                                  .Activate = e.Operation.Date
                                                                  .Description = "Отмена списания №" & e.Operation.ID & " от " & e.Operation.Date.ToShortDateString
                                                                  .Sum = -e.Operation.Sum
                                                                  .Devision = e.Operation.Devision
                                                                  .Card = e.Card.ID
                                                                  .Active = False
                                                                  e.SQL.Add(.SaveSQL())
                                                              End With
                                                          End If
                                                      End Sub
    End Sub

    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 1
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Списание со счета"
        End Get
    End Property

    ''' <summary>
    ''' Builds a new operation with this type and the given card, and returns whether the dialog
    ''' ended with OK. Using disposes the form afterwards.
    ''' </summary>
    Public Overrides Function Create(Optional ByVal card As Integer = 0) As Boolean
        Dim co As New CardsOperations(0, Nothing)
        Dim frm As frmCardOperationOut
        With co
            .Type = ID
            .Card = card
        End With

        frm = New frmCardOperationOut
        Using frm
            Return frm.Edit(co)
        End Using
    End Function

    Public Overrides ReadOnly Property CanEdit() As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides Function Edit(ByVal op As CardsOperations) As Boolean
        Using frm As New frmCardOperationOut
            Return frm.Edit(op)
        End Using
    End Function
End Class
