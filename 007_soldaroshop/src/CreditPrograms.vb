' Wraps one row of the CreditPrograms table as an editable object. The reader constructor and the
' non-zero id constructor fill the fields through LoadInfo, while id 0 builds an unsaved object
' with an empty "<data />" XML document. After loading, setters track edits in c_Changed and raise
' IsChanged. Save turns the fields into an INSERT or an UPDATE through SaveSQL and judges success
' by Session.LastException. The Ex document stores extra named values as children of its root
' "data" element, which GetEx and SetEx read and write.
Imports soldaro.services


Public Class CreditPrograms


    ''' <summary>
    ''' LoadInfo and the id 0 constructor clear this flag. Until then, setters store values without setting c_Changed
    ''' or raising IsChanged. Objects whose row is not found keep it True.
    ''' </summary>
    Dim c_Loading As Boolean = True
    ''' <summary>
    ''' Set by any setter that stores a different value once loading is over; only a successful Save
    ''' clears it.
    ''' </summary>
    Dim c_Changed As Boolean = False
    ''' <summary>
    ''' True only after the id 0 constructor. It picks INSERT over UPDATE in SaveSQL and is cleared
    ''' by a successful insert.
    ''' </summary>
    Dim c_IsNew As Boolean = False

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

    ''' <summary>
    ''' Stays 0 until LoadInfo reads crpID or a successful insert stores the new identity.
    ''' </summary>
    Dim c_crpID As Integer = Nothing
    ''' <summary>
    ''' The prop argument carries the column name, for example "crpTitle", not the property name.
    ''' </summary>
    Public Event IsChanged(sender As Object, prop As String)
    Public Event ObjectCreated(sender As Object)
    Public Event ObjectSaved(sender As Object)

    Public ReadOnly Property ID() As Integer
        Get
            Return c_crpID
        End Get
    End Property

    Dim c_crpContract As Integer


    Public Property Contract() As Integer
        Get
            Return c_crpContract
        End Get
        Set(value As Integer)
            ' An equal value is ignored, so it neither marks the object changed nor raises the
            ' event. The event fires before the field is assigned, so a handler that reads the
            ' property still sees the old value. Every setter below follows this pattern.
            If c_crpContract <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "crpContract")
                End If

                c_crpContract = value
            End If
        End Set
    End Property

    Dim c_crpTitle As String

    Public Property Title() As String
        Get
            Return c_crpTitle
        End Get
        Set(value As String)
            ' VB string comparison treats Nothing as equal to "", so assigning "" to a title that
            ' is still Nothing counts as no change.
            If c_crpTitle <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "crpTitle")
                End If

                c_crpTitle = value
            End If
        End Set
    End Property

    Dim c_crpMinPercent As Double

    Public Property MinPercent() As Double
        Get
            Return c_crpMinPercent
        End Get
        Set(value As Double)
            If c_crpMinPercent <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "crpMinPercent")
                End If

                c_crpMinPercent = value
            End If
        End Set
    End Property

    Dim c_crpMaxSumm As Double

    Public Property MaxSumm() As Double
        Get
            Return c_crpMaxSumm
        End Get
        Set(value As Double)
            If c_crpMaxSumm <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "crpMaxSumm")
                End If

                c_crpMaxSumm = value
            End If
        End Set
    End Property

    Dim c_crpComission As Double

    Public Property Comission() As Double
        Get
            Return c_crpComission
        End Get
        Set(value As Double)
            If c_crpComission <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "crpComission")
                End If

                c_crpComission = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Begin and End start at today's date for an object created with id 0.
    ''' </summary>
    Dim c_crpBegin As Date = Today

    Public Property Begin() As Date
        Get
            Return c_crpBegin
        End Get
        Set(value As Date)
            If c_crpBegin <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "crpBegin")
                End If

                c_crpBegin = value
            End If
        End Set
    End Property

    Dim c_crpEnd As Date = Today

    Public Property [End]() As Date
        Get
            Return c_crpEnd
        End Get
        Set(value As Date)
            If c_crpEnd <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "crpEnd")
                End If

                c_crpEnd = value
            End If
        End Set
    End Property

    Dim c_crpPaymentOffset As Integer

    Public Property PaymentOffset() As Integer
        Get
            Return c_crpPaymentOffset
        End Get
        Set(value As Integer)
            If c_crpPaymentOffset <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "crpPaymentOffset")
                End If

                c_crpPaymentOffset = value
            End If
        End Set
    End Property

    Dim c_crpPayDirect As Boolean

    Public Property PayDirect() As Boolean
        Get
            Return c_crpPayDirect
        End Get
        Set(value As Boolean)
            If c_crpPayDirect <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "crpPayDirect")
                End If

                c_crpPayDirect = value
            End If
        End Set
    End Property

    Dim c_crpScope As Integer

    Public Property Scope() As Integer
        Get
            Return c_crpScope
        End Get
        Set(value As Integer)
            If c_crpScope <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "crpScope")
                End If

                c_crpScope = value
            End If
        End Set
    End Property

    Dim c_crpEx As Xml.XmlDocument


    Public Property Ex() As Xml.XmlDocument
        Get
            Return c_crpEx
        End Get
        Set(value As Xml.XmlDocument)
            ' Compares the InnerXml text rather than the references, so a different document with
            ' identical markup is ignored and the old instance is kept.
            If c_crpEx.InnerXml <> value.InnerXml Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "crpEx")
                End If

                c_crpEx = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Adds the named child under the root "data" element if it is missing, then sets its text. For
    ''' example, SetEx("rate", "5") on "&lt;data /&gt;" gives
    ''' "&lt;data&gt;&lt;rate&gt;5&lt;/rate&gt;&lt;/data&gt;". This does not touch c_Changed or
    ''' raise IsChanged, but Save still writes the edit because SaveSQL sends the whole InnerXml.
    ''' </summary>
    Public Sub SetEx(ByVal name As String, ByVal value As String)
        If c_crpEx("data")(name) Is Nothing Then
            c_crpEx("data").AppendChild(c_crpEx.CreateElement(name))
        End If
        c_crpEx("data")(name).InnerText = value
    End Sub

    ''' <summary>
    ''' Returns def when the child is absent, so GetEx("rate") on "&lt;data /&gt;" returns "".
    ''' </summary>
    Public Function GetEx(ByVal name As String, Optional ByVal def As String = "")
        If c_crpEx("data")(name) Is Nothing Then
            Return def
        Else
            Return c_crpEx("data")(name).InnerText
        End If
    End Function

    ''' <summary>
    ''' Assigns the fields directly, so loading never counts as a change. It clears c_Loading last.
    ''' It does not reset c_Changed, and crpEx must hold well-formed XML for LoadXml.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As soldaro.services.SessionReader)
        c_crpID = reader("crpID")
        c_crpContract = reader("crpContract")
        c_crpTitle = reader("crpTitle")
        c_crpMinPercent = reader("crpMinPercent")
        c_crpMaxSumm = reader("crpMaxSumm")
        c_crpComission = reader("crpComission")
        c_crpBegin = reader("crpBegin")
        ' A null crpEnd becomes the default Date, and SaveSQL turns that value back into a null.
        If Not IsDBNull(reader("crpEnd")) Then
            c_crpEnd = reader("crpEnd")
        Else
            c_crpEnd = Nothing
        End If
        c_crpPaymentOffset = reader("crpPaymentOffset")
        c_crpPayDirect = reader("crpPayDirect")
        c_crpScope = reader("crpScope")
        c_crpEx = New Xml.XmlDocument
        c_crpEx.LoadXml(reader("crpEx"))

        c_Loading = False
    End Sub

    ''' <summary>
    ''' The caller must already have moved the reader onto a row; this constructor neither calls
    ''' Read nor closes the reader.
    ''' </summary>
    Public Sub New(ByVal reader As soldaro.services.SessionReader)
        LoadInfo(reader)

    End Sub

    Public Sub New(ByVal id As Integer, Optional ByVal connection As Data.SqlClient.SqlConnection = Nothing)
        If id = 0 Then
            c_IsNew = True
            c_crpEx = New Xml.XmlDocument
            c_crpEx.LoadXml("<data />")
            c_Loading = False
        Else

            Dim reader As soldaro.services.SessionReader
            ' The optional connection is passed through, so the load can run on a connection the
            ' caller supplies.
            reader = Session.ExecuteReader("SELECT * FROM [CreditPrograms] WHERE crpID = " & id,, connection)
            ' When no row matches, LoadInfo is skipped: ID stays 0, IsNew stays False and c_crpEx
            ' stays Nothing.
            If reader.Read Then LoadInfo(reader)
            reader.Close()

        End If
    End Sub

    Public Sub Reload()
        ' A new object has no row to read. Otherwise the row is read again by the current ID and
        ' overwrites unsaved edits, while c_Changed keeps its value.
        If Me.IsNew Then Return

        Dim reader As soldaro.services.SessionReader
        reader = Session.ExecuteReader("SELECT * FROM [CreditPrograms] WHERE crpID = " & c_crpID)
        If reader.Read Then LoadInfo(reader)
        reader.Close()

    End Sub

    Public Function Save(Optional ByVal connection As Data.SqlClient.SqlConnection = Nothing) As Boolean
        ' The SQL is built while c_IsNew still holds the pre-save state, which is what selects
        ' INSERT or UPDATE.
        Dim sql As String = Me.SaveSQL
        If c_IsNew Then
            ' ExecuteScalar returns the value of the trailing SELECT @@IDENTITY in the batch, and
            ' that value becomes the object's ID.
            c_crpID = Session.ExecuteScalar(sql,, connection)
            ' Success is judged by Session.LastException, not by the returned value.
            If Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                RaiseEvent ObjectCreated(Me)
                Return True
            Else
                Return False
            End If
        Else
            Session.Execute(sql,, connection)
            If Session.LastException Is Nothing Then
                c_Changed = False
                RaiseEvent ObjectSaved(Me)
                Return True
            Else
                Return False
            End If
        End If
    End Function

    Public Function SaveSQL() As String
        Dim sqlc As New soldaro.services.SQL.classSQLCollection
        With sqlc
            .Add("crpContract", c_crpContract)
            .Add("crpTitle", c_crpTitle)
            .Add("crpMinPercent", c_crpMinPercent)
            .Add("crpMaxSumm", c_crpMaxSumm)
            .Add("crpComission", c_crpComission)
            .Add("crpBegin", c_crpBegin)
            ' Comparing with Nothing compares against the default Date, so only an End left at
            ' that default, as after a null crpEnd, is written as null.
            If c_crpEnd <> Nothing Then
                .Add("crpEnd", c_crpEnd)
            Else
                .Add("crpEnd", Nothing)
            End If
            .Add("crpPaymentOffset", c_crpPaymentOffset)
            .Add("crpPayDirect", c_crpPayDirect)
            .Add("crpScope", c_crpScope)
            ' The XML is stored as its serialized InnerXml text.
            .Add("crpEx", c_crpEx.InnerXml)
        End With

        Dim sql As String = ""

    If c_IsNew Then
        ' Appending SELECT @@IDENTITY returns the new key from the same call that inserts the row.
        sql = "INSERT INTO [CreditPrograms]" & sqlc.InsertData & " SELECT @@IDENTITY"
        Else
            ' The update targets the row by the ID this object holds, so that ID must come from a
            ' loaded or inserted row.
            sql = "UPDATE [CreditPrograms]" & sqlc.UpdateData & " WHERE crpID = " & c_crpID
    End If

    Return sql
End Function

End Class
