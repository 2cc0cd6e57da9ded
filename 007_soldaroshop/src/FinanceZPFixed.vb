' Loads, edits and saves one row of the FinanceZPFixed table, and pays that row's amount out or
' reverses the payout. The constructors and Reload fill the private fields through LoadInfo while
' c_Loading is set, so the property setters do not count those values as edits. After loading, a
' setter that receives a different value marks the object changed and raises IsChanged. Save runs
' the text built by SaveSQL: an insert for a new object, which returns the new identity, or an
' update by zfxID. MakeOutput and MakeReturn reload the row, let the shared event handlers cancel
' or add SQL through OutputArgs, run the whole batch in one ExecuteCollection call, and then
' reload again.
Imports System.Xml
Imports soldaro.services
Imports soldaro.pos
Imports lordetra.ui

Public Class FinanceZPFixed

    ''' <summary>
    ''' True while fields are being filled from a reader; every constructor starts with it set and
    ''' LoadInfo clears it at the end.
    ''' </summary>
    Private c_Loading As Boolean
    Private c_Changed As Boolean
    Private c_IsNew As Boolean
    Private c_zfxID As Integer
    Private c_zfxGUID As System.Guid
    Private c_zfxPeriod As Integer
    Private c_zfxDevision As Integer
    Private c_zfxPrimary As Boolean
    Private c_zfxManager As Integer
    Private c_zfxSumm As Double
    Private c_zfxAuthor As String
    Private c_zfxCreated As DateTime
    ''' <summary>
    ''' DateTime.MinValue stands for "not paid out": LoadInfo maps a database null to it, and
    ''' IsOutputed tests against it.
    ''' </summary>
    Private c_zfxOutputed As DateTime
    Private c_zfxOutputUser As String

    Public Event ObjectCreated(sender As Object)
    Public Event ObjectSaved(sender As Object)

    ''' <summary>
    ''' Passed to the FinanceFixedOutput and FinanceFixedReturn handlers. A handler can set cancel
    ''' to stop the operation before any SQL runs. Statements it adds to sqls run in the same
    ''' ExecuteCollection call as the row update. Only MakeOutput fills Sum; in MakeReturn it stays
    ''' 0.
    ''' </summary>
    Public Class OutputArgs
        Public f As FinanceZPFixed
        Public Sum As Double = 0
        Public cancel As Boolean = False
        Public sqls As System.Collections.Specialized.StringCollection = New System.Collections.Specialized.StringCollection()
    End Class

    Public Delegate Sub FinanceFixedOutputEventHandler(e As OutputArgs)
    ''' <summary>
    ''' Shared, so one subscription receives the payouts of every instance.
    ''' </summary>
    Public Shared Event FinanceFixedOutput As FinanceFixedOutputEventHandler

    Public Delegate Sub FinanceFixedReturnEventHandler(e As OutputArgs)
    Public Shared Event FinanceFixedReturn As FinanceFixedReturnEventHandler

    Public ReadOnly Property IsNew() As Boolean
        Get
            Return c_IsNew
        End Get
    End Property

    Public ReadOnly Property Changed() As Boolean
        Get
            Return c_Changed
        End Get
    End Property

    Public Property ID() As Integer
        Get
            Return c_zfxID
        End Get
        Set(value As Integer)
            ' Every setter follows this pattern: nothing happens when the value is equal.
            ' Otherwise the new value is stored, and outside loading the object is marked changed
            ' and IsChanged is raised with the column name.
            If Not c_zfxID = value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "zfxID")
                End If
                c_zfxID = value
            End If
        End Set
    End Property

    Public Property GUID() As System.Guid
        Get
            Return c_zfxGUID
        End Get
        Set(value As System.Guid)
            If c_zfxGUID <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "zfxGUID")
                End If
                c_zfxGUID = value
            End If
        End Set
    End Property

    Public Property Period() As Integer
        Get
            Return c_zfxPeriod
        End Get
        Set(value As Integer)
            If Not c_zfxPeriod = value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "zfxPeriod")
                End If
                c_zfxPeriod = value
            End If
        End Set
    End Property

    Public Property Devision() As Integer
        Get
            Return c_zfxDevision
        End Get
        Set(value As Integer)
            If Not c_zfxDevision = value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "zfxDevision")
                End If
                c_zfxDevision = value
            End If
        End Set
    End Property

    Public Property Primary() As Boolean
        Get
            Return c_zfxPrimary
        End Get
        Set(value As Boolean)
            If Not c_zfxPrimary = value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "zfxPrimary")
                End If
                c_zfxPrimary = value
            End If
        End Set
    End Property

    Public Property Manager() As Integer
        Get
            Return c_zfxManager
        End Get
        Set(value As Integer)
            If Not c_zfxManager = value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "zfxManager")
                End If
                c_zfxManager = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Backs the zfxSumm column; MakeOutput and MakeReturn overwrite it directly in the database.
    ''' </summary>
    Public Property PaySymm() As Double
        Get
            Return c_zfxSumm
        End Get
        Set(value As Double)
            If Not c_zfxSumm = value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "zfxSumm")
                End If
                c_zfxSumm = value
            End If
        End Set
    End Property

    Public Property Author() As String
        Get
            Return c_zfxAuthor
        End Get
        Set(value As String)
            If c_zfxAuthor <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "zfxAuthor")
                End If
                c_zfxAuthor = value
            End If
        End Set
    End Property

    Public Property Created() As DateTime
        Get
            Return c_zfxCreated
        End Get
        Set(value As DateTime)
            If c_zfxCreated <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "zfxCreated")
                End If
                c_zfxCreated = value
            End If
        End Set
    End Property

    Public ReadOnly Property IsOutputed() As Boolean
        Get
            Return c_zfxOutputed <> DateTime.MinValue
        End Get
    End Property

    Public Property OutputUser() As String
        Get
            Return c_zfxOutputUser
        End Get
        Set(value As String)
            If c_zfxOutputUser <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "zfxOutputUser")
                End If
                c_zfxOutputUser = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Exposes the payout date as text through CStr and CDate. For a row that is not paid out, the
    ''' getter formats DateTime.MinValue. The setter throws InvalidCastException for text that CDate
    ''' cannot parse.
    ''' </summary>
    Public Property Outputed() As String
        Get
            Return CStr(c_zfxOutputed)
        End Get
        Set(value As String)
            If c_zfxOutputed <> CDate(value) Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "zfxOutputed")
                End If
                c_zfxOutputed = CDate(value)
            End If
        End Set
    End Property

#Region "M:N Sign"

    Public Event ThisOutputed()
    Public Event ThisReturned()

    ''' <summary>
    ''' A contract greater than 0 adds a balance check and a cash record against that contract; a
    ''' contract of 0 or less only stamps the row as paid out.
    ''' </summary>
    Public Sub MakeOutput(contract As Integer)

        ' Reloading first makes IsOutputed reflect the database, so a row that is already paid out
        ' returns here without any change.
        Reload()

        If IsOutputed Then
            Return
        End If

        Dim e As New OutputArgs() With {
            .f = Me
        }

        Dim summ As Double = Session.ExecuteScalar("select dbo.finance_getfixedsumm(" & ID & ")", False, Nothing)
        ' Rounds the database sum up to the next multiple of 50. For example, 1234.10 / 50 =
        ' 24.682, the ceiling is 25, and the result is 1250; 1200 stays 1200.
        summ = Math.Round(Math.Ceiling(summ / 50) * 50, 0, MidpointRounding.AwayFromZero)

        If contract > 0 Then
            Dim minsumm = Session.ExecuteScalar("select [pioBalance] from [dbo].[shop_ContractBalance] where [pioContract] = " & contract, False, Nothing)
            Dim minsumm1 As Double = 0
            ' A null balance counts as 0, so any positive sum then fails the check below.
            If Not IsDBNull(minsumm) Then minsumm1 = Math.Round(minsumm, 2)


            ' Example: sum 1250 against a balance of 1000.456, which rounds to 1000.46. The
            ' message shows 249.54, and the method returns before any event is raised.
            If summ > minsumm1 Then
                UI.Error(String.Format("В фонде заработной платы недостаточно средств в сумме <b>{0:n}</b>.", summ - minsumm1), Nothing)
                Return
            End If
        End If


        e.Sum = summ

        ' Handlers run after the balance check and before any SQL is built, so they see the
        ' rounded sum in e.Sum.
        RaiseEvent FinanceFixedOutput(e)

        If e.cancel Then
            Return
        End If

        If contract > 0 Then

            Dim mng = ManagersService.ManagerByID(Me.Manager)
            Dim fp = New FinancePeriod(Me.Period)

            ' The cash record is linked to this row through GUID, which is how MakeReturn finds it
            ' to delete. It stores the payout as a negative sum, and its division comes from the
            ' session's current division rather than from this row's Devision.
            Dim mIO As New MoneyIO(0, Nothing)
            With mIO
                .Link = GUID
                .IsInput = True
                .State = MoneyIO.States.Null
                .Contract = contract
                .Date = Today
                .PayDate = Today
                .Description = "Выдача зарабоной платы " & mng.Name & " за " & MonthName(fp.Month, False) & " " & fp.Year
                .Devision = DevisionServices.CurrentDevision.ID
                .IsManual = False
                .Sum = -summ
                .Type = MoneyIO.Types.Cash
            End With

            ' Only the insert text is produced here; the statement runs later in the same batch as
            ' the row update.
            e.sqls.Add(mIO.SaveSQL())

        End If

        Dim ec As New soldaro.services.SQL.classSQLCollection()

        With ec
            ' The server-side getdate() and suser_sname() supply the payout time and login, so the
            ' values come from the database, not from the client.
            .Add("zfxOutputed", "getdate()", True)
            .Add("zfxOutputUser", "suser_sname()", True)
            .Add("zfxSumm", summ, False)
        End With

        e.sqls.Add("update FinanceZPFixed " & ec.UpdateData() & " where [zfxID]= " & ID)
        ' On success the object reloads before ThisOutputed is raised, so listeners read the
        ' stored values. On failure LastException is shown and the fields keep the values from the
        ' first Reload.
        If Session.ExecuteCollection(e.sqls, False) Then
            Me.Reload()
            RaiseEvent ThisOutputed()
        Else
            UI.Error(Session.LastException, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Undoes MakeOutput, but only for a row whose database state shows a payout.
    ''' </summary>
    Public Sub MakeReturn()

        Reload()

        If Not IsOutputed Then
            Return
        End If

        Dim e As New OutputArgs() With {
            .f = Me
        }
        RaiseEvent FinanceFixedReturn(e)
        If e.cancel Then
            Return
        End If

        ' Removes every MoneyIO row linked to this GUID, including the cash record written by
        ' MakeOutput.
        e.sqls.Add("delete from MoneyIO where pioLink = '" & GUID.ToString & "'")

        Dim ec As New soldaro.services.SQL.classSQLCollection()
        With ec
            ' Setting zfxOutputed to null makes the reload below map it to MinValue, so IsOutputed
            ' becomes False; the sum is reset to 0.
            .Add("zfxOutputed", "null", True)
            .Add("zfxOutputUser", "null", True)
            .Add("zfxSumm", 0, False)
        End With

        e.sqls.Add("update FinanceZPFixed " & ec.UpdateData() & " where [zfxID]= " & ID)
        If Session.ExecuteCollection(e.sqls, False) Then
            Me.Reload()
            RaiseEvent ThisReturned()
        Else
            UI.Error(Session.LastException, Nothing)
        End If

    End Sub

