' Holds one row of the WorkNaryad table in memory, tracks edits to its fields, and saves it back
' with SQL built from those fields. The constructors fill defaults from the current division and
' manager. They then either leave a new, unsaved order or load a row through LoadInfo, which ends
' the loading phase so that setters start marking Changed and raising IsChanged. Child data is
' loaded only on request: FillOrderings fills the stages, FillWorksAndMaterials fills the works
' with their materials, and FillDiscounts fills the discounts. The totals, price recalculation,
' bonus update and discount update all read those lists. Running, completing and reopening an
' order either write SQL or hand off to the type definition from GetDefinition, and then call
' Reload so the fields match what was stored.
Imports soldaro.pos
Imports soldaro.services
Imports Xceed.UI
Imports System.Xml
Imports soldaro.shop
Imports TAA.UI
Imports soldaro.services.SQL

''' <summary>
''' Each instance mirrors one order row. The c_wkn fields map onto the wkn columns read in LoadInfo
''' and written in SaveSQL, with three exceptions: SaveSQL leaves out Created and FirstCompleted,
''' and ID is assigned by the database.
''' </summary>
Public Class WorkNaryad
    ''' <summary>
    ''' True from construction until LoadInfo finishes, or until a new order is set up. While it is True, setters change values
    ''' without setting Changed or raising IsChanged.
    ''' </summary>
    Private c_Loading As Boolean
    ''' <summary>
    ''' Raised by a tracked setter with the column name, such as "wknClient", but only when the new
    ''' value differs and loading is over.
    ''' </summary>
    Public Event IsChanged(sender As Object, prop As String)
    ''' <summary>
    ''' Raised by Save after a successful insert, once ID holds the new identity.
    ''' </summary>
    Public Event ObjectCreated(sender As Object)
    ''' <summary>
    ''' Raised by Save after a successful update of an existing row.
    ''' </summary>
    Public Event ObjectSaved(sender As Object)
    Public Event EntryChnaged(sender As WorkNaryad)
    ''' <summary>
    ''' c_Changed is set by any tracked setter and cleared by a successful Save or Reload. c_IsNew
    ''' is True only for an order built with id 0 or an empty Guid, and it turns False after the
    ''' first successful Save.
    ''' </summary>
    Private c_Changed As Boolean, c_IsNew As Boolean
#Region " Properties declaration "
    ''' <summary>
    ''' Assigned only from a loaded row or from the identity returned by Save's insert, so it stays
    ''' 0 for a new order. UPDATE, Reload, FillOrderings, AddWork and the other SQL in this class
    ''' use it as the key.
    ''' </summary>
    Private c_wknID As Integer                       ' ID
    Private c_wknGUID As Guid
    ''' <summary>
    ''' Set to Date.Now by the constructors. SaveSQL does not write this column, so after Reload the
    ''' value comes from the stored row.
    ''' </summary>
    Private c_wknCreated As Date            ' Дата и время создания заказ-наряда, (заполняется автоматически по триггеру при возможности)
    Private c_wknSource As Integer                   ' Источник-контрагент, от которого поступил этот заказ
    Private c_wknDevision As Integer
    Private c_wknAuthor As String            ' Кто создал
    Private c_wknContract As Integer                ' Договор по оплате
    Private c_wknPayer As Integer
    Private c_wknClient As Integer                   ' клиент
    Private c_wknCar As Integer          ' автомобиль
    Private c_wknCategory As Integer                 ' Категория
    Private c_wknDescription As String       ' Описание, заполняется ответственным за создание заказ-наряда
    Private c_wknManager As String           ' ответственный
    ''' <summary>
    ''' A default Date value (Nothing) means the order has not been run. IsRunned tests exactly
    ''' that, and RunInWork sets the column on the server.
    ''' </summary>
    Private c_wknRunned As Date             ' Дата и время выдачи наряда в работу
    Private c_wknRunner As String           ' Кто выдал
    Private c_wknDiscarded As Date          ' Дата и время аннулирования заказ-наряда
    Private c_wknDiscarder As String        ' Кто аннулировал
    ''' <summary>
    ''' Filled only from the row. No setter or SaveSQL entry writes it back.
    ''' </summary>
    Private c_wknFirstCompleted As Date
    Private c_wknCompleted As Date          ' Дата и время полного выполнения заказ-наряда
    Private c_wknCompleter As String        ' Кто выполнил (подтвердил) выполнение
    Private c_wknCarEnter As Date           ' Когда автомобиль фактически передали для выполнения работ
    Private c_wknCarLeft As Date            ' Когда автомобиль полностью отдали заказчику
    ''' <summary>
    ''' The document is expected to have a root element named data, whose children SetEx and GetEx
    ''' read and write. New orders get an empty &lt;data /&gt;.
    ''' </summary>
    Private c_wknEx As XmlDocument                    ' Расширение
    Private c_wknComment As String           ' Примечание
    ''' <summary>
    ''' For DocBegin and DocEnds, a default Date means no date is planned. SaveSQL then passes
    ''' Nothing instead of the minimum date, and RunInWork refuses to start while DocBegin is unset.
    ''' </summary>
    Private c_wknDocBegin As Date
    Private c_wknDocEnds As Date
    Private c_wknClientWait As Boolean
    Private c_wknCarRunned As Integer
    Private c_wknReplacedTo As Integer
    Private c_wknFuel As Integer
    Private c_wknChagesFixMode As Integer
    Private c_wknNoCheck As Boolean
    Private c_wknCarScheme As Integer
    Private c_wknWorkAt As Integer
    Private c_wknBranding As Integer
    Private c_wknCarModification As Integer
    Private c_wknCard As Integer
    Private c_wknType As Integer
