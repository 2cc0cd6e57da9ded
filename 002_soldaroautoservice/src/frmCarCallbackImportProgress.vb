' Runs a car-callback import behind a modal progress dialog. The callback's existing entries are
' replaced by rows built from a VIN list. ImportData stores the inputs in fields, starts the
' background worker and blocks in ShowDialog. The worker sends SQL in batches and reports progress
' through SetProgress. The completion handler then sets the dialog result and closes the form.
Imports soldaro.services
Imports soldaro.pos
Imports taa.ui

Public Class frmCarCallbackImportProgress
    Private Delegate Sub SetProgressCall(ByVal count As Integer)

#Region "Статический вызов"
    ''' <summary>
    '''     Загрузить реестр в звонок.
    ''' </summary>
    ''' <param name="callb">Карточка звонка по автомобилям.</param>
    ''' <param name="data">Список автомобилей.</param>
    ''' <returns>Результат импорта.</returns>
    Public Function ImportData(ByVal callb As CarCallbacks, ByVal data As List(Of frmCarCallbackImportVINs.VINData)) As Boolean
        ' These fields must be set before RunWorkerAsync, because DoWork reads them on the worker
        ' thread.
        c_data = data
        c_call = callb

        wrkDo.RunWorkerAsync()
        prgMain.Maximum = c_data.Count

        ' Returns True only when the completion handler set DialogResult to OK.
        Return (Me.ShowDialog(Program.PrimaryWindow) = DialogResult.OK)
    End Function
#End Region

    Private Sub SetProgress(ByVal count As Integer)
        If (Me.InvokeRequired = True) Then
            ' Calls from the worker thread are re-sent to the UI thread, since controls may only
            ' be changed there.
            Me.Invoke(New SetProgressCall(AddressOf Me.SetProgress), count)
            Exit Sub
        End If

        Me.lblStatus.Text = String.Format("Загружено <b>{0}</b> из <b>{1}</b>", count, c_data.Count)
        Me.prgMain.Value = count
    End Sub

#Region "Переменные"
    ''' <summary>
    '''     Данные для загрузки.
    ''' </summary>
    Private c_data As List(Of frmCarCallbackImportVINs.VINData)
    ''' <summary>
    '''     Заголовок загрузчика.
    ''' </summary>
    Private c_call As CarCallbacks
#End Region

    Private Sub wrkDo_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles wrkDo.DoWork
        ' Обработчик загрузки данных

        Dim SQL As New Collections.Specialized.StringCollection()
        ' The first statement clears the callback's entries, so the import replaces them rather
        ' than adding to them.
        SQL.Add(String.Format("delete from [dbo].[CarCallbackEntry] where [ccbeCallback] = {0}", c_call.ID))

        ' Starts at 1 and grows after each row, so index - 1 is the number of rows queued so far.
        Dim index As Integer = 1

        For Each dataOne As frmCarCallbackImportVINs.VINData In c_data
            Dim CollOne As New SQL.classSQLCollection()
            With CollOne
                .Add("[ccbeCallback]", c_call.ID, False)
                .Add("[ccbeVIN]", dataOne.VIN, False)
                ' Empty optional values are left out of the insert.
                If (dataOne.Model <> "") Then .Add("ccbeModel", dataOne.Model, False)
                If (dataOne.Serial <> "") Then .Add("ccbeSerial", dataOne.Serial, False)
                If (dataOne.SellDate <> Nothing) Then .Add("ccbeSelled", dataOne.SellDate, False)
                If (dataOne.Seller <> "") Then .Add("ccbeSeller", dataOne.Seller, False)
            End With
            SQL.Add(String.Format("insert into [dbo].[CarCallbackEntry] {0}", CollOne.InsertData()))
            index += 1

            ' The first batch is the delete plus 99 inserts. After the 99th row, index is 100 and
            ' the progress shows 99.
            If (SQL.Count >= 100) Then
                If (PublicData.Session.ExecuteCollection(SQL, False) = True) Then
                    SQL.Clear()
                    Me.SetProgress(index - 1)
                Else
                    ' Throwing ends DoWork, and the exception reaches RunWorkerCompleted as
                    ' e.Error.
                    Throw PublicData.Session.LastException
                End If
            End If
        Next

        ' The last batch holds the remaining inserts and this update, which links entries to Cars
        ' by VIN.
        SQL.Add(String.Format("update [dbo].[CarCallbackEntry] set ccbeCar = (select carID from Cars where carVIN = ccbeVIN) where ccbeCar is null and ccbeCallback = {0}", c_call.ID))
        PublicData.Session.ExecuteCollection(SQL, True)

        ' Any error from the last batch is passed on as the result instead of being thrown.
        e.Result = PublicData.Session.LastException
    End Sub

    Private Sub wrkDo_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles wrkDo.RunWorkerCompleted
        ' Обработка завершения

        If (e.Error IsNot Nothing) Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            UI.Error(CObj(e.Error))
        ElseIf (e.Result IsNot Nothing) Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            UI.Error(e.Result)
        Else
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
        ' Closing ends ShowDialog in ImportData, which then reads the DialogResult set here.
        Me.Close()
    End Sub
End Class
