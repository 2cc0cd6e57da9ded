' Represents one row of the Organisations table as an editable object and lists such rows. An
' instance is filled either from a reader already positioned on a row or by querying one ID. After
' that, its property setters track edits through a changed flag and the IsChanged event. Extra
' settings live as child elements of a "data" root in an XML document stored in the orgEx column.
' Save writes every column back with an INSERT for new objects or an UPDATE by orgID for existing
' ones, then raises Created or Saved.
Imports soldaro.services
Imports soldaro.services.SQL
Imports soldaro.pos
Imports System.Data.SqlClient

Public Class Organisation

    ''' <summary>
    ''' Starts True and is cleared only at the end of LoadInfo, so setters stay silent until a row
    ''' has been loaded. An object built with id 0 never loads a row, so it keeps this True and its
    ''' setters change values without setting Changed or raising IsChanged.
    ''' </summary>
    Private c_Loading As Boolean = True

    ''' <summary>
    ''' Set by any tracked setter or by SetEx once loading is over; reset by Save.
    ''' </summary>
    Private c_Changed As Boolean = False
    Private c_IsNew As Boolean = False

    Private c_orgID As Integer
    Private c_orgName As String = ""
    Private c_orgFullName As String = ""
    Private c_orgINN As String = ""
    Private c_orgKPP As String = ""
    Private c_orgOGRN As String = ""
    Private c_orgRegDate As Date = Today
    ''' <summary>
    ''' Nothing here is Date.MinValue, which LoadInfo uses for a NULL orgClosed.
    ''' </summary>
    Private c_orgClosed As Date = Nothing
    Private c_orgURAddress As String = ""
    Private c_orgFAddress As String = ""
    Private c_orgTelephone As String = ""
    Private c_orgOwner As String = ""
    Private c_orgOwnCondition As String = ""
    Private c_orgBuh As String = ""
    Private c_orgKKM As Integer = 0
    Private c_orgOKPO As String = ""
    Private c_orgPrefix As String = ""
    ''' <summary>
    ''' LoadInfo stores -1 here when orgDefaultRS is NULL.
    ''' </summary>
    Private c_orgDefaultRS As Integer
    Private c_orgNalogMode As Integer = 0
    Private c_orgEx As Xml.XmlDocument

    ''' <summary>
    ''' Each Organisation is built from the current reader row inside the callback and stored under
    ''' its ID as text. A repeated ID would make Collection.Add throw. When e.IsOk is False the loop
    ''' never runs and nothing is added.
    ''' </summary>
    Public Shared Function GetOrgs(Optional ByVal HideNoAccess As Boolean = False, Optional HideClosed As Boolean = False) As Collection

        Dim out As New Collection

        Dim query As String = "select * from [dbo].[Organisations] where 1=1 "

        ' The leading "1=1" lets this optional filter start with "and" whether or not it is
        ' appended.
        If (HideClosed = True) Then query &= " and [orgClosed] is null "

        query &= " order by [orgName]"

        Session.ExecuteReader(query, Sub(e)
                                         If (e.IsOk) Then
                                             With e.Reader
                                                 Do While .Read
                                                     Dim flt As New Organisation(e.Reader)

                                                     ' With HideNoAccess, a row is kept only when the
                                                     ' right named "orgacc_" plus the ID has the exact
                                                     ' text "True". For ID 7 the right is "orgacc_7"; an
                                                     ' empty or "False" value skips the row.
                                                     If (HideNoAccess = True) Then
                                                         If (Rights.GetRight(String.Format("orgacc_{0}", flt.ID)) <> "True") Then
                                                             ' Jumps to the label just before Loop, so the row is
                                                             ' skipped and reading continues with the next one.
                                                             GoTo ext___
                                                         End If
                                                     End If

                                                     out.Add(flt, CStr(flt.ID))



ext___:
                                                 Loop
                                             End With


                                         End If
                                     End Sub, 60)

        Return out

    End Function

    Public Event IsChanged(ByVal sender As Object, ByVal prop As String)
    Public Event Created(ByVal sender As Object)
    Public Event Saved(ByVal sender As Object)

    Public Overrides Function ToString() As String
        Return Me.Name
    End Function

    ReadOnly Property IsNew As Boolean
        Get
            Return Me.c_IsNew
        End Get
    End Property

    ReadOnly Property Changed As Boolean
        Get
            Return Me.c_Changed
        End Get
    End Property

    ''' <summary>
    ''' The database function shop_get_nalog receives the organisation ID, the date as an
    ''' eight-digit yyyyMMdd string and the goods type. Formatting with the invariant culture keeps
    ''' that string the same on any machine locale. A NULL result is turned into 0.
    ''' </summary>
    Function GetNalogByDate(ByVal dt As Date, ByVal goodtype As Integer) As Double

        Return DatabaseServices.IsNull(Session.ExecuteScalar("select [dbo].[shop_get_nalog](" & ID & ", '" & dt.ToString("yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture) & "', " & goodtype & ")"), 0)

    End Function

    ''' <summary>
    ''' Every tracked setter below follows one pattern. An equal value returns at once, so no event
    ''' fires. After loading, Changed is set and IsChanged is raised with the column name, before
    ''' the field is assigned. A handler reading the property inside the event therefore still sees
    ''' the old value.
    ''' </summary>
    Property ID As Integer
        Get
            Return Me.c_orgID
        End Get
        Set(ByVal value As Integer)
            If Me.c_orgID = value Then Return
            If Me.c_Loading = False Then
                Me.c_Changed = True
                RaiseEvent IsChanged(Me, "orgID")
            End If
            Me.c_orgID = value
        End Set
    End Property
    Property Name As String
        Get
            Return Me.c_orgName
        End Get
        Set(ByVal value As String)
            If Me.c_orgName = value Then Return
            If Me.c_Loading = False Then
                Me.c_Changed = True
                RaiseEvent IsChanged(Me, "orgName")
            End If
            Me.c_orgName = value
        End Set
    End Property
    Property FullName As String
        Get
            Return Me.c_orgFullName
        End Get
        Set(ByVal value As String)
            If Me.c_orgFullName = value Then Return
            If Me.c_Loading = False Then
                Me.c_Changed = True
                RaiseEvent IsChanged(Me, "orgFullName")
            End If
            Me.c_orgFullName = value
        End Set
    End Property
    Property INN As String
        Get
            Return Me.c_orgINN
        End Get
        Set(ByVal value As String)
            If Me.c_orgINN = value Then Return
            If Me.c_Loading = False Then
                Me.c_Changed = True
                RaiseEvent IsChanged(Me, "orgINN")
            End If
            Me.c_orgINN = value
        End Set
    End Property
    Property KPP As String
        Get
            Return Me.c_orgKPP
        End Get
        Set(ByVal value As String)
            If Me.c_orgKPP = value Then Return
            If Me.c_Loading = False Then
                Me.c_Changed = True
                RaiseEvent IsChanged(Me, "orgKPP")
            End If
            Me.c_orgKPP = value
        End Set
    End Property
    Property OGRN As String
        Get
            Return Me.c_orgOGRN
        End Get
        Set(ByVal value As String)
            If Me.c_orgOGRN = value Then Return
            If Me.c_Loading = False Then
                Me.c_Changed = True
                RaiseEvent IsChanged(Me, "orgOGRN")
            End If
            Me.c_orgOGRN = value
        End Set
    End Property
    Property RegDate As Date
        Get
            Return Me.c_orgRegDate
        End Get
        Set(ByVal value As Date)
            If Me.c_orgRegDate = value Then Return
            If Me.c_Loading = False Then
                Me.c_Changed = True
                RaiseEvent IsChanged(Me, "orgRegDate")
            End If
            Me.c_orgRegDate = value
        End Set
    End Property
    Property Closed As Date
        Get
            Return Me.c_orgClosed
        End Get
        Set(ByVal value As Date)
            If Me.c_orgClosed = value Then Return
            If Me.c_Loading = False Then
                Me.c_Changed = True
                RaiseEvent IsChanged(Me, "orgClosed")
            End If
            Me.c_orgClosed = value
        End Set
    End Property
    Property URAddress As String
        Get
            Return Me.c_orgURAddress
        End Get
        Set(ByVal value As String)
            If Me.c_orgURAddress = value Then Return
            If Me.c_Loading = False Then
                Me.c_Changed = True
                RaiseEvent IsChanged(Me, "orgURAddress")
            End If
            Me.c_orgURAddress = value
        End Set
    End Property
    Property FAddress As String
        Get
            Return Me.c_orgFAddress
        End Get
        Set(ByVal value As String)
            If Me.c_orgFAddress = value Then Return
            If Me.c_Loading = False Then
                Me.c_Changed = True
                RaiseEvent IsChanged(Me, "orgFAddress")
            End If
            Me.c_orgFAddress = value
        End Set
    End Property
    Property Telephone As String
        Get
            Return Me.c_orgTelephone
        End Get
        Set(ByVal value As String)
            If Me.c_orgTelephone = value Then Return
            If Me.c_Loading = False Then
                Me.c_Changed = True
                RaiseEvent IsChanged(Me, "orgTelephone")
            End If
            Me.c_orgTelephone = value
        End Set
    End Property
    Property Owner As String
        Get
            Return Me.c_orgOwner
        End Get
        Set(ByVal value As String)
            If Me.c_orgOwner = value Then Return
            If Me.c_Loading = False Then
                Me.c_Changed = True
                RaiseEvent IsChanged(Me, "orgOwner")
            End If
            Me.c_orgOwner = value
        End Set
    End Property
    Property OwnCondition As String
        Get
            Return Me.c_orgOwnCondition
        End Get
        Set(ByVal value As String)
            If Me.c_orgOwnCondition = value Then Return
            If Me.c_Loading = False Then
                Me.c_Changed = True
                RaiseEvent IsChanged(Me, "orgOwnCondition")
            End If
            Me.c_orgOwnCondition = value
        End Set
    End Property
    Property Buh As String
        Get
            Return Me.c_orgBuh
        End Get
        Set(ByVal value As String)
            If Me.c_orgBuh = value Then Return
            If Me.c_Loading = False Then
                Me.c_Changed = True
                RaiseEvent IsChanged(Me, "orgBuh")
            End If
            Me.c_orgBuh = value
        End Set
    End Property
    Property OKPO As String
        Get
            Return Me.c_orgOKPO
        End Get
        Set(ByVal value As String)
            If Me.c_orgOKPO = value Then Return
            If Me.c_Loading = False Then
                Me.c_Changed = True
                RaiseEvent IsChanged(Me, "orgOKPO")
            End If
            Me.c_orgOKPO = value
        End Set
    End Property
    Property Prefix As String
        Get
            Return Me.c_orgPrefix
        End Get
        Set(ByVal value As String)
            If Me.c_orgPrefix = value Then Return
            If Me.c_Loading = False Then
                Me.c_Changed = True
                RaiseEvent IsChanged(Me, "orgPrefix")
            End If
            Me.c_orgPrefix = value
        End Set
    End Property
    Property DefaultRS As Integer
        Get
            Return Me.c_orgDefaultRS
        End Get
        Set(ByVal value As Integer)
            If Me.c_orgDefaultRS = value Then Return
            If Me.c_Loading = False Then
                Me.c_Changed = True
                RaiseEvent IsChanged(Me, "orgDefaultRS")
            End If
            Me.c_orgDefaultRS = value
        End Set
    End Property
    Property NalogMode As Integer
        Get
            Return Me.c_orgNalogMode
        End Get
        Set(ByVal value As Integer)
            If Me.c_orgNalogMode = value Then Return
            If Me.c_Loading = False Then
                Me.c_Changed = True
                RaiseEvent IsChanged(Me, "orgNalogMode")
            End If
            Me.c_orgNalogMode = value
        End Set
    End Property
    Property Ex As Xml.XmlDocument
        Get
            Return Me.c_orgEx
        End Get
        Set(ByVal value As Xml.XmlDocument)
            ' Documents are compared by their serialized XML, not by reference. Both the current
            ' document and the new value must be non-null here.
            If Me.c_orgEx.InnerXml = value.InnerXml Then Return
            If Me.c_Loading = False Then
                Me.c_Changed = True
                RaiseEvent IsChanged(Me, "orgEx")
            End If
            Me.c_orgEx = value
        End Set
    End Property

    ''' <summary>
    ''' Looks up the child of the "data" root element whose element name equals name and returns its
    ''' text. When that child is absent, def is returned. For example, on a freshly created
    ''' "&lt;data /&gt;" document, GetEx("buhid", "0") returns "0".
    ''' </summary>
    Function GetEx(ByVal name As String, Optional ByVal def As String = "") As String
        If (Me.c_orgEx("data")(name) Is Nothing) Then
            Return def
        Else
            Return Me.c_orgEx("data")(name).InnerText
        End If

    End Function

    ''' <summary>
    ''' Creates the child element on first use and then overwrites its text. Changed is set even
    ''' while loading, and no IsChanged event is raised. The document must already hold a "data"
    ''' root, which both the id 0 constructor and a loaded orgEx provide.
    ''' </summary>
    Sub SetEx(ByVal name As String, ByVal value As String)
        If (Me.c_orgEx("data")(name) Is Nothing) Then
            Dim nw_el = Me.c_orgEx.CreateElement(name)

            Me.c_orgEx("data").AppendChild(nw_el)
        End If
        Me.c_orgEx("data")(name).InnerText = value

        Me.c_Changed = True

    End Sub

    Property DiscardNew As Boolean
        Get
            ' The Boolean is stored as its string form, so only the exact text "True" reads back
            ' as True, and a missing element reads as False.
            Return GetEx("discardnew", "False") = "True"
        End Get
        Set(ByVal v As Boolean)
            SetEx("discardnew", v)
        End Set
    End Property

    Property DirectorID As Integer
        Get
            ' The element name "direcotr" is the key stored in existing data, so reads and writes
            ' must keep this exact spelling. The stored text is converted to Integer implicitly,
            ' so non-numeric text would throw an InvalidCastException.
            Return Me.GetEx("direcotr", "0")
        End Get
        Set(ByVal v As Integer)
            Me.SetEx("direcotr", v)
        End Set
    End Property

    Property BuhID As Integer
        Get
            Return Me.GetEx("buhid", "0")
        End Get
        Set(ByVal v As Integer)
            Me.SetEx("buhid", v)
        End Set
    End Property

    ''' <summary>
    ''' Unlike the other column properties, this setter neither checks for equality nor marks the
    ''' object changed, although Save still writes the value to orgKKM.
    ''' </summary>
    Property MainKKM As Integer
        Get
            Return Me.c_orgKKM
        End Get
        Set(ByVal v As Integer)
            Me.c_orgKKM = v
        End Set
    End Property

    ''' <summary>
    ''' Assigns the fields directly, bypassing the setters, so loading records no changes. All
    ''' columns except orgClosed and orgDefaultRS must be non-NULL, because assigning DBNull to
    ''' these fields throws an InvalidCastException. orgEx must hold well-formed XML, or LoadXml
    ''' throws.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As SessionReader)

        c_orgID = reader("orgID")
        c_orgName = reader("orgName")

        c_orgFullName = reader("orgFullName")

        c_orgINN = reader("orgINN")
        c_orgKPP = reader("orgKPP")
        c_orgOGRN = reader("orgOGRN")

        c_orgRegDate = reader("orgRegDate")
        If IsDBNull(reader("orgClosed")) Then
            c_orgClosed = Nothing
        Else
            c_orgClosed = reader("orgClosed")
        End If
        c_orgURAddress = reader("orgURAddress")
        c_orgFAddress = reader("orgFAddress")
        c_orgTelephone = reader("orgTelephone")

        c_orgOwner = reader("orgOwner")
        c_orgOwnCondition = reader("orgOwnCondition")

        c_orgBuh = reader("orgBuh")
        c_orgOKPO = reader("orgOKPO")
        c_orgPrefix = reader("orgPrefix")

        c_orgNalogMode = reader("orgNalogMode")

        If IsDBNull(reader("orgDefaultRS")) Then
            c_orgDefaultRS = -1
        Else
            c_orgDefaultRS = reader("orgDefaultRS")
        End If

        c_orgEx = New Xml.XmlDocument
        c_orgEx.LoadXml(reader("orgEx"))

        c_orgKKM = reader("orgKKM")

        ' Change tracking begins only after every field is filled.
        Me.c_Loading = False
    End Sub

    ''' <summary>
    ''' Reads the reader's current row without advancing it, so the caller must already have called
    ''' Read.
    ''' </summary>
    Public Sub New(ByVal reader As SessionReader)
        LoadInfo(reader)
    End Sub

    Public Sub New(Optional ByVal id As Integer = 0, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
        ' An id of 0 marks a new, unsaved organisation. It gets an empty "data" document so that
        ' GetEx and SetEx work before the first save.
        If (id = 0) Then
            c_IsNew = True

            c_orgEx = New Xml.XmlDocument
            c_orgEx.LoadXml("<data />")

        Else
            ' When no row matches, the fields keep their defaults, IsNew stays False and the XML
            ' document stays Nothing.
            Dim reader As SessionReader = Session.ExecuteReader("SELECT * FROM [Organisations] WHERE orgID = " & id, , connection)
            Try
                If (reader.Read) Then
                    LoadInfo(reader)
                End If
            Finally
                ' The reader is closed in Finally, so it is released even if LoadInfo throws on a
                ' bad column.
                reader.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Builds one column/value collection that serves both the INSERT and the UPDATE. The method
    ''' returns True on both paths, and after writing it clears Changed and IsNew before raising the
    ''' matching event.
    ''' </summary>
    Public Function Save(Optional ByVal connection As SqlClient.SqlConnection = Nothing) As Boolean

        Dim SQL As New classSQLCollection

        With SQL
            ' orgID is sent only on insert, so the key comes from this object rather than from the
            ' database. A new object must have its ID set before saving, or the default 0 is
            ' written. On update the ID is used only in the WHERE clause.
            If (Me.IsNew) Then
                .Add("orgID", Me.c_orgID)
            End If


            .Add("orgName", Me.c_orgName)

            .Add("orgFullName", Me.c_orgFullName)

            .Add("orgINN", Me.c_orgINN)
            .Add("orgKPP", Me.c_orgKPP)
            .Add("orgOGRN", Me.c_orgOGRN)

            .Add("orgRegDate", Me.c_orgRegDate)
            .Add("orgClosed", Me.c_orgClosed)
            .Add("orgURAddress", Me.c_orgURAddress)
            .Add("orgFAddress", Me.c_orgFAddress)
            .Add("orgTelephone", Me.c_orgTelephone)

            .Add("orgOwner", Me.c_orgOwner)
            .Add("orgOwnCondition", Me.c_orgOwnCondition)

            .Add("orgBuh", Me.c_orgBuh)
            .Add("orgOKPO", Me.c_orgOKPO)
            .Add("orgPrefix", Me.c_orgPrefix)

            .Add("orgDefaultRS", Me.c_orgDefaultRS)

            .Add("orgNalogMode", Me.c_orgNalogMode)

            ' The extra settings are saved as their serialized XML text.
            .Add("orgEx", Me.c_orgEx.InnerXml)
            .Add("orgKKM", Me.c_orgKKM)

        End With

        Dim query As String = ""

        If Me.IsNew Then
            query = "INSERT INTO [Organisations]" & SQL.InsertData & " "
            ' The scalar result of the insert is discarded.
            Session.ExecuteScalar(query, , connection)

            ' After a successful insert the object counts as existing, so a later Save takes the
            ' UPDATE branch.
            Me.c_IsNew = False
            Me.c_Changed = False

            RaiseEvent Created(Me)

            Return True
        Else
            ' The row to update is chosen by the current c_orgID. Changing ID on an existing
            ' object therefore updates the row with the new ID, not the one it was loaded from.
            query = "UPDATE [Organisations]" & SQL.UpdateData & " WHERE orgID = "
            query &= Me.c_orgID

            Session.Execute(query, , connection)

            Me.c_Changed = False
            Me.c_IsNew = False

            RaiseEvent Saved(Me)

            Return True

        End If

    End Function

End Class