#End Region
#Region " Properties procedure "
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
    ''' ID
    ''' </summary>
    Public ReadOnly Property ID() As Integer
        Get
            Return c_wknID
        End Get
    End Property
    Public Property GUID() As Guid
        Get
            Return c_wknGUID
        End Get
        Set(value As Guid)
            ' Every tracked setter follows this pattern: skip equal values, otherwise record the
            ' change unless loading, and then store the value. IsChanged fires before the field is
            ' assigned, so a handler that reads the property in that moment still sees the old
            ' value.
            If c_wknGUID <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wknGUID")
                End If
                c_wknGUID = value
            End If
        End Set
    End Property
    Public Property Created As Date
        Get
            Return c_wknCreated
        End Get
        Set(value As Date)
            If c_wknCreated <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wknCreated")
                End If
                c_wknCreated = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Источник-контрагент, от которого поступил этот заказ
    ''' </summary>
    Public Property Source() As Integer
        Get
            Return c_wknSource
        End Get
        Set(value As Integer)
            If c_wknSource <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wknSource")
                End If
                c_wknSource = value
            End If
        End Set
    End Property
    Public Property Devision() As Integer
        Get
            Return c_wknDevision
        End Get
        Set(value As Integer)
            If c_wknDevision <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wknDevision")
                End If
                c_wknDevision = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Кто создал
    ''' </summary>
    Public Property Author() As String
        Get
            Return c_wknAuthor
        End Get
        Set(value As String)
            ' VB string comparison treats Nothing and "" as equal, so replacing one with the other
            ' is not counted as a change and the field keeps its old reference.
            If c_wknAuthor <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wknAuthor")
                End If
                c_wknAuthor = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Договор по оплате
    ''' </summary>
    Public Property Contract() As Integer
        Get
            Return c_wknContract
        End Get
        Set(value As Integer)
            If c_wknContract <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wknContract")
                End If
                c_wknContract = value
                ' A positive contract gets a fresh BonusHelper at once, while setting 0 or a
                ' negative value keeps whatever helper was there. LoadInfo writes the field
                ' directly, so the constructors and Save build the helper after loading instead.
                If c_wknContract > 0 Then
                    c_helper = New BonusHelper(Me)
                End If
            End If
        End Set
    End Property
    Public Property Payer() As Integer
        Get
            Return c_wknPayer
        End Get
        Set(value As Integer)
            If c_wknPayer <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wknPayer")
                End If
                c_wknPayer = value
            End If
        End Set
    End Property

#End Region

    ''' <summary>
    ''' клиент
    ''' </summary>
    Public Property Client() As Integer
        Get
            Return c_wknClient
        End Get
        Set(value As Integer)
            If c_wknClient <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wknClient")
                End If
                c_wknClient = value
            End If
        End Set
    End Property


    ''' <summary>
    ''' автомобиль
    ''' </summary>
    Public Property Car() As Integer
        Get
            Return c_wknCar
        End Get
        Set(value As Integer)
            If c_wknCar <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wknCar")
                End If
                c_wknCar = value
            End If
        End Set
    End Property


    ''' <summary>
    ''' Категория
    ''' </summary>
    Public Property Category() As Integer
        Get
            Return c_wknCategory
        End Get
        Set(value As Integer)
            If c_wknCategory <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wknCategory")
                End If
                c_wknCategory = value
            End If
        End Set
    End Property


    ''' <summary>
    ''' Описание, заполняется ответственным за создание заказ-наряда
    ''' </summary>
    Public Property Description() As String
        Get
            Return c_wknDescription
        End Get
        Set(value As String)
            If c_wknDescription <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wknDescription")
                End If
                c_wknDescription = value
            End If
        End Set
    End Property


    ''' <summary>
    ''' ответственный
    ''' </summary>
    Public Property Manager() As String
        Get
            Return c_wknManager
        End Get
        Set(value As String)
            If c_wknManager <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wknManager")
                End If
                c_wknManager = value
            End If
        End Set
    End Property


    ''' <summary>
    ''' Дата и время выдачи наряда в работу
    ''' </summary>
    Public Property Runned() As Date
        Get
            Return c_wknRunned
        End Get
        Set(value As Date)
            If c_wknRunned <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wknRunned")
                End If
                c_wknRunned = value
            End If
        End Set
    End Property


    ''' <summary>
    ''' Кто выдал
    ''' </summary>
    Public Property Runner() As String
        Get
            Return c_wknRunner
        End Get
        Set(value As String)
            If c_wknRunner <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wknRunner")
                End If
                c_wknRunner = value
            End If
        End Set
    End Property


    ''' <summary>
    ''' Дата и время аннулирования заказ-наряда
    ''' </summary>
    Public Property Discarded() As Date
        Get
            Return c_wknDiscarded
        End Get
        Set(value As Date)
            If c_wknDiscarded <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wknDiscarded")
                End If
                c_wknDiscarded = value
            End If
        End Set
    End Property


    ''' <summary>
    ''' Кто аннулировал
    ''' </summary>
    Public Property Discarder() As String
        Get
            Return c_wknDiscarder
        End Get
        Set(value As String)
            If c_wknDiscarder <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wknDiscarder")
                End If
                c_wknDiscarder = value
            End If
        End Set
    End Property


    ''' <summary>
    ''' Дата и время полного выполнения заказ-наряда
    ''' </summary>
    Public Property Completed() As Date
        Get
            Return c_wknCompleted
        End Get
        Set(value As Date)
            If c_wknCompleted <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wknCompleted")
                End If
                c_wknCompleted = value
            End If
        End Set
    End Property


    ''' <summary>
    ''' Кто выполнил (подтвердил) выполнение
    ''' </summary>
    Public Property Completer() As String
        Get
            Return c_wknCompleter
        End Get
        Set(value As String)
            If c_wknCompleter <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wknCompleter")
                End If
                c_wknCompleter = value
            End If
        End Set
    End Property


    ''' <summary>
    ''' Когда автомобиль фактически передали для выполнения работ
    ''' </summary>
    Public Property CarEnter() As Date
        Get
            Return c_wknCarEnter
        End Get
        Set(value As Date)
            If c_wknCarEnter <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wknCarEnter")
                End If
                c_wknCarEnter = value
            End If
        End Set
    End Property


    ''' <summary>
    ''' Когда автомобиль полностью отдали заказчику
    ''' </summary>
    Public Property CarLeft() As Date
        Get
            Return c_wknCarLeft
        End Get
        Set(value As Date)
            If c_wknCarLeft <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wknCarLeft")
                End If
                c_wknCarLeft = value
            End If
        End Set
    End Property


    ''' <summary>
    ''' Расширение
    ''' </summary>
    Public Property Ex() As XmlDocument
        Get
            Return c_wknEx
        End Get
        Set(value As XmlDocument)
            ' Equality is judged by the serialized XML text, so another document with identical
            ' content is not a change. When the text differs, the incoming document replaces the
            ' stored one by reference.
            If c_wknEx.InnerXml <> value.InnerXml Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wknEx")
                End If
                c_wknEx = value
            End If
        End Set
    End Property

    Public Property Type As Integer
        Get
            Return c_wknType
        End Get
        Set(value As Integer)
            If c_wknType <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wknType")
                End If
                c_wknType = value
            End If
        End Set
    End Property

    Public Property CarModification As Integer
        Get
            Return c_wknCarModification
        End Get
        Set(value As Integer)
            If c_wknCarModification <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wknCarModification")
                End If
                c_wknCarModification = value
            End If
        End Set
    End Property

    Public Sub SetEx(name As String, value As String)
        ' Edits the stored document in place without setting Changed or raising IsChanged. The
        ' text reaches the database only on a later Save, which writes wknEx from InnerXml. For
        ' example, on <data />, SetEx("note", "A") appends <note>A</note>, and a second call with
        ' the same name only replaces the text.
        If c_wknEx("data")(name) Is Nothing Then
            c_wknEx("data").AppendChild(c_wknEx.CreateElement(name))
        End If
        c_wknEx("data")(name).InnerText = value
    End Sub

    ''' <summary>
    ''' Returns the element's text as a String, or def when the data root has no child of that name.
    ''' With &lt;data&gt;&lt;note&gt;A&lt;/note&gt;&lt;/data&gt;, GetEx("note") gives "A" and
    ''' GetEx("other", "-") gives "-". An element that exists but is empty yields its empty text,
    ''' not def.
    ''' </summary>
    Public Function GetEx(name As String, Optional def As String = "") As Object
        If c_wknEx("data")(name) Is Nothing Then
            Return def
        Else
            Return c_wknEx("data")(name).InnerText
        End If
    End Function



    ''' <summary>
    ''' Примечание
    ''' </summary>
    Public Property Comment() As String
        Get
            Return c_wknComment
        End Get
        Set(value As String)
            If c_wknComment <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wknComment")
                End If
                c_wknComment = value
            End If
        End Set
    End Property


    ''' <summary>
    ''' Дата и время начала выдачи
    ''' </summary>
    Public Property DocBegin() As Date
        Get
            Return c_wknDocBegin
        End Get
        Set(value As Date)
            If c_wknDocBegin <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wknDocBegin")
                End If
                c_wknDocBegin = value
            End If
        End Set
    End Property


    ''' <summary>
    ''' Дата и время окончания выдачи
    ''' </summary>
    Public Property DocEnds() As Date
        Get
            Return c_wknDocEnds
        End Get
        Set(value As Date)
            If c_wknDocEnds <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wknDocEnds")
                End If
                c_wknDocEnds = value
            End If
        End Set
    End Property

    Public Property ClientWait() As Boolean
        Get
            Return c_wknClientWait
        End Get
        Set(value As Boolean)
            If c_wknClientWait <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wknClientWait")
                End If
                c_wknClientWait = value
            End If
        End Set
    End Property

    Public Property CarRunned() As Integer
        Get
            Return c_wknCarRunned
        End Get
        Set(value As Integer)
            If c_wknCarRunned <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wknCarRunned")
                End If
                c_wknCarRunned = value
            End If
        End Set
    End Property

    Public Property ReplacedPartsTo() As Integer
        Get
            Return c_wknReplacedTo
        End Get
        Set(value As Integer)
            If c_wknReplacedTo <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wknReplacedTo")
                End If
                c_wknReplacedTo = value
            End If
        End Set
    End Property

    Public Property CarFuel() As Integer
        Get
            Return c_wknFuel
        End Get
        Set(value As Integer)
            If c_wknFuel <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wknFuel")
                End If
                c_wknFuel = value
            End If
        End Set
    End Property

    Public Property ChagesFixMode() As Integer
        Get
            Return c_wknChagesFixMode
        End Get
        Set(value As Integer)
            If c_wknChagesFixMode <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wknChagesFixMode")
                End If
                c_wknChagesFixMode = value
            End If
        End Set
    End Property

    Public Property NoCheck() As Boolean
        Get
            Return c_wknNoCheck
        End Get
        Set(value As Boolean)
            If c_wknNoCheck <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wknNoCheck")
                End If
                c_wknNoCheck = value
            End If
        End Set
    End Property

    Public Property CarScheme() As Integer
        Get
            Return c_wknCarScheme
        End Get
        Set(value As Integer)
            If c_wknCarScheme <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wknCarScheme")
                End If
                c_wknCarScheme = value
            End If
        End Set
    End Property

    Public Property WorkAt() As Integer
        Get
            Return c_wknWorkAt
        End Get
        Set(value As Integer)
            If c_wknWorkAt <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wknWorkAt")
                End If
                c_wknWorkAt = value
            End If
        End Set
    End Property

    Public Property Branding() As Integer
        Get
            Return c_wknBranding
        End Get
        Set(value As Integer)
            If c_wknBranding <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "wknBranding")
                End If
                c_wknBranding = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Read-only because its value only ever comes from the stored row in LoadInfo.
    ''' </summary>
    Public ReadOnly Property FirstCompleted() As Date
        Get
            Return Me.c_wknFirstCompleted
        End Get
    End Property

    Public Property Card As Integer
        Get
            Return c_wknCard
        End Get
        Set(value As Integer)
            ' Unlike the other setters, this one assigns the field directly: no equality check, no
            ' Changed flag and no IsChanged event. The value is still written by SaveSQL.
            c_wknCard = value
        End Set
    End Property
#Region " Load from reader "
    ''' <summary>
    ''' Copies one row of SELECT * FROM WorkNaryad into the fields, bypassing the setters so nothing
    ''' is flagged as changed. Nullable columns are tested with IsDBNull and mapped to Nothing,
    ''' which is the default Date for date fields and a null reference for strings. Every other
    ''' column is assigned directly, so it must hold a non-null value convertible to the field's
    ''' type.
    ''' </summary>
    Private Sub LoadInfo(reader As SessionReader)
        c_wknID = reader.Item("wknID")
        c_wknGUID = reader.Item("wknGUID")
        c_wknCreated = reader.Item("wknCreated")
        If Not IsDBNull(reader.Item("wknDocEnds")) Then
            c_wknDocEnds = reader.Item("wknDocEnds")
        Else
            c_wknDocEnds = Nothing
        End If
        If Not IsDBNull(reader.Item("wknDocBegin")) Then
            c_wknDocBegin = reader.Item("wknDocBegin")
        Else
            c_wknDocBegin = Nothing
        End If
        c_wknSource = reader.Item("wknSource")
        c_wknDevision = reader.Item("wknDevision")
        c_wknAuthor = reader.Item("wknAuthor")
        c_wknContract = reader.Item("wknContract")
        c_wknPayer = reader.Item("wknPayer")
        c_wknClient = reader.Item("wknClient")
        c_wknCar = reader.Item("wknCar")
        c_wknCategory = reader.Item("wknCategory")
        c_wknDescription = reader.Item("wknDescription")
        c_wknType = reader.Item("wknType")
        c_wknBranding = reader.Item("wknBranding")
        If Not IsDBNull(reader.Item("wknManager")) Then
            c_wknManager = reader.Item("wknManager")
        Else
            c_wknManager = Nothing
        End If
        If Not IsDBNull(reader.Item("wknRunned")) Then
            c_wknRunned = reader.Item("wknRunned")
        Else
            c_wknRunned = Nothing
        End If
        If Not IsDBNull(reader.Item("wknRunner")) Then
            c_wknRunner = reader.Item("wknRunner")
        Else
            c_wknRunner = Nothing
        End If
        If Not IsDBNull(reader.Item("wknDiscarded")) Then
            c_wknDiscarded = reader.Item("wknDiscarded")
        Else
            c_wknDiscarded = Nothing
        End If
        If Not IsDBNull(reader.Item("wknDiscarder")) Then
            c_wknDiscarder = reader.Item("wknDiscarder")
        Else
            c_wknDiscarder = Nothing
        End If
        If Not IsDBNull(reader.Item("wknCompleted")) Then
            c_wknCompleted = reader.Item("wknCompleted")
        Else
            c_wknCompleted = Nothing
        End If
        If Not IsDBNull(reader.Item("wknCompleter")) Then
            c_wknCompleter = reader.Item("wknCompleter")
        Else
            c_wknCompleter = Nothing
        End If
        If Not IsDBNull(reader.Item("wknCarEnter")) Then
            c_wknCarEnter = reader.Item("wknCarEnter")
        Else
            c_wknCarEnter = Nothing
        End If
        If Not IsDBNull(reader.Item("wknCarLeft")) Then
            c_wknCarLeft = reader.Item("wknCarLeft")
        Else
            c_wknCarLeft = Nothing
        End If
        If Not IsDBNull(reader.Item("wknFirstCompleted")) Then
            c_wknFirstCompleted = reader.Item("wknFirstCompleted")
        Else
            c_wknFirstCompleted = Nothing
        End If
        ' A new document replaces whatever the constructor set. The column must contain
        ' well-formed XML, or LoadXml throws.
        c_wknEx = New XmlDocument
        c_wknEx.LoadXml(reader.Item("wknEx"))
        c_wknComment = reader.Item("wknComment")
        c_wknClientWait = reader.Item("wknClientWait")
        c_wknCarRunned = reader.Item("wknCarRunned")
        c_wknReplacedTo = reader.Item("wknReplacedTo")
        c_wknFuel = reader.Item("wknFuel")
        c_wknChagesFixMode = reader.Item("wknChagesFixMode")
        c_wknNoCheck = reader.Item("wknNoCheck")
        c_wknCarScheme = reader.Item("wknCarScheme")
        c_wknWorkAt = reader.Item("wknWorkAt")
        c_wknCarModification = reader.Item("wknCarModification")
        c_wknCard = reader.Item("wknCard")
        ' c_Loading is cleared here, so setters start tracking changes after a row has been
        ' loaded. The constructors also clear it for a new order.
        c_Loading = False
    End Sub
