' Holds one row of the Managers table, which can be loaded from a reader, by ID, by UID or for the
' session's own SQL login, and is written back by Save as an INSERT or an UPDATE. Each property
' setter stores only a value that differs; outside loading, it also sets Changed and raises
' IsChanged with the column name. Extra attributes such as rs, inn, hash and dolgn are child
' elements of a <data> root in the Ex XML document, read through GetEx and written through SetEx.
' HaveAuthority and HaveAuthorityByContract count ManagerAuthority rows that cover a firm or a
' contract on a given date.
Imports System.Data.SqlClient
Imports soldaro.services
Imports soldaro.services.SQL
Imports System.Xml

Public Class Manager
    ''' <summary>
    ''' True while fields are filled from a row or by a constructor, so setters then neither set
    ''' c_Changed nor raise IsChanged.
    ''' </summary>
    Private c_Loading As Boolean
    Private c_Changed As Boolean
    Private c_IsNew As Boolean

    Private c_mngID As Integer
    ''' <summary>
    ''' A new manager gets a fresh GUID here; LoadInfo replaces it for a loaded row.
    ''' </summary>
    Private c_mngGUID As Guid = Guid.NewGuid
    Private c_mngUID As String
    Private c_mngName As String
    Private c_mngFullName As String
    Private c_mngFirm As Integer
    Private c_mngOtdel As Integer
    Private c_mngIsWorker As Boolean = True
    Private c_mngZPEformula As String = ""
    Private c_mngLink As Integer = 0
    Private c_mngHourPay As Double
    Private c_mngScanner As String = ""
    Private c_mngLastPlace As Integer = 0
    Private c_mngByZPMode As Double = 0
    ''' <summary>
    ''' Stays Nothing until a constructor or LoadInfo loads it, and GetEx and SetEx need its
    ''' &lt;data&gt; root element.
    ''' </summary>
    Private c_mngEx As Xml.XmlDocument
    Private c_mngRights As Integer
    Private c_mngCanDoWorks As Boolean = False
    Private c_mngJabber As String = ""
    Private c_mngEmail As String = ""
    Private c_mngPhone As String = ""
    Private c_mngWorkPhone As String = ""
    Private c_mngInternalPhone As String = ""

    Event IsChanged(sender As Object, prop As String)
    Event Created(sender As Object)
    Event Saved(sender As Object)

    ''' <summary>
    ''' Stored trimmed in the Ex "rs" element through SetEx, so setting it changes neither Changed
    ''' nor IsChanged.
    ''' </summary>
    Public Property RS As String
        Get
            Return GetEx("rs")
        End Get
        Set(value As String)
            SetEx("rs", value.Trim)
        End Set
    End Property

    ''' <summary>
    ''' Counts authority rows for the firm in which either mauManager equals this UID or the
    ''' organisation's orgOwner equals FullName, and the date falls between mauDate and mauEndDate.
    ''' A missing end date is replaced by a fixed far-future date, so the row stays open-ended.
    ''' </summary>
    Public Function HaveAuthority(firm As Integer, Optional [date] As Date = Nothing) As Boolean
        ' An omitted date is the Date default, which equals Nothing here, so the check then uses
        ' today.
        Dim Numdate = If([date] = Nothing, Today, [date])

        ' Doubling single quotes keeps names that contain apostrophes inside the SQL literals.
        ' Firm is an Integer, so it is concatenated as a number.
        Dim numRows As Integer = Program.Session.ExecuteScalar("select count(*) from [dbo].[ManagerAuthority] " _
                                        & " inner join [dbo].[Organisations] on [mauFirm] = [orgID]" _
                                        & " where ([mauManager] = '" & Replace([UID], "'", "''") &
                                        "' or [orgOwner] = '" & Replace([FullName], "'", "''") & "') and [mauFirm] = " & [firm] & " and '" &
                                        Numdate.ToShortDateString & "' between [mauDate] and isnull([mauEndDate], '01.01.2100')", False, Nothing)
        Return numRows > 0
    End Function

    ''' <summary>
    ''' Checks the same authority as HaveAuthority, but finds the firm from the contract:
    ''' Contract.contRS gives the OrganisationRS row, whose rsOrg is the firm.
    ''' </summary>
    Public Function HaveAuthorityByContract(contract As Integer, Optional [date] As Date = Nothing) As Boolean
        Dim Numdate = If([date] = Nothing, Today, [date])

        Dim numRows As Integer = Program.Session.ExecuteScalar("select count(*) from [dbo].[ManagerAuthority]" _
                                        & " inner join [dbo].[OrganisationRS] on [rsOrg] = [mauFirm]" _
                                        & " inner join [dbo].[Contract] on [rsID] = contRS" _
                                        & " inner join [dbo].[Organisations] on [rsOrg] = [orgID]" _
                                        & " where ([mauManager] = '" & Replace([UID], "'", "''") &
                                        "' or [orgOwner] = '" & Replace([FullName], "'", "''") & "') and [contID] = " & [contract] &
                                        " and '" &
                                        Numdate.ToShortDateString & "' between [mauDate] and isnull([mauEndDate], '01.01.2100')", False, Nothing)
        Return numRows > 0
    End Function

    ''' <summary>
    ''' Returns the short Name, not FullName.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return Name
    End Function

    Public ReadOnly Property IsNew As Boolean
        Get
            Return c_IsNew
        End Get
    End Property
    Public ReadOnly Property Changed As Boolean
        Get
            Return c_Changed
        End Get
    End Property
    Public ReadOnly Property ID As Integer
        Get
            Return c_mngID
        End Get
    End Property

    Public Property GUID As Guid
        Get
            Return c_mngGUID
        End Get
        Set(ByVal value As Guid)
            ' Every setter below uses this pattern. IsChanged is raised before the field is
            ' assigned, so a handler that reads the property still sees the old value.
            If c_mngGUID <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "mngGUID")
                End If
                c_mngGUID = value
            End If
        End Set
    End Property

    Public Property UID As String
        Get
            Return c_mngUID
        End Get
        Set(ByVal value As String)
            ' VB string comparison treats Nothing and "" as equal, so replacing one with the other
            ' is not counted as a change.
            If c_mngUID <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "mngUID")
                End If
                c_mngUID = value
            End If
        End Set
    End Property

    Public Property Name As String
        Get
            Return c_mngName
        End Get
        Set(ByVal value As String)
            If c_mngName <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "mngName")
                End If
                c_mngName = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Splits FullName on single spaces. When there are exactly three parts, it returns the second
    ''' and third, so "X Y Z" gives "Y Z". Any other count falls back to Name; a double space adds
    ''' an empty part and so changes the count.
    ''' </summary>
    Public ReadOnly Property InitalsIO As String
        Get
            Dim s = Split(FullName, " ")
            If s.Length = 3 Then
                Return s(1) & " " & s(2)
            Else
                Return Name
            End If
        End Get
    End Property

    ''' <summary>
    ''' Decrypts the "hash" element from Ex with UID passed as both of the extra Decrypt arguments.
    ''' An absent or empty element gives "".
    ''' </summary>
    Public ReadOnly Property SavedPassword As String
        Get
            Dim hash = GetEx("hash")
            If hash <> "" Then
                Return Protect.Decrypt(hash, UID, UID)
            Else
                Return ""
            End If

        End Get
    End Property

    Public Property FullName As String
        Get
            Return c_mngFullName
        End Get
        Set(ByVal value As String)
            If c_mngFullName <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "mngFullName")
                End If
                c_mngFullName = value
            End If
        End Set
    End Property

    Public Property Firm As Integer
        Get
            Return c_mngFirm
        End Get
        Set(ByVal value As Integer)
            If c_mngFirm <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "mngFirm")
                End If
                c_mngFirm = value
            End If
        End Set
    End Property

    Public Property Otdel As Integer
        Get
            Return c_mngOtdel
        End Get
        Set(ByVal value As Integer)
            If c_mngOtdel <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "mngOtdel")
                End If
                c_mngOtdel = value
            End If
        End Set
    End Property

    Public Property IsWorker As Boolean
        Get
            Return c_mngIsWorker
        End Get
        Set(ByVal value As Boolean)
            If c_mngIsWorker <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "mngIsWorker")
                End If
                c_mngIsWorker = value
            End If
        End Set
    End Property

    Public Property ZPEformula As String
        Get
            Return c_mngZPEformula
        End Get
        Set(ByVal value As String)
            If c_mngZPEformula <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "mngZPEformula")
                End If
                c_mngZPEformula = value
            End If
        End Set
    End Property

    Public Property Link As Integer
        Get
            Return c_mngLink
        End Get
        Set(ByVal value As Integer)
            If c_mngLink <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "mngLink")
                End If
                c_mngLink = value
            End If
        End Set
    End Property

    Public Property HourPay As Double
        Get
            Return c_mngHourPay
        End Get
        Set(ByVal value As Double)
            If c_mngHourPay <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "mngHourPay")
                End If
                c_mngHourPay = value
            End If
        End Set
    End Property

    Public Property Scanner As String
        Get
            Return c_mngScanner
        End Get
        Set(ByVal value As String)
            If c_mngScanner <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "mngScanner")
                End If
                c_mngScanner = value
            End If
        End Set
    End Property

    Public Property LastPlace As Integer
        Get
            Return c_mngLastPlace
        End Get
        Set(ByVal value As Integer)
            If c_mngLastPlace <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "mngLastPlace")
                End If
                c_mngLastPlace = value
            End If
        End Set
    End Property

    Public Property ByZPMode As Double
        Get
            Return c_mngByZPMode
        End Get
        Set(ByVal value As Double)
            If c_mngByZPMode <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "mngByZPMode")
                End If
                c_mngByZPMode = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Creates the child element under &lt;data&gt; on first use and then replaces its text. The
    ''' XML is edited in place, so Changed and IsChanged are not touched. The name must be a valid
    ''' XML element name, because CreateElement rejects anything else.
    ''' </summary>
    Public Sub SetEx(name As String, value As String)
        If c_mngEx("data")(name) Is Nothing Then 'create 
            c_mngEx("data").AppendChild(c_mngEx.CreateElement(name))
        End If
        c_mngEx("data")(name).InnerText = value
    End Sub

    ''' <summary>
    ''' Returns def only when the element is absent. An element that exists but is empty yields "".
    ''' </summary>
    Public Function GetEx(name As String, Optional def As String = "") As String
        If c_mngEx("data")(name) Is Nothing Then Return def
        Return c_mngEx("data")(name).InnerText
    End Function

    Public Property Ex As XmlDocument
        Get
            Return c_mngEx
        End Get
        Set(ByVal value As XmlDocument)
            ' Compares the documents by their markup, so assigning a different XmlDocument with
            ' identical InnerXml keeps the old object and raises nothing.
            If c_mngEx.InnerXml <> value.InnerXml Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "mngEx")
                End If
                c_mngEx = value
            End If
        End Set
    End Property

    Public Property Rights As Integer
        Get
            Return c_mngRights
        End Get
        Set(ByVal value As Integer)
            If c_mngRights <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "mngRights")
                End If
                c_mngRights = value
            End If
        End Set
    End Property

    Public Property CanDoWorks As Boolean
        Get
            Return c_mngCanDoWorks
        End Get
        Set(ByVal value As Boolean)
            If c_mngCanDoWorks <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "mngCanDoWorks")
                End If
                c_mngCanDoWorks = value
            End If
        End Set
    End Property

    Public Property Jabber As String
        Get
            Return c_mngJabber
        End Get
        Set(ByVal value As String)
            If c_mngJabber <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "mngJabber")
                End If
                c_mngJabber = value
            End If
        End Set
    End Property

    Public Property Email As String
        Get
            Return c_mngEmail
        End Get
        Set(ByVal value As String)
            If c_mngEmail <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "mngEmail")
                End If
                c_mngEmail = value
            End If
        End Set
    End Property

    Public Property Phone As String
        Get
            Return c_mngPhone
        End Get
        Set(ByVal value As String)
            If c_mngPhone <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "mngPhone")
                End If
                c_mngPhone = value
            End If
        End Set
    End Property

    Public Property WorkPhone As String
        Get
            Return c_mngWorkPhone
        End Get
        Set(ByVal value As String)
            If c_mngWorkPhone <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "mngWorkPhone")
                End If
                c_mngWorkPhone = value
            End If
        End Set
    End Property

    Public Property InternalPhone As String
        Get
            Return c_mngInternalPhone
        End Get
        Set(ByVal value As String)
            If c_mngInternalPhone <> value Then
                If c_Loading = False Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "mngInternalPhone")
                End If
                c_mngInternalPhone = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored in the Ex "inn" element, with the same lack of change tracking as RS.
    ''' </summary>
    Public Property INN As String
        Get
            Return GetEx("inn")
        End Get
        Set(value As String)
            SetEx("inn", value)
        End Set
    End Property

    ''' <summary>
    ''' Copies every column into its field without going through the setters. At the end it clears
    ''' c_Loading, so later property changes are tracked. Save writes the same columns back.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As SessionReader)
        c_mngID = reader("mngID")
        ' A Nothing value from the reader gives an empty Guid.
        c_mngGUID = If(reader("mngGUID"), New Guid)
        c_mngUID = reader("mngUID")
        c_mngName = reader("mngName")
        c_mngFullName = reader("mngFullName")
        c_mngFirm = reader("mngFirm")
        c_mngOtdel = reader("mngOtdel")
        c_mngIsWorker = reader("mngIsWorker")
        c_mngZPEformula = reader("mngZPEformula")
        c_mngLink = reader("mngLink")
        c_mngHourPay = reader("mngHourPay")
        c_mngScanner = reader("mngScanner")
        c_mngLastPlace = reader("mngLastPlace")
        c_mngByZPMode = reader("mngByZPMode")
        c_mngEx = New Xml.XmlDocument
        ' The whole Ex document is rebuilt from the stored text. LoadXml throws when that text is
        ' not well-formed XML.
        c_mngEx.LoadXml(reader("mngEx"))
        c_mngRights = reader("mngRights")
        c_mngCanDoWorks = reader("mngCanDoWorks")
        c_mngJabber = reader("mngJabber")
        c_mngEmail = reader("mngEmail")
        c_mngPhone = reader("mngPhone")
        c_mngWorkPhone = reader("mngWorkPhone")
        c_mngInternalPhone = reader("mngInternalPhone")
        c_Loading = False

    End Sub
    ''' <summary>
    ''' The caller must already have advanced the reader to a row, because this constructor never
    ''' calls Read.
    ''' </summary>
    Public Sub New(ByVal reader As SessionReader)
        c_Loading = True
        c_Changed = False
        c_IsNew = False
        LoadInfo(reader)
    End Sub

    ''' <summary>
    ''' Returns Nothing when no manager has this UID. Otherwise only the first row is used, and the
    ''' reader is closed in either case.
    ''' </summary>
    Public Shared Function GetManagerByUID(uid As String) As Manager
        Dim readerManager As SessionReader =
                Program.Session.ExecuteReader(
                    String.Format("select * from " & " Managers where mngUID = '{0}'", Replace(uid, "'", "''")), False, Nothing)
        Dim manager As Manager = Nothing
        If readerManager.Read() Then
            manager = New Manager(readerManager)
        End If
        readerManager.Close()
        Return manager
    End Function

    Public Shared Function GetCurrentManager(session As Session) As Manager
        Dim readerManager As SessionReader =
                session.ExecuteReader(
                    "select * from " & " Managers where mngUID = suser_sname()", False, Nothing)
        Dim manager As Manager = Nothing
        If readerManager.Read() Then
            manager = New Manager(readerManager)
        End If
        readerManager.Close()
        Return manager
    End Function

    ''' <summary>
    ''' An id of 0 makes a new, unsaved manager with an empty &lt;data/&gt; Ex. For any other id, a
    ''' missing row leaves every other field at its default and also gives an empty &lt;data/&gt; Ex.
    ''' </summary>
    Public Sub New(ByVal id As Integer, Optional connection As SqlConnection = Nothing)
        c_Loading = True
        c_Changed = False
        c_IsNew = False
        ' An id of 0 marks an unsaved manager, which makes Save INSERT instead of UPDATE.
        If id = 0 Then
            c_IsNew = True
            c_mngEx = New Xml.XmlDocument
            c_mngEx.LoadXml("<data/>")
        Else
            ' Id is an Integer, so it can be concatenated into the query as a number. The optional
            ' connection is passed through to ExecuteReader.
            Dim reader As SessionReader = Program.Session.ExecuteReader("SELECT * FROM [Managers] WHERE mngID = " & id,
                                                            False, connection)
            If reader.Read Then
                LoadInfo(reader)
            Else
                c_mngEx = New Xml.XmlDocument
                c_mngEx.LoadXml("<data/>")
            End If
            reader.Close()
        End If
        ' LoadInfo already clears c_Loading when a row is found; this line also covers the new and
        ' not-found paths.
        c_Loading = False
    End Sub

    ''' <summary>
    ''' Writes every field through the given session, or through Program.Session when none is given,
    ''' and returns whether that session recorded no exception. On success it clears Changed and
    ''' raises Created after an insert or Saved after an update.
    ''' </summary>
    Public Function Save(Optional ses As Session = Nothing) As Boolean
        Dim SQLParams As New classSQLCollection
        With SQLParams
            ' mngID is not among the parameters, so an UPDATE never changes the key and an INSERT
            ' leaves it to the database.
            .Add("mngGUID", c_mngGUID, False)
            .Add("mngUID", c_mngUID, False)
            .Add("mngName", c_mngName, False)
            .Add("mngFullName", c_mngFullName, False)
            .Add("mngFirm", c_mngFirm, False)
            .Add("mngOtdel", c_mngOtdel, False)
            .Add("mngIsWorker", c_mngIsWorker, False)
            .Add("mngZPEformula", c_mngZPEformula, False)
            .Add("mngLink", c_mngLink, False)
            .Add("mngHourPay", c_mngHourPay, False)
            .Add("mngScanner", c_mngScanner, False)
            .Add("mngLastPlace", c_mngLastPlace, False)
            .Add("mngByZPMode", c_mngByZPMode, False)
            .Add("mngEx", c_mngEx.InnerXml, False)
            ' The "dolgn" value from Ex also goes to its own mngDolgn column, so it is stored both
            ' there and inside mngEx.
            .Add("mngDolgn", GetEx("dolgn"), False)
            .Add("mngRights", c_mngRights, False)
            .Add("mngCanDoWorks", c_mngCanDoWorks, False)
            .Add("mngJabber", c_mngJabber, False)
            .Add("mngEmail", c_mngEmail, False)
            .Add("mngPhone", c_mngPhone, False)
            .Add("mngWorkPhone", c_mngWorkPhone, False)
            .Add("mngInternalPhone", c_mngInternalPhone, False)

        End With

        Dim Q As String = ""

        If c_IsNew = True Then
            ' SELECT @@IDENTITY returns the identity value generated by the insert, which becomes
            ' this object's ID.
            Q = "INSERT INTO [Managers]" & SQLParams.InsertData & " SELECT @@IDENTITY"
            If ses IsNot Nothing Then
                c_mngID = ses.ExecuteScalar(Q, False, Nothing)
            Else
                c_mngID = Program.Session.ExecuteScalar(Q, False, Nothing)
            End If
            ' Success is judged on the same session that ran the insert. On failure IsNew and
            ' Changed keep their values, so a later Save tries the INSERT again.
            If If(ses, Program.Session).LastException Is Nothing Then
                c_Changed = False
                c_IsNew = False
                RaiseEvent Created(Me)
                Return True
            Else
                Return False
            End If
        Else
            ' The row is chosen by the ID loaded or obtained from the insert, so a not-found
            ' manager with ID 0 matches no row.
            Q = "UPDATE [Managers]" & SQLParams.UpdateData & " WHERE mngID = "
            Q &= c_mngID
            If ses IsNot Nothing Then
                ses.Execute(Q, False, Nothing)
                If ses.LastException Is Nothing Then
                    c_Changed = False
                    RaiseEvent Saved(Me)
                    Return True
                Else
                    Return False
                End If
            Else
                Program.Session.Execute(Q, False, Nothing)
                If Program.Session.LastException Is Nothing Then
                    c_Changed = False
                    RaiseEvent Saved(Me)
                    Return True
                Else
                    Return False
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Shows the manager form on this object and returns whatever its Edit method returns.
    ''' </summary>
    Public Function Edit() As Boolean
        Dim frmManager As New frmManager
        Return frmManager.Edit(Me)
    End Function
End Class