#End Region

#Region "CPROP: Ex"

    ''' <summary>
    ''' Holds extra values as child elements of a root element named data, which SetEx and GetEx
    ''' require; new objects start with an empty data element.
    ''' </summary>
    Private c_zfxEx As XmlDocument

    Public Event IsChanged(sender As Object, prop As String)

    Public Property Ex() As XmlDocument
        Get
            Return c_zfxEx
        End Get
        Set(value As XmlDocument)
            ' Equality is judged by InnerXml, so a different document with identical markup is not
            ' treated as a change.
            If c_zfxEx.InnerXml <> value.InnerXml Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "zfxEx")
                End If
                c_zfxEx = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Creates the named child when it is missing, then replaces its text. Because it edits the
    ''' document in place, it neither sets Changed nor raises IsChanged.
    ''' </summary>
    Public Sub SetEx(name As String, value As String)
        If c_zfxEx("data").Item(name) Is Nothing Then
            c_zfxEx("data").AppendChild(c_zfxEx.CreateElement(name))
        End If
        c_zfxEx("data").Item(name).InnerText = value
    End Sub

    ''' <summary>
    ''' Returns def when the element is absent; otherwise it returns the element's text, so the
    ''' result is always a String.
    ''' </summary>
    Public Function GetEx(name As String, Optional def As String = "") As Object
        If c_zfxEx("data").Item(name) Is Nothing Then
            Return def
        Else
            Return c_zfxEx("data").Item(name).InnerText
        End If
    End Function