#End Region

#Region "Constructors-destructor"
    ''' <summary>
    ''' Повное создание объекта
    ''' </summary>
    Public Sub New(reader As SessionReader)
        ' Builds the order from a row the caller has already positioned with Read. The defaults
        ' below are overwritten by LoadInfo for every column it reads, and the caller keeps
        ' ownership of the reader.
        c_Loading = True
        c_Changed = False
        c_IsNew = False
        ' The defaults for a new order are a fresh GUID, the current time, the division, warehouse
        ' and branding of the current division, and the current manager's UID as author.
        c_wknGUID = System.Guid.NewGuid
        c_wknCreated = Date.Now
        c_wknSource = 0
        c_wknDevision = DevisionServices.CurrentDevision.ID
        c_wknAuthor = ManagersService.CurrentManager.UID
        c_wknContract = 0
        c_wknPayer = 0
        c_wknClient = 0
        c_wknCar = 0
        c_wknCategory = 0
        c_wknDescription = ""
        c_wknManager = ""
        c_wknFirstCompleted = Nothing
        c_wknComment = ""
        c_wknDocBegin = Nothing
        c_wknDocEnds = Nothing
        c_wknClientWait = True
        c_wknCarRunned = 0
        c_wknReplacedTo = 1
        c_wknFuel = 0
        c_wknChagesFixMode = 1
        c_wknNoCheck = True
        c_wknCarScheme = 1
        c_wknWorkAt = DevisionServices.CurrentDevision.Warehouse
        c_wknBranding = DevisionServices.CurrentDevision.Branding
        c_wknCarModification = 0
        c_wknCard = 0
        c_wknType = 0
        ' Child lists start empty and are filled only by FillOrderings and FillWorksAndMaterials.
        ' Discounts stay Nothing until FillDiscounts runs.
        c_orderings = New Collection
        c_works = New List(Of WorkNaryadEntry)
        ' Clears the re-entry guard used by Complete.
        c_lock = False
        LoadInfo(reader)
    End Sub

    ''' <summary>
    ''' Полное создание объекта с возможностью создания нового
    ''' </summary>
    Public Sub New(id As Integer, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
        ' An id of 0 builds a new, unsaved order. Any other id loads that row, using the given
        ' connection when one is passed.
        c_Loading = True
        c_Changed = False
        c_IsNew = False
        c_wknGUID = System.Guid.NewGuid
        c_wknCreated = Date.Now
        c_wknSource = 0
        c_wknDevision = DevisionServices.CurrentDevision.ID
        c_wknAuthor = ManagersService.CurrentManager.UID
        c_wknContract = 0
        c_wknPayer = 0
        c_wknClient = 0
        c_wknCar = 0
        c_wknCategory = 0
        c_wknDescription = ""
        c_wknManager = ""
        c_wknFirstCompleted = Nothing
        c_wknComment = ""
        c_wknDocBegin = Nothing
        c_wknDocEnds = Nothing
        c_wknClientWait = True
        c_wknCarRunned = 0
        c_wknReplacedTo = 1
        c_wknFuel = 0
        c_wknChagesFixMode = 1
        c_wknNoCheck = True
        c_wknCarScheme = 1
        c_wknWorkAt = DevisionServices.CurrentDevision.Warehouse
        c_wknBranding = DevisionServices.CurrentDevision.Branding
        c_wknCarModification = 0
        c_wknCard = 0
        c_wknType = 0
        c_orderings = New Collection
        c_works = New List(Of WorkNaryadEntry)
        c_lock = False
        ' For a new order there is no row to load, so this branch itself sets up the empty
        ' extension document and ends loading.
        If id = 0 Then
            c_IsNew = True
            c_wknEx = New XmlDocument
            c_wknEx.LoadXml("<data />")
            c_Loading = False
        Else
            Dim reader As SessionReader = PublicData.Session.ExecuteReader("SELECT * FROM [WorkNaryad] WHERE wknID = " & id, , connection)
            ' If no row matches, the object keeps its defaults with ID 0 and IsNew False, so a
            ' later Save would issue an UPDATE rather than an INSERT.
            If reader.Read Then
                LoadInfo(reader)
            Else
                c_wknEx = New XmlDocument
                c_wknEx.LoadXml("<data />")
                c_Loading = False
            End If
            reader.Close()
            ' The helper is built here because LoadInfo sets the contract without going through
            ' the Contract setter, which is what normally creates it.
            c_helper = New BonusHelper(Me)
        End If
    End Sub

    ''' <summary>
    ''' Works like the Integer overload but looks the row up by wknGUID. An empty Guid, which is
    ''' what Nothing compares equal to, means a new order.
    ''' </summary>
    Public Sub New(id As Guid, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
        c_Loading = True
        c_Changed = False
        c_IsNew = False
        c_wknGUID = System.Guid.NewGuid
        c_wknCreated = Date.Now
        c_wknSource = 0
        c_wknDevision = DevisionServices.CurrentDevision.ID
        c_wknAuthor = ManagersService.CurrentManager.UID
        c_wknContract = 0
        c_wknPayer = 0
        c_wknClient = 0
        c_wknCar = 0
        c_wknCategory = 0
        c_wknDescription = ""
        c_wknManager = ""
        c_wknFirstCompleted = Nothing
        c_wknComment = ""
        c_wknDocBegin = Nothing
        c_wknDocEnds = Nothing
        c_wknClientWait = True
        c_wknCarRunned = 0
        c_wknReplacedTo = 1
        c_wknFuel = 0
        c_wknChagesFixMode = 1
        c_wknNoCheck = True
        c_wknCarScheme = 1
        c_wknWorkAt = DevisionServices.CurrentDevision.Warehouse
        c_wknBranding = DevisionServices.CurrentDevision.Branding
        c_wknCarModification = 0
        c_wknCard = 0
        c_wknType = 0
        c_orderings = New Collection
        c_works = New List(Of WorkNaryadEntry)
        c_lock = False
        If id = Nothing Then
            c_IsNew = True
            c_wknEx = New XmlDocument
            c_wknEx.LoadXml("<data />")
            c_Loading = False
        Else
            Dim reader As SessionReader = PublicData.Session.ExecuteReader("SELECT * FROM [WorkNaryad] WHERE wknGUID = '" & id.ToString & "'", , connection)
            ' When no row matches, LoadInfo is not called, so the extension document and the
            ' loading flag keep their constructor values.
            If reader.Read Then LoadInfo(reader)
            reader.Close()
            c_helper = New BonusHelper(Me)
        End If
    End Sub

    ''' <summary>
    ''' Re-reads the order row over the fields and discards unsaved edits, clearing Changed. Works,
    ''' stages and discounts are not reloaded.
    ''' </summary>
    Public Sub Reload()
        ' Skipped for new orders, which have no row yet. The query runs on the session's default
        ' connection, not on any connection passed to a constructor.
        If Not Me.IsNew Then
            Dim reader = PublicData.Session.ExecuteReader("SELECT * FROM [WorkNaryad] WHERE wknID = " & c_wknID)
            If reader.Read Then
                Me.LoadInfo(reader)
                c_Changed = False
            End If
            reader.Close()
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Builds the SQL first, then runs it as an insert batch for a new order or as an update
    ''' otherwise. Success is judged only by Session.LastException being Nothing after the call. On
    ''' failure the flags and ID are left unchanged.
    ''' </summary>
    Public Function Save(Optional ByVal connection As SqlClient.SqlConnection = Nothing) As Boolean
        Dim sql As String

        sql = SaveSQL()

        If c_IsNew Then
            ' The insert batch ends with select @neworderid, so the scalar result is the new
            ' identity, and it becomes ID.
            c_wknID = PublicData.Session.ExecuteScalar(sql & vbNewLine & "select @neworderid", , connection)
            If PublicData.Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                RaiseEvent ObjectCreated(Me)
                ' The helper is created only now, because the order has an ID at this point.
                c_helper = New BonusHelper(Me)
                Return True
            Else
                Return False
            End If
        Else
            PublicData.Session.Execute(sql, , connection)
            If PublicData.Session.LastException Is Nothing Then
                c_Changed = False
                RaiseEvent ObjectSaved(Me)
                Return True
            Else
                Return False
            End If
        End If

    End Function
    ''' <summary>
    ''' Lists every saved column once and lets classSQLCollection render the same set as insert or
    ''' update text. A new column must be added both here and in LoadInfo to round-trip.
    ''' </summary>
    Public Function SaveSQL() As String
        Dim col As New classSQLCollection
        With col
            .Add("wknGUID", c_wknGUID)
            .Add("wknDevision", c_wknDevision)
            .Add("wknSource", c_wknSource)
            .Add("wknType", c_wknType)
            .Add("wknContract", c_wknContract)
            .Add("wknPayer", c_wknPayer)
            .Add("wknClient", c_wknClient)
            .Add("wknCar", c_wknCar)
            .Add("wknCategory", c_wknCategory)
            .Add("wknDescription", c_wknDescription)
            .Add("wknManager", c_wknManager)
            .Add("wknRunned", c_wknRunned)
            .Add("wknRunner", c_wknRunner)
            .Add("wknDiscarded", c_wknDiscarded)
            .Add("wknDiscarder", c_wknDiscarder)
            .Add("wknCompleted", c_wknCompleted)
            .Add("wknCompleter", c_wknCompleter)
            .Add("wknCarEnter", c_wknCarEnter)
            .Add("wknCarLeft", c_wknCarLeft)
            .Add("wknEx", c_wknEx.InnerXml)
            .Add("wknComment", c_wknComment)
            ' An unset date is passed as Nothing rather than the minimum Date value.
            If c_wknDocBegin = Nothing Then
                .Add("wknDocBegin", Nothing)
            Else
                .Add("wknDocBegin", c_wknDocBegin)
            End If
            If c_wknDocEnds = Nothing Then
                .Add("wknDocEnds", Nothing)
            Else
                .Add("wknDocEnds", c_wknDocEnds)
            End If
            .Add("wknClientWait", c_wknClientWait)
            .Add("wknCarRunned", c_wknCarRunned)
            .Add("wknReplacedTo", c_wknReplacedTo)
            .Add("wknFuel", c_wknFuel)
            .Add("wknChagesFixMode", c_wknChagesFixMode)
            .Add("wknNoCheck", c_wknNoCheck)
            .Add("wknCarScheme", c_wknCarScheme)
            .Add("wknWorkAt", c_wknWorkAt)
            .Add("wknBranding", c_wknBranding)
            .Add("wknCarModification", c_wknCarModification)
            .Add("wknCard", c_wknCard)
        End With
        Dim sql As String = ""
        If c_IsNew Then
            ' A new order also gets a first stage at position 1 titled Общий.
            ' FillWorksAndMaterials inner-joins works to stages, so a work only appears once its
            ' stage exists. @@IDENTITY supplies the new wknID for that stage row and for Save's
            ' result.
            sql = "declare @neworderid int
                    INSERT INTO [WorkNaryad]" & col.InsertData() & "
                    set @neworderid = @@IDENTITY
                    insert into [dbo].[WorkNaryadOrdering](worNaryad, worPosition, worTitle) values (@neworderid, 1, 'Общий')                    
                    "
        Else
            ' Updates only the row matching the current ID, so ID must already be set by loading
            ' or by an earlier insert.
            sql = "UPDATE [WorkNaryad]" & col.UpdateData() & " WHERE wknID = " & c_wknID
        End If
        Return sql
    End Function

    ''' <summary>
    ''' Looks up the definition by the Type value used as a string key, so Type 0 uses key "0".
    ''' Open, Complete and UnComplete on that definition drive the order's behaviour below.
    ''' </summary>
    Public Function GetDefinition() As WorkNaryadType
        Return WorkNaryadType.Types(CStr(Me.Type))
    End Function

    ''' <summary>
    ''' Existing orders load their stages and works before the type definition opens them. A new
    ''' order opens with empty lists.
    ''' </summary>
    Public Sub OpenMe()
        If Not Me.IsNew Then
            FillOrderings()
            FillWorksAndMaterials()
        End If
        Me.GetDefinition().Open(Me)
    End Sub


#Region " Orderings "
    ''' <summary>
    ''' A VB Collection, so positions are 1-based and items can also be found by the stage ID as a
    ''' string key.
    ''' </summary>
    Protected c_orderings As Collection

    ''' <summary>
    ''' Returns True for a new order without querying, since it has no stages. Otherwise it clears
    ''' the collection, refills it ordered by worPosition, and returns whether at least one row came
    ''' back. A failed query leaves the collection empty and returns False.
    ''' </summary>
    Public Function FillOrderings() As Boolean
        Dim found As Boolean
        If IsNew Then Return True
        c_orderings.Clear()
        found = False
        PublicData.Session.ExecuteReader("select * from [dbo].[WorkNaryadOrdering] where worNaryad = " & Me.ID & " order by worPosition",
                                         Sub(e)
                                             If e.IsOk Then
                                                 Do While e.Read
                                                     found = True
                                                     Dim newItem = New WorkNaryadOrdering(e.Reader)
                                                     ' Keyed by the stage ID as text so that
                                                     ' Orderings(index) can find a stage by ID.
                                                     ' Collection.Add throws if the same key is added
                                                     ' twice.
                                                     c_orderings.Add(newItem, CStr(newItem.ID))
                                                 Loop
                                             End If
                                         End Sub)
        Return found
    End Function
    Public Event NaryadOpen()

    ''' <summary>
    ''' Requires the naryad_open right, and only warns and stops without it. When the type
    ''' definition reopens the order, the fields are reloaded before NaryadOpen is raised so that
    ''' handlers see the stored state.
    ''' </summary>
    Public Sub UnComplete()
        If Rights.GetRight("naryad_open", New String() {"True"}, "открытие заказ-наряда №" & Me.ID & " от " & Me.Created.ToShortDateString) <> "True" Then
            UI.Warning("Нет доступа")
            Exit Sub
        End If
        If Me.GetDefinition().UnComplete(Me) Then
            Me.Reload()
            RaiseEvent NaryadOpen()
        End If
    End Sub

    Public ReadOnly Property Orderings() As Collection
        Get
            Return Me.c_orderings
        End Get
    End Property

    ''' <summary>
    ''' The index is the stage ID as a string, matching the key used in FillOrderings.
    ''' </summary>
    Public ReadOnly Property Orderings(index As String) As WorkNaryadOrdering
        Get
            Return Me.c_orderings(index)
        End Get
    End Property
#End Region

#Region " Works "
    ''' <summary>
    ''' Shared by reference through Works. FillWorksAndMaterials clears and rebuilds it, and AddWork
    ''' appends to it.
    ''' </summary>
    Protected c_works As List(Of WorkNaryadEntry)
    Public ReadOnly Property Works As List(Of WorkNaryadEntry)
        Get
            Return Me.c_works
        End Get
    End Property

    ''' <summary>
    ''' Rebuilds Works from one joined query in which a work appears once for each of its material
    ''' rows, and WorksMaterialsLoad folds those rows back into entries. New orders return True
    ''' without querying. When the read fails, WorksMaterialsLoad throws.
    ''' </summary>
    Public Function FillWorksAndMaterials() As Boolean
        If IsNew Then Return True
        c_works.Clear()
        PublicData.Session.ExecuteReader("select [dbo].[WorkNaryadEntry].*, [dbo].[WorkNaryadMaterials].*, [matSumm], [matCount] from [dbo].[WorkNaryadEntry] 
                                inner join [dbo].[WorkNaryadOrdering] on [worID] = wneEtap
                                left outer join dbo.works_MaterialPerWork on [matWork] = [wneID]
                                left outer join [dbo].[WorkNaryadMaterials] on [wnmWork] = [wneID]
                                where [wneNaryad] = " & Me.ID & " order by worPosition, [wneID]",
                                         AddressOf WorksMaterialsLoad)
        Return True
    End Function

    ''' <summary>
    ''' Relies on the ORDER BY worPosition, wneID, which keeps all rows of one work consecutive.
    ''' </summary>
    Private Sub WorksMaterialsLoad(e As Session.ReaderArgs)
        If e.IsOk Then
            Dim _iid = 0
            Dim _e As WorkNaryadEntry = Nothing
            Do While e.Read
                ' A new entry is started whenever wneID changes. With rows (5, material 10), (5,
                ' material 11) and (7, no material), the result is two entries: work 5 with two
                ' materials and work 7 with none.
                If e.Values("wneID") <> _iid Then
                    _iid = e.Values("wneID")
                    _e = New WorkNaryadEntry(e.Reader) With {.Parent = Me}
                    c_works.Add(_e)
                End If
                ' Left-joined rows with no material carry a null wnmID and add nothing to the
                ' current entry.
                If Not IsDBNull(e.Values("wnmID")) Then
                    _e.Materials.Add(New WorkNaryadMaterials(e.Reader))
                End If
            Loop
        Else
            Throw New Exception("Ошибка загрузки работ по заказ-наряду")
        End If
    End Sub

    Public Event WorkInserted(we As WorkNaryadEntry)
    ''' <summary>
    ''' Attaches the entry to this order's ID, so the order must already be saved or the entry gets
    ''' 0.
    ''' </summary>
    Public Function AddWork(we As WorkNaryadEntry) As Boolean
        With we
            .Naryad = Me.ID
            .RefreshNalog()
            ' Works added after the order has been run are marked as extended.
            If Me.IsRunned Then .IsExtended = True
            If .Save() Then
                ' Logs history event 254 against the order GUID, using the entry ID assigned by
                ' the entry's Save.
                HistoryActions.HistoryEvent(Me.GUID, 254, HistoryActions.HistoryMarks.none, DevisionServices.CurrentDevision.ID, "Добавлена работа №" & we.ID & " (" & we.Name & ")")
                ' The entry is added to Works only after its own Save succeeds, so a failed save
                ' leaves the list untouched.
                c_works.Add(we)
                RaiseEvent WorkInserted(we)
                Return True
            Else
                Return False
            End If
        End With
    End Function

    Public Event WorkChanged(we As WorkNaryadEntry)
    ''' <summary>
    ''' Saves the changed entry and raises WorkChanged only on success. The order's own fields and
    ''' Changed flag are not touched.
    ''' </summary>
    Public Function ChangeWork(we As WorkNaryadEntry) As Boolean
        With we
            If .Save() Then
                RaiseEvent WorkChanged(we)
                Return True
            Else
                Return False
            End If
        End With
    End Function

    Public Event WorkRemoved(we As WorkNaryadEntry)
    Public Event WorkDiscarded(we As WorkNaryadEntry)
    ''' <summary>
    ''' How a work is removed depends on its lock level. Locked works are refused and discardable
    ''' works are discarded through DiscardWork. Any other work is deleted outright, together with a
    ''' cancel history record.
    ''' </summary>
    Public Function RemoveWork(we As WorkNaryadEntry, Optional reason As String = "") As Boolean
        If we.Lock = WorkNaryadEntry.LockLevel.locked Then
            Return False
        ElseIf we.Lock = WorkNaryadEntry.LockLevel.discardable Then
            If we.DiscardWork(reason) Then
                RaiseEvent WorkDiscarded(we)
                Return True
            Else
                Return False
            End If
        Else
            ' The delete and its history record are sent in one collection call. Works is not
            ' changed here, so the caller must drop the entry or refill the list.
            Dim sqls As New Specialized.StringCollection
            With sqls
                .Add("delete from [dbo].[WorkNaryadEntry] where [wneID] = " & we.ID)
                .Add(HistoryActions.HistoryEventSQL(Me.GUID, 254, HistoryActions.HistoryMarks.cancel, DevisionServices.CurrentDevision.ID, "Удалена работа №" & we.ID & " (" & we.Name & ") на сумму " & FormatNumber(we.Sum, 2)))
            End With
            Return PublicData.Session.ExecuteCollection(sqls)
        End If
    End Function
#End Region

#Region " Working procedures "
    Public Event RunnedInWork()
    ''' <summary>
    ''' True as soon as wknRunned holds any value other than the default Date.
    ''' </summary>
    Public ReadOnly Property IsRunned As Boolean
        Get
            Return c_wknRunned <> Nothing
        End Get
    End Property
    ''' <summary>
    ''' Requires a planned DocBegin. It stamps the run time and runner as getdate() and
    ''' suser_sname(), so the server's clock and login are recorded rather than the client's.
    ''' </summary>
    Public Function RunInWork() As Boolean
        If c_wknDocBegin = Nothing Then
            UI.Error("Не запланирована дата и время выдачи")
            Return False
        End If
        Dim col As New classSQLCollection
        With col
            .Add("[wknRunned]", "getdate()", True)
            .Add("[wknRunner]", "suser_sname()", True)
        End With
        Dim sqls As New Specialized.StringCollection
        sqls.Add("update [dbo].[WorkNaryad] " & col.UpdateData() & " where [wknID] = " & Me.ID)
        ' The logged amount comes from GetSumm, which reads the in-memory works, so the works must
        ' already be filled or the amount is 0.
        sqls.Add(HistoryActions.HistoryEventSQL(Me.GUID, 251, HistoryActions.HistoryMarks.none, DevisionServices.CurrentDevision.ID, "В работу по договору №" & Me.Contract & " на сумму " & FormatNumber(Me.GetSumm(), 2)))
        If PublicData.Session.ExecuteCollection(sqls) Then
            ' Reload brings the server-set wknRunned and wknRunner back into the fields, which
            ' makes IsRunned True.
            Me.Reload()
            RaiseEvent RunnedInWork()
            Return True
        Else
            Return False
        End If
    End Function
    Public Event NaryadClosed(n As WorkNaryad)
    Protected c_lock As Boolean
    ''' <summary>
    ''' c_lock rejects a second call while one is still running, for example a repeated click. Every
    ''' return path below clears it again.
    ''' </summary>
    Public Function Complete(Optional GUI As Boolean = True) As Boolean
        If c_lock Then
            If GUI Then UI.Error("Закрытие заказ-наряда уже в процессе выполнения.")
            Return False
        End If
        c_lock = True
        Dim _ex As New List(Of Exception)
        ' Each row the check procedure returns names a material that was not issued from the
        ' warehouse, and it becomes one error. A failed read adds the session's last exception
        ' instead.
        PublicData.Session.ExecuteReader("exec dbo.work_CheckNaryadMaterials " & Me.ID,
                                         Sub(e)
                                             If e.IsOk Then
                                                 Do While e.Read
                                                     _ex.Add(New Exception("Материал [" & e.Values("wnmName") & "] не выдавался со склада. Если он не использовался его необходимо удалить из наряда"))
                                                 Loop
                                             Else
                                                 _ex.Add(PublicData.Session.LastException)
                                             End If
                                         End Sub)
        If _ex.Count = 0 Then
            Try
                ' Only with no errors is the order closed through its type definition, followed by
                ' a reload so the fields show the completion values.
                If Me.GetDefinition().Complete(Me) Then
                    Me.Reload()
                    RaiseEvent NaryadClosed(Me)
                    c_lock = False
                    Return True
                Else
                    c_lock = False
                    Return False
                End If
            Catch ex As Exception
                c_lock = False
                Return False
            End Try
        Else
            Dim form As New frmCompleteErrors
            ' The collected errors are shown together, and nothing is closed.
            frmCompleteErrors.ShowErrors(_ex)
            c_lock = False
            Return False
        End If
    End Function
    ''' <summary>
    ''' Shared, so a single handler receives act requests from every order.
    ''' </summary>
    Public Shared Event ActRequest(n As WorkNaryad)
    ''' <summary>
    ''' Reloads first, then requires the Order with this GUID, which holds the closing results.
    ''' Without it the act is not printed. Recipients come from the contract's contacts and cannot
    ''' be changed in the report form.
    ''' </summary>
    Public Sub PrintAct()
        Me.Reload()
        Dim o As New Order(Me.GUID)
        If o.IsNew Then
            UI.Error("Удалена реализация содержащая результаты закрытия наряд-заказа. Обратитесь к амдинистратору.")
            Exit Sub
        End If
        o = Nothing
        RaiseEvent ActRequest(Me)
        Dim form As New Services.Reporting.frmReport
        Dim params As New Collection
        params.Add(New Services.Reporting.frmReport.ReportSettings.ReportParams("id", Me.ID))
        Dim c = New Contract(Me.Contract)
        form.Receivers.AddRange(c.GetContacts())
        form.ReceiversFixed = True
        c = Nothing

        With form
            ' The report gets the order ID as its id parameter and opens as a child of the main
            ' window.
            .LoadReport(".\reports\repWorksNaryadOutput.rpt", PublicData.Session, params)
            .MdiParent = Program.PrimaryWindow
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' Re-prices the works and materials from the contract and the car's model class, then writes
    ''' all changes in one batch. It returns False if any load or the batch fails, and True when
    ''' nothing needs changing or the refreshed works load.
    ''' </summary>
    Public Overridable Function RecalcPrices() As Boolean
        If Me.FillWorksAndMaterials() Then
            Dim sqls As New Specialized.StringCollection
            Dim cm As CarModels
            ' Without a linked car, the model comes from the modification through its variation.
            ' Otherwise it comes from the car.
            If Me.Car = 0 Then
                With New CarModification(Me.CarModification)
                    With New CarVariation(.Variation)
                        cm = New CarModels(.Model)
                    End With
                End With
            Else
                With New Cars(Me.Car)
                    cm = New CarModels(.Model)
                End With
            End If
            Dim d = New shop.Devision(Me.Devision)
            Dim c = New Contract(Me.Contract)
            ' One time price is used for every work. It comes from the contract, the model class,
            ' the warehouse of the order's division and the order type.
            Dim tp As Double = PublicData.Session.ExecuteScalar("select dbo.works_GetTimeCostByClass(" & Me.Contract & ",  " & cm.Class & ", " & d.Warehouse & ", " & Me.Type & ")")
            For Each we As WorkNaryadEntry In Me.Works
                ' Locked works keep their price, and a work whose price already matches adds no
                ' statement.
                If we.FixedPrice <> tp And we.Lock <> WorkNaryadEntry.LockLevel.locked Then
                    we.FixedPrice = tp
                    sqls.Add(we.SaveSQL())
                End If
                ' If any work's materials fail to load, the method returns False before anything
                ' is written.
                If we.FillMaterials() Then
                    For Each ma As WorkNaryadMaterials In we.Materials
                        If Not ma.Client Then
                            Dim gd = New GoodData(ma.Code)
                            ' Client-supplied materials are skipped. For the others, the contract
                            ' price for the good's type replaces both the discounted and payable
                            ' price when it differs from the current discounted price.
                            Dim np As Double = c.GetPrice(ma.Price, ma.SalePrice, gd.Type)
                            If np <> ma.DiscountedPrice Then
                                ma.PayPrice = np
                                ma.DiscountedPrice = np
                                sqls.Add(ma.SaveSQL())
                            End If
                        End If
                    Next
                Else
                    Return False
                End If
            Next
            If sqls.Count > 0 Then
                ' Triggers on both tables are disabled by the first statement and re-enabled by
                ' the last, so the price updates in between run without them.
                sqls.Insert(0, "alter table [dbo].[WorkNaryadEntry] disable trigger all" & vbNewLine & "alter table [dbo].[WorkNaryadMaterials] disable trigger all")
                sqls.Add("alter table [dbo].[WorkNaryadEntry] enable trigger all" & vbNewLine & "alter table [dbo].[WorkNaryadMaterials] enable trigger all")
                If PublicData.Session.ExecuteCollection(sqls) Then
                    ' Refilling reloads Works from the database, so the result reflects the stored
                    ' prices.
                    Return Me.FillWorksAndMaterials()
                Else
                    Return False
                End If
            Else
                Return True
            End If
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Totals the loaded works and their non-client materials, so it equals GetWorksSum plus
    ''' GetMaterialSum. For example, a work of 1000 with a shop material of 200 and a client
    ''' material of 300 gives 1200. With Works not filled it returns 0.
    ''' </summary>
    Public Function GetSumm() As Double
        Dim val As Double = 0
        For Each we As WorkNaryadEntry In c_works
            val = val + we.Sum
            For Each m As WorkNaryadMaterials In we.Materials
                If Not m.Client Then val = val + m.Sum
            Next
        Next
        Return val
    End Function

    ''' <summary>
    ''' Sums only the works' Sum values and ignores materials.
    ''' </summary>
    Public Function GetWorksSum() As Double
        Dim val As Double = 0
        For Each we As WorkNaryadEntry In c_works
            val = val + we.Sum
        Next
        Return val
    End Function

    ''' <summary>
    ''' Sums the materials of all loaded works, leaving out client-supplied ones.
    ''' </summary>
    Public Function GetMaterialSum() As Double
        Dim val As Double = 0
        For Each we As WorkNaryadEntry In c_works
            For Each m As WorkNaryadMaterials In we.Materials
                If Not m.Client Then val = val + m.Sum
            Next
        Next
        Return val
    End Function
#End Region

#Region " Discounts "
    ''' <summary>
    ''' Stays Nothing until FillDiscounts succeeds, and is reset to Nothing at the start of each
    ''' fill.
    ''' </summary>
    Private c_discounts As List(Of WorkNaryadDiscounts)

    Public ReadOnly Property Discounts As List(Of WorkNaryadDiscounts)
        Get
            Return c_discounts
        End Get
    End Property

    ''' <summary>
    ''' Returns False when the procedure call fails, because the list is then left as Nothing. On
    ''' success, even with no rows, the list exists and the method returns True.
    ''' </summary>
    Public Function FillDiscounts() As Boolean
        c_discounts = Nothing
        PublicData.Session.ExecuteReader("exec dbo.naryad_getdiscounts " & c_wknID,
                                         Sub(e)
                                             If e.IsOk Then
                                                 c_discounts = New List(Of WorkNaryadDiscounts)
                                                 Dim _iid As Integer = 0
                                                 Dim _e As WorkNaryadDiscounts = Nothing
                                                 Do While e.Read
                                                     ' Same folding as for works: a new discount starts
                                                     ' whenever wndID changes between consecutive rows,
                                                     ' and rows with a non-null wndeID add an entry to
                                                     ' the current discount.
                                                     If e.Values("wndID") <> _iid Then
                                                         _iid = e.Values("wndID")
                                                         _e = New WorkNaryadDiscounts(e.Reader)
                                                         c_discounts.Add(_e)
                                                     End If
                                                     If Not IsDBNull(e.Values("wndeID")) Then
                                                         _e.Entrys.Add(New WorkNaryadDiscountsEntrys(e.Reader))
                                                     End If
                                                 Loop
                                             End If
                                         End Sub)
        Return c_discounts IsNot Nothing
    End Function

    ''' <summary>
    ''' Needs a successful FillDiscounts first, since the loop reads c_discounts directly. Only
    ''' discounts aimed at works with a positive sum count.
    ''' </summary>
    Public ReadOnly Property HaveWorkDiscounts As Boolean
        Get
            For Each d As WorkNaryadDiscounts In Me.c_discounts
                If d.Destination = NaryadDiscountType.Destinations.Works And d.Sum > 0 Then
                    Return True
                End If
            Next
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Same as HaveWorkDiscounts but for discounts aimed at materials, with the same need for
    ''' FillDiscounts first.
    ''' </summary>
    Public ReadOnly Property HaveMaterialDiscounts As Boolean
        Get
            For Each d As WorkNaryadDiscounts In Me.c_discounts
                If d.Destination = NaryadDiscountType.Destinations.Materials And d.Sum > 0 Then
                    Return True
                End If
            Next
            Return False
        End Get
    End Property
#End Region

#Region " Bonuses "
    ''' <summary>
    ''' Rebuilt by the Contract setter for positive contracts, after loading in the constructors,
    ''' and after the first Save.
    ''' </summary>
    Private WithEvents c_helper As BonusHelper
    Public ReadOnly Property BonusHelper As BonusHelper
        Get
            Return Me.c_helper
        End Get
    End Property
    ''' <summary>
    ''' Appends an update only for a work or material whose computed bonus differs, and updates the
    ''' object first. The helper must exist, and Works must be filled for anything to be checked.
    ''' </summary>
    Public Sub UpdateBonuses(sqls As Specialized.StringCollection)
        For Each n As WorkNaryadEntry In c_works
            Dim newvalue = c_helper.GetBonuses(n)
            If n.Bonuses <> newvalue Then
                n.Bonuses = newvalue
                sqls.Add("update [dbo].[WorkNaryadEntry] set [wneBonuses] = " & classSQLCollection.GetSQLLikeValue(newvalue) & " where [wneID] = " & n.ID)
            End If
            For Each m As WorkNaryadMaterials In n.Materials
                newvalue = c_helper.GetBonuses(m)
                If m.Bonuses <> newvalue Then
                    m.Bonuses = newvalue
                    sqls.Add("update [dbo].[WorkNaryadMaterials] set [wnmBonuses] = " & classSQLCollection.GetSQLLikeValue(newvalue) & " where [wnmID] = " & m.ID)
                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' A completed order is left as it is and reports success. When no bonus changed, nothing is
    ''' sent to the database.
    ''' </summary>
    Public Function UpdateBonuses() As Boolean
        'на всякий случай
        If Me.Completed <> Nothing Then Return True
        Dim sqls As New Specialized.StringCollection
        Me.UpdateBonuses(sqls)
        If sqls.Count = 0 Then
            Return True
        End If
        Return PublicData.Session.ExecuteCollection(sqls)
    End Function

    ''' <summary>
    ''' Recomputes all discounts from scratch for an order that is not completed. Needs Works and
    ''' Discounts filled beforehand. It returns False if any definition fails to apply or the final
    ''' batch fails.
    ''' </summary>
    Public Function UpdateDiscounts() As Boolean
        If Me.Completed <> Nothing Then Return True
        For Each we As WorkNaryadEntry In Me.Works
            ' The work discounts and material pay prices are reset in memory first, so that each
            ' definition applies its discount to undiscounted values.
            we.Discount = 0
            For Each m As WorkNaryadMaterials In we.Materials
                m.PayPrice = m.DiscountedPrice
            Next
        Next
        Dim sqls As New Specialized.StringCollection
        For Each d As WorkNaryadDiscounts In c_discounts
            ' Each definition may append statements. The first definition that fails stops the
            ' method before anything is executed.
            If Not d.GetDefinition().ApplyDiscount(Me, d, sqls) Then Return False
        Next
        If sqls.Count > 0 Then
            ' The discounts are refilled after the definitions' statements run, so that GetSum
            ' below reads the stored amounts.
            If PublicData.Session.ExecuteCollection(sqls) Then FillDiscounts()
        End If
        sqls.Clear()
        For Each we As WorkNaryadEntry In Me.Works
            For Each d As WorkNaryadDiscounts In Me.Discounts
                If d.Destination = NaryadDiscountType.Destinations.Works Then
                    ' Each work's discount is the rounded sum of its amounts from every
                    ' work-targeted discount. Bonuses is cleared on the object only, because the
                    ' statement below writes just wneDiscount.
                    we.Discount = Math.Round(we.Discount + d.GetSum(we.ID), 2, MidpointRounding.AwayFromZero)
                    we.Bonuses = 0
                End If
            Next
            Dim col As New classSQLCollection
            col.Add("[wneDiscount]", we.Discount)
            ' An update is added for every work, whether or not its discount changed.
            sqls.Add("update [dbo].[WorkNaryadEntry] " & col.UpdateData() & " where [wneID] = " & we.ID)
            For Each m As WorkNaryadMaterials In we.Materials
                Dim disc As Double = 0
                For Each d As WorkNaryadDiscounts In Me.Discounts
                    If d.Destination = NaryadDiscountType.Destinations.Materials Then disc = Math.Round(disc + d.GetSum(m.ID), 2, MidpointRounding.AwayFromZero)
                Next
                ' Pay price is the discounted price minus the rounded total of the material
                ' discounts. For example, 150.00 with discounts of 12.50 and 7.25 gives 130.25.
                m.PayPrice = Math.Round(m.DiscountedPrice - disc, 2, MidpointRounding.AwayFromZero)
                col.Clear()
                col.Add("[wnmPayPrice]", m.PayPrice)
                sqls.Add("update [dbo].[WorkNaryadMaterials] " & col.UpdateData() & " where [wnmID] = " & m.ID)
            Next
        Next
        ' With works loaded the batch is never empty. It returns True without executing only when
        ' there are no works.
        If sqls.Count > 0 Then
            Return PublicData.Session.ExecuteCollection(sqls)
        Else
            Return True
        End If
    End Function
#End Region
End Class
