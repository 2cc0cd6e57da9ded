''' <summary>
''' Holds one row of the CarModification table in memory. It loads the row from a SessionReader or
''' by ID, and writes it back as a single INSERT or UPDATE batch that SaveSQL builds. Each property
''' setter compares the new value with the stored field; once LoadInfo has cleared c_Loading, a
''' differing value sets Changed and raises IsChanged with the column name before it is stored. Save
''' runs the SaveSQL batch through Session, treats a Nothing Session.LastException as success, then
''' clears Changed and raises ObjectCreated or ObjectSaved. Extra free-form values live as child
''' elements of a data root in the Ex XML document, and GetEx and SetEx read and write them.
''' </summary>
Public Class CarModification
    Public Event IsChanged(ByVal sender As Object, ByVal prop As String)
    Public Event ObjectCreated(ByVal sender As Object)
    Public Event ObjectSaved(ByVal sender As Object)
    ''' <summary>
    ''' Starts True and only LoadInfo sets it False. An object made with id 0, or whose row was not
    ''' found, therefore updates fields silently, with no IsChanged event and Changed left False.
    ''' </summary>
    Private c_Loading As Boolean = True
    Private c_Changed As Boolean = False
    Private c_IsNew As Boolean = False
    Private c_ccmID As Integer = 0
    Private c_ccmGUID As Guid = System.Guid.NewGuid()
    Private c_ccmVariation As Integer = 0
    Private c_ccmTitle As String = ""
    Private c_ccmBody As String = ""
    Private c_ccmVolume As Integer = 0
    Private c_ccmPower As Integer = 0
    Private c_ccmYearBegin As Integer = 1900
    ''' <summary>
    ''' A YearEnd of 0 means the range is open: ToString prints the н.в. suffix and SaveSQL writes
    ''' NULL to ccmYearEnd.
    ''' </summary>
    Private c_ccmYearEnd As Integer = 0
    Private c_ccmUpdated As Date = Now
    ''' <summary>
    ''' Read from the current session login when the object is constructed; loading a row overwrites
    ''' it.
    ''' </summary>
    Private c_ccmAuthor As String = Session.CurrentLogin.Login
    Private c_ccmOwn As Boolean = True
    ''' <summary>
    ''' Stays Nothing until LoadInfo or the id-0 constructor creates it; GetEx and SetEx expect its
    ''' root element to be named data.
    ''' </summary>
    Private c_ccmEx As System.Xml.XmlDocument
    Private c_ccmReglament As Integer = 0
    Private c_ccmCarScheme As Integer = 0
    Public Overrides Function ToString() As String
        ' Example: Title "X", Body "sedan", Volume 1600, Power 110 and years 2005 to 2010 give "X
        ' (sedan, 1600 см3, 110 л.с.) 2005 - 2010гг."; with YearEnd 0 the tail becomes "2005 -
        ' н.в.".
        Dim sYears As String = c_ccmYearBegin & " - "
        If c_ccmYearEnd > 0 Then
            sYears &= c_ccmYearEnd & "гг."
        Else
            sYears &= "н.в."
        End If
        Return Me.Title & " (" & c_ccmBody & ", " & c_ccmVolume & " см3, " & c_ccmPower & " л.с.) " & sYears
    End Function
#Region " Basic Procedures "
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
            Return c_ccmID
        End Get
        Set(ByVal Value As Integer)
            ' An equal value leaves early, so reassigning it neither marks the object changed nor
            ' raises IsChanged. The event fires before the field is assigned, so a handler that
            ' reads ID still sees the old value; every setter below follows this pattern.
            If c_ccmID = Value Then Exit Property
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "ccmID")
            End If
            c_ccmID = Value
        End Set
    End Property
    Public Property GUID() As System.Guid
        Get
            Return c_ccmGUID
        End Get
        Set(ByVal Value As System.Guid)
            If c_ccmGUID = Value Then Exit Property
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "ccmGUID")
            End If
            c_ccmGUID = Value
        End Set
    End Property
    Public Property Variation() As Integer
        Get
            Return c_ccmVariation
        End Get
        Set(ByVal Value As Integer)
            If c_ccmVariation = Value Then Exit Property
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "ccmVariation")
            End If
            c_ccmVariation = Value
        End Set
    End Property
    Public Property Title() As String
        Get
            Return c_ccmTitle
        End Get
        Set(ByVal Value As String)
            If c_ccmTitle = Value Then Exit Property
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "ccmTitle")
            End If
            c_ccmTitle = Value
        End Set
    End Property
    Public Property Body() As String
        Get
            Return c_ccmBody
        End Get
        Set(ByVal Value As String)
            If c_ccmBody = Value Then Exit Property
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "ccmBody")
            End If
            c_ccmBody = Value
        End Set
    End Property
    Public Property Volume() As Integer
        Get
            Return c_ccmVolume
        End Get
        Set(ByVal Value As Integer)
            If c_ccmVolume = Value Then Exit Property
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "ccmVolume")
            End If
            c_ccmVolume = Value
        End Set
    End Property
    Public Property Power() As Integer
        Get
            Return c_ccmPower
        End Get
        Set(ByVal Value As Integer)
            If c_ccmPower = Value Then Exit Property
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "ccmPower")
            End If
            c_ccmPower = Value
        End Set
    End Property
    Public Property YearBegin() As Integer
        Get
            Return c_ccmYearBegin
        End Get
        Set(ByVal Value As Integer)
            If c_ccmYearBegin = Value Then Exit Property
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "ccmYearBegin")
            End If
            c_ccmYearBegin = Value
        End Set
    End Property
    Public Property YearEnd() As Integer
        Get
            Return c_ccmYearEnd
        End Get
        Set(ByVal Value As Integer)
            If c_ccmYearEnd = Value Then Exit Property
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "ccmYearEnd")
            End If
            c_ccmYearEnd = Value
        End Set
    End Property
    Public Property CarScheme() As Integer
        Get
            Return c_ccmCarScheme
        End Get
        Set(ByVal Value As Integer)
            If c_ccmCarScheme = Value Then Exit Property
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "ccmCarScheme")
            End If
            c_ccmCarScheme = Value
        End Set
    End Property
    Public Property Reglament() As Integer
        Get
            Return c_ccmReglament
        End Get
        Set(ByVal Value As Integer)
            If c_ccmReglament = Value Then Exit Property
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "ccmReglament")
            End If
            c_ccmReglament = Value
        End Set
    End Property
    Public Property Updated() As Date
        Get
            Return c_ccmUpdated
        End Get
        Set(ByVal Value As Date)
            If c_ccmUpdated = Value Then Exit Property
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "ccmUpdated")
            End If
            c_ccmUpdated = Value
        End Set
    End Property
    Public Property Author() As String
        Get
            Return c_ccmAuthor
        End Get
        Set(ByVal Value As String)
            If c_ccmAuthor = Value Then Exit Property
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "ccmAuthor")
            End If
            c_ccmAuthor = Value
        End Set
    End Property
    Public Property Own() As Boolean
        Get
            Return c_ccmOwn
        End Get
        Set(ByVal Value As Boolean)
            If c_ccmOwn = Value Then Exit Property
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "ccmOwn")
            End If
            c_ccmOwn = Value
        End Set
    End Property
    Public Property Ex() As System.Xml.XmlDocument
        Get
            Return c_ccmEx
        End Get
        Set(ByVal Value As System.Xml.XmlDocument)
            ' Compares the serialized XML text rather than the document references, so a different
            ' document with identical content counts as no change.
            If c_ccmEx.InnerXml = Value.InnerXml Then Exit Property
            If Not c_Loading Then
                c_Changed = True
                RaiseEvent IsChanged(Me, "ccmEx")
            End If
            c_ccmEx = Value
        End Set
    End Property
    Public Sub SetEx(ByVal name As String, ByVal value As String)
        ' Creates the named child under data on first use, then sets its text, so repeated calls
        ' overwrite one element. It edits c_ccmEx in place and neither touches Changed nor raises
        ' IsChanged.
        If c_ccmEx("data")(name) Is Nothing Then
            c_ccmEx("data").AppendChild(c_ccmEx.CreateElement(name))
        End If
        c_ccmEx("data")(name).InnerText = value
    End Sub
    Public Function GetEx(ByVal name As String, Optional ByVal def As String = "")
        ' Returns def when the element is absent: GetEx("color", "none") on a fresh "<data />"
        ' document gives "none", while an existing empty element gives an empty string instead.
        If c_ccmEx("data")(name) Is Nothing Then
            Return def
        Else
            Return c_ccmEx("data")(name).InnerText
        End If
    End Function
    ''' <summary>
    ''' Assigns the fields directly, bypassing the setters so no events fire, then clears Changed
    ''' and ends the loading phase so that later setter calls are tracked.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As soldaro.services.SessionReader)
        c_ccmID = reader("ccmID")
        Me.c_ccmGUID = CType(reader("ccmGUID"), System.Guid)
        c_ccmVariation = reader("ccmVariation")
        c_ccmTitle = reader("ccmTitle")
        If Not IsDBNull(reader("ccmReglament")) Then
            c_ccmReglament = reader("ccmReglament")
        Else
            ' Assigning Nothing to an Integer stores 0, which SaveSQL turns back into NULL, so a
            ' NULL column survives a load and save round trip.
            c_ccmReglament = Nothing
        End If
        c_ccmBody = reader("ccmBody")
        c_ccmVolume = reader("ccmVolume")
        c_ccmPower = reader("ccmPower")
        c_ccmYearBegin = reader("ccmYearBegin")
        If Not IsDBNull(reader("ccmYearEnd")) Then
            c_ccmYearEnd = reader("ccmYearEnd")
        Else
            c_ccmYearEnd = Nothing
        End If
        c_ccmUpdated = reader("ccmUpdated")
        c_ccmAuthor = reader("ccmAuthor")
        c_ccmOwn = reader("ccmOwn")
        ' Builds a fresh document on each load, so Reload replaces any in-memory Ex edits with the
        ' stored XML.
        c_ccmEx = New System.Xml.XmlDocument
        c_ccmEx.LoadXml(reader("ccmEx"))
        If Not IsDBNull(reader("ccmCarScheme")) Then
            c_ccmCarScheme = reader("ccmCarScheme")
        Else
            c_ccmCarScheme = Nothing
        End If
        c_Changed = False
        c_Loading = False
    End Sub
    Public Sub New(ByVal reader As soldaro.services.SessionReader)
        LoadInfo(reader)
    End Sub
    Public Sub New(ByVal id As Integer, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
        ' ID 0 marks a new record: it gets an empty data root for Ex and is inserted rather than
        ' updated on Save.
        If id = 0 Then
            c_IsNew = True
            c_ccmEx = New System.Xml.XmlDocument
            c_ccmEx.LoadXml("<data />")
        Else
            Dim reader As soldaro.services.SessionReader = Session.ExecuteReader("SELECT * FROM [CarModification] WHERE ccmID = " & id, False, connection)
            ' When no row matches, the fields keep their defaults and IsNew stays False.
            If reader.Read Then LoadInfo(reader)
            reader.Close()
        End If
    End Sub
    Public Sub Reload()
        ' A new object has no row yet, so there is nothing to read. Otherwise a found row
        ' overwrites every field and clears Changed, discarding unsaved edits.
        If IsNew Then Return
        Dim reader As soldaro.services.SessionReader = Session.ExecuteReader("SELECT * FROM [CarModification] WHERE ccmID = " & c_ccmID, False, Nothing)
        If reader.Read Then LoadInfo(reader)
        reader.Close()
    End Sub
    ''' <summary>
    ''' The optional connection is handed unchanged to the Session call that runs the batch.
    ''' </summary>
    Public Function Save(Optional ByVal connection As SqlClient.SqlConnection = Nothing) As Boolean
        Dim sSQL As String = SaveSQL()
        If c_IsNew Then
            ' For inserts the batch begins with select dbo.cat_ModID(), and the value
            ' Session.ExecuteScalar returns becomes the new ID.
            c_ccmID = Session.ExecuteScalar(sSQL, False, connection)
            ' Success is judged only by Session.LastException being Nothing after the call. On
            ' failure, IsNew and Changed keep their values, so a later Save takes the same insert
            ' or update path.
            If Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                RaiseEvent ObjectCreated(Me)
                Return True
            Else
                Return False
            End If
        Else
            Session.Execute(sSQL, False, connection)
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
    ''' Returns the SQL text without running it. True is passed as the third Add argument only
    ''' alongside SQL expression text such as getdate(), while field values go with False.
    ''' </summary>
    Public Function SaveSQL() As String
        Dim sc As New soldaro.services.SQL.classSQLCollection
        With sc
            .Add("ccmGUID", c_ccmGUID, False)
            .Add("ccmVariation", c_ccmVariation, False)
            .Add("ccmTitle", c_ccmTitle, False)
            .Add("ccmBody", c_ccmBody, False)
            .Add("ccmVolume", c_ccmVolume, False)
            .Add("ccmPower", c_ccmPower, False)
            .Add("ccmYearBegin", c_ccmYearBegin, False)
            If c_ccmYearEnd > 0 Then
                .Add("ccmYearEnd", c_ccmYearEnd, False)
            Else
                .Add("ccmYearEnd", Nothing, False)
            End If
            ' Updated is stamped by the database clock on every save rather than taken from
            ' c_ccmUpdated.
            .Add("ccmUpdated", "getdate()", True)
            .Add("ccmOwn", c_ccmOwn, False)
            .Add("ccmEx", c_ccmEx.InnerXml, False)
            ' Zero for CarScheme and Reglament is written as NULL, mirroring LoadInfo, which maps
            ' NULL to 0.
            If c_ccmCarScheme = 0 Then
                .Add("ccmCarScheme", Nothing, False)
            Else
                .Add("ccmCarScheme", c_ccmCarScheme, False)
            End If
            If c_ccmReglament = 0 Then
                .Add("ccmReglament", Nothing, False)
            Else
                .Add("ccmReglament", c_ccmReglament, False)
            End If
        End With
        Dim sSQL As String = ""
        If c_IsNew Then
            ' The ID column is added only for inserts, as the expression dbo.cat_ModID(), so
            ' updates never rewrite ccmID.
            sc.Add("ccmID", "dbo.cat_ModID()", True)
            sSQL = "select dbo.cat_ModID()" & vbNewLine & "INSERT INTO [CarModification]" & sc.InsertData
        Else
            ' Besides updating the row, the batch rewrites carTitle on every Cars row pointing at
            ' this modification, using the ToString text. Those titles therefore follow changes to
            ' title, body, volume, power and years.
            sSQL = "UPDATE [CarModification]" & sc.UpdateData & " WHERE ccmID = " & c_ccmID & vbNewLine & "update [dbo].[Cars] set [carTitle] = " & soldaro.services.SQL.classSQLCollection.GetSQLLikeValue(ToString) & " where [carModification] = " & ID
        End If
        Return sSQL
    End Function
    ''' <summary>
    ''' Shows frmCarModification for this object and returns whatever its Edit method reports.
    ''' </summary>
    Public Function Edit() As Boolean
        Dim frmCarModification As New frmCarModification
        Return frmCarModification.Edit(Me)
    End Function
#End Region
End Class