#End Region

    ''' <summary>
    ''' Expects every column to be present in the reader. A null zfxOutputed resets both the payout
    ''' date and the payout user, and clearing c_Loading at the end makes later setter calls count
    ''' as edits.
    ''' </summary>
    Private Sub LoadInfo(reader As SessionReader)
        c_zfxID = reader("zfxID")
        c_zfxGUID = reader("zfxGUID")
        c_zfxPeriod = reader("zfxPeriod")
        c_zfxDevision = reader("zfxDevision")
        c_zfxPrimary = reader("zfxPrimary")
        c_zfxManager = reader("zfxManager")
        c_zfxSumm = reader("zfxSumm")
        c_zfxAuthor = reader("zfxAuthor")
        c_zfxCreated = reader("zfxCreated")
        If Not IsDBNull(reader("zfxOutputed")) Then
            c_zfxOutputed = reader("zfxOutputed")
            c_zfxOutputUser = reader("zfxOutputUser")
        Else
            c_zfxOutputed = DateTime.MinValue
            c_zfxOutputUser = Nothing
        End If
        c_zfxEx = New XmlDocument()
        c_zfxEx.LoadXml(reader("zfxEx"))
        c_Loading = False
    End Sub

    ''' <summary>
    ''' The defaults set here are overwritten by LoadInfo, including the fresh GUID, which is
    ''' replaced by zfxGUID.
    ''' </summary>
    Public Sub New(reader As SessionReader)
        c_Loading = True : c_Changed = False : c_IsNew = False
        c_zfxGUID = System.Guid.NewGuid()
        c_zfxSumm = 0
        c_zfxOutputed = DateTime.MinValue
        c_zfxOutputUser = Nothing
        LoadInfo(reader)
    End Sub

    ''' <summary>
    ''' Finds the row by period and manager. When no row exists, the object becomes new with an
    ''' empty data element, and Period and Manager remain 0 until they are assigned.
    ''' </summary>
    Public Sub New(period As Integer, manager As Integer, Optional connection As SqlClient.SqlConnection = Nothing)
        c_Loading = True : c_Changed = False : c_IsNew = False
        c_zfxGUID = System.Guid.NewGuid()
        c_zfxSumm = 0
        c_zfxOutputed = DateTime.MinValue
        c_zfxOutputUser = Nothing
        Dim reader As SessionReader = Session.ExecuteReader("SELECT * FROM [FinanceZPFixed] WHERE [zfxPeriod] = " & period & " and [zfxManager] = " & manager, False, connection)
        If reader.Read() Then
            LoadInfo(reader)
        Else
            c_IsNew = True
            c_Loading = False
            c_zfxEx = New XmlDocument()
            c_zfxEx.LoadXml("<data />")
        End If
        reader.Close()
    End Sub

    Public Sub New(id As Integer, Optional connection As SqlClient.SqlConnection = Nothing)
        c_Loading = True : c_Changed = False : c_IsNew = False
        c_zfxGUID = System.Guid.NewGuid()
        c_zfxSumm = 0
        c_zfxOutputed = DateTime.MinValue
        c_zfxOutputUser = Nothing
        ' An id of 0 creates a new unsaved object that keeps its freshly generated GUID.
        If id = 0 Then
            c_IsNew = True
            c_Loading = False
            c_zfxEx = New XmlDocument()
            c_zfxEx.LoadXml("<data />")
        Else
            Dim reader As SessionReader = Session.ExecuteReader("SELECT * FROM [FinanceZPFixed] WHERE zfxID = " & id, False, connection)
            If reader.Read() Then LoadInfo(reader)
            reader.Close()
        End If
    End Sub

    Public Sub Reload()
        ' A new object has no stored row, so there is nothing to reload.
        If IsNew Then Return
        Dim reader As SessionReader = Session.ExecuteReader("SELECT * FROM [FinanceZPFixed] WHERE zfxID = " & c_zfxID, False, Nothing)
        If reader.Read() Then LoadInfo(reader)
        reader.Close()
    End Sub

    Public Function Save(Optional connection As SqlClient.SqlConnection = Nothing) As Boolean
        Dim sql As String = SaveSQL()
        If c_IsNew Then
            ' The insert text ends with SELECT @@IDENTITY, so the scalar result is the new zfxID.
            ' Success is judged only by LastException being Nothing.
            c_zfxID = Session.ExecuteScalar(sql, False, connection)
            If Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                RaiseEvent ObjectCreated(Me)
                Return True
            Else
                Return False
            End If
        Else
            Session.Execute(sql, False, connection)
            If Session.LastException Is Nothing Then
                c_Changed = False
                RaiseEvent ObjectSaved(Me)
                Return True
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Insert and update write the same nine columns. Author and Created are not written, and ID
    ''' appears only in the WHERE clause.
    ''' </summary>
    Public Function SaveSQL() As String
        Dim ec As New soldaro.services.SQL.classSQLCollection()
        Dim sql As String
        With ec
            .Add("zfxGUID", c_zfxGUID, False)
            .Add("zfxPeriod", c_zfxPeriod, False)
            .Add("zfxDevision", c_zfxDevision, False)
            .Add("zfxPrimary", c_zfxPrimary, False)
            .Add("zfxManager", c_zfxManager, False)
            .Add("zfxSumm", c_zfxSumm, False)
            .Add("zfxOutputUser", c_zfxOutputUser, False)
            .Add("zfxOutputed", c_zfxOutputed, False)
            .Add("zfxEx", c_zfxEx.InnerXml, False)
        End With
        sql = ""
        If c_IsNew Then
            sql = "INSERT INTO [FinanceZPFixed]" & ec.InsertData() & " SELECT @@IDENTITY"
        Else
            sql = "UPDATE [FinanceZPFixed]" & ec.UpdateData() & " WHERE zfxID = " & c_zfxID
        End If
        Return sql
    End Function

End Class
