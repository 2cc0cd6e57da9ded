''' <summary>
''' Combo-box parameter editor and its type (ID 1). SetValue stores the parameter and fills the list
''' by running the parameter's "sql" text: column 0 is the key and column 1 the caption. The row
''' whose key matches the parameter's Last value is preselected. GetValue returns the selected key
''' as a string, with "NULL" for a null key, and marshals to the UI thread when needed.
''' </summary>
Public Class ParamTypeCombo
    Inherits System.Windows.Forms.UserControl

    Private Class Item
        Public ID
        Public Title As String

        Public Overrides Function ToString() As String
            Return Title
        End Function
    End Class

    Dim c_value As DataReportsParams

    Sub SetValue(ByVal p As DataReportsParams)
        c_value = p
        Call LoadItems()
    End Sub

    Private Sub LoadItems()
        ' If no "sql" setting is stored, the reader gets the empty default string. The reader is
        ' closed in Finally even when a row conversion throws.
        Dim r As soldaro.services.SessionReader = Program.Session.ExecuteReader(c_value.GetEx("sql", ""), False, Nothing)
        Try
        While r.Read
            Dim i As New Item
            With i
                ' ID has no declared type, so it holds either DBNull itself or the key converted
                ' to a string. Later checks use IsDBNull to tell the two apart.
                If IsDBNull(r(0)) Then
                    .ID = r(0)
                Else
                    .ID = CStr(r(0))
                End If
                .Title = CStr(r(1))
            End With
            Me.cmbItems.Items.Add(i)
            If Not IsDBNull(i.ID) Then
                If i.ID = c_value.Last Then
                    Me.cmbItems.SelectedItem = i
                End If
            Else
                ' "NULL" is the same marker GetValue returns for a null key, so a saved null
                ' choice is reselected here.
                If c_value.Last = "NULL" Then
                    Me.cmbItems.SelectedItem = i
                End If
            End If
        End While
        Finally
            r.Close()
        End Try
        ' If no row matched Last, the first row becomes the default. An empty result leaves
        ' nothing selected, and GetValue will then throw.
        If Me.cmbItems.SelectedIndex = -1 And Me.cmbItems.Items.Count > 0 Then
            Me.cmbItems.SelectedIndex = 0
        End If
    End Sub

    Private Delegate Function GetValueCall() As String
    Function GetValue() As String
        ' When called from a worker thread, the call is re-entered on the control's thread through
        ' Invoke, because WinForms controls must be read on the thread that created them.
        If Me.InvokeRequired Then
            Dim i As New GetValueCall(AddressOf GetValue)
            Return Me.Invoke(i)
        Else
            If Me.cmbItems.SelectedIndex = -1 Then
                Throw New Exception("Не выбрано значение")
            Else
                ' SelectedItem is typed Object, so .ID is resolved late at run time against the
                ' private Item class.
                If Microsoft.VisualBasic.IsDBNull(Me.cmbItems.SelectedItem.ID) Then
                    Return "NULL"
                Else
                    Return Me.cmbItems.SelectedItem.ID
                End If
            End If
        End If

    End Function
End Class

Public Class ReportParamTypeList : Inherits DataReportParamType

    Public Overrides ReadOnly Property ID() As Integer
        Get
            Return 1
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "Список"
        End Get
    End Property

    Public Overrides Function CreateControl() As System.Windows.Forms.Control
        Return New ParamTypeCombo
    End Function

    ''' <summary>
    ''' CanConfig is not overridden here and stays False, but Config opens the combo-specific
    ''' settings form instead of the default one.
    ''' </summary>
    Public Overrides Function Config(ByVal p As DataReportsParams) As Boolean
        Dim f As New frmReportParamTypeCombo
        Return f.Edit(p)
    End Function
End Class
