' Defines the abstract base for order document kinds: each subclass supplies its identity,
' numbering settings, creation rules and report, while the base drives display and printing. Show
' and Print both call PrePrint first and call LoadReport only when it succeeds, so a subclass can
' prepare or cancel a document before its report is built. PreOutput raises the global document
' output event for the contract of a linked order, which lets handlers veto output. GetPrimayIDs
' collects the IDs of registered types that are flagged as official.
Imports soldaro.pos

Public MustInherit Class DocumentType
    Public MustOverride ReadOnly Property ID() As Integer
    Public MustOverride ReadOnly Property Name() As String
    Public MustOverride ReadOnly Property NeedSign() As Boolean
    Public MustOverride ReadOnly Property NumerationScope() As NumerationScopes

    Public Enum NumerationScopes
        self = -1
        noscopes = 0
        year = 1
        quater = 2
        month = 3
        week = 4
        day = 5
        Devision = 6
    End Enum

    Public MustOverride ReadOnly Property NumberScope() As NumberingScope
    Public Enum NumberingScope
        self = 0
        order = 1
    End Enum

    Public Overridable ReadOnly Property NumerationLevel() As NumerationLevels
        Get
            Return NumerationLevels.byscope
        End Get
    End Property
    Public Enum NumerationLevels
        byscope = 0
        byscopeandsubdevision = 1
    End Enum

    Public Overridable ReadOnly Property MultyLinked() As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Defaults to the type's own ID, so a type that does not override it gets a number scope equal
    ''' to its ID.
    ''' </summary>
    Public Overridable ReadOnly Property NumberScopeID() As Integer
        Get
            Return ID
        End Get
    End Property
    'Пред. док. / след. док.
    Public Overridable ReadOnly Property LinkedTypes() As Integer()
        Get
            Return Nothing
        End Get
    End Property

    'Возможность свободного наращивания 
    Public Overridable ReadOnly Property CanMultiply() As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' The order-aware check must be supplied by each subclass, while the contract-only overload
    ''' allows every contract unless it is overridden.
    ''' </summary>
    Public MustOverride Function CanCreate(ByRef ord As Order, ByVal cont As Contract) As Boolean

    Public Overridable Function CanCreate(ByVal cont As Contract) As Boolean
        Return True
    End Function

    Public Overridable Function CanConfig(ByVal doc As OrderDocument) As Boolean
        Return False
    End Function

    Public Overridable Function Config(ByVal doc As OrderDocument) As Boolean
        Return False
    End Function

    Public Overridable Function GetNumber(ByVal doc As OrderDocument) As Integer
        Return 0
    End Function
    Public MustOverride Function CanPrint(ByVal doc As OrderDocument) As Boolean
    Protected MustOverride Function LoadReport(ByVal doc As OrderDocument) As soldaro.services.Reporting.frmReport
    Protected MustOverride Function PrePrint(ByVal doc As OrderDocument) As Boolean
    Public Overrides Function ToString() As String
        Return Name
    End Function
    Public Overridable ReadOnly Property Icon() As Drawing.Image
        Get
            Return Nothing
        End Get
    End Property

    Public Overridable ReadOnly Property HaveWizard() As Boolean
        Get
            Return False
        End Get
    End Property
    Public Overridable Sub Wizard()
    End Sub
    Public Overridable ReadOnly Property WizardIcon() As Drawing.Image
        Get
            Return Nothing
        End Get
    End Property
    Public Sub Show(doc As OrderDocument)
        ' Pending UI messages are processed before PrePrint may open its own form.
        Application.DoEvents()
        If PrePrint(doc) Then
            Dim rep As soldaro.services.Reporting.frmReport = LoadReport(doc)
            ' LoadReport may return Nothing, for example when links cannot be loaded, and then
            ' nothing is shown. Otherwise the report opens as a child of the primary window.
            If Not rep Is Nothing Then
                With rep
                    .MdiParent = soldaro.pos.Program.PrimaryWindow
                    .Show()
                End With
            End If
        End If

    End Sub
    Public Sub Print(doc As OrderDocument, Optional ByVal Count As Integer = 1, Optional ByVal gui As Boolean = False)
        Application.DoEvents()
        If PrePrint(doc) Then
            Dim rep As soldaro.services.Reporting.frmReport = LoadReport(doc)
            If rep Is Nothing Then Exit Sub
            ' With gui set, the print dialog is shown and Count is not used; otherwise Count
            ' copies are printed directly.
            If gui = True Then
                rep.PrintDialog()
            Else
                rep.Print(Count)
            End If
        End If
    End Sub

    Public Overridable Function PreOutput(ByVal doc As OrderDocument) As Boolean
        ' Links are loaded on demand, and a document with no links, or whose links fail to load,
        ' cannot be output.
        If doc.Links Is Nothing Then
            If doc.ReFillLinks() = False Then Return False
        End If
        If doc.Links.Count = 0 Then Return False

        ' Only the link at index 1 is used to find the order and the contract passed with the
        ' event.
        Dim link As OrderDocumentLink = doc.Links.Item(1)
        Dim ord As New Order(link.Order)
        Dim cont As New Contract(ord.Contract)
        Dim de As New GlobalEvents.DocumentEventArgs
        With de
            .document = doc
            .contract = cont
        End With
        GlobalEvents.OnDocumentOutput(de)
        ' Output is blocked if any event handler sets cancel.
        Return Not de.cancel
    End Function
    Public Overridable Function PreOutputReturn(doc As OrderDocument) As Boolean
        Return True
    End Function
    'Требуется права на проведение документа 
    Public Overridable ReadOnly Property NeedAuthority() As Boolean
        Get
            Return False
        End Get
    End Property
    Public Shared Function GetPrimayIDs() As String
        Dim ids As String = ""
        ' For example, if only the types with IDs 2 and 5 are official, the result is "2,5". With
        ' no official types it is an empty string.
        For Each dt As DocumentType In From dti As DocumentType In Program.DocumentTypes Where dti.IsOfficial
            ids &= If(ids = "", "", ",") & dt.ID
        Next
        Return ids
    End Function
    Public Overridable ReadOnly Property IsOfficial As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overridable ReadOnly Property ShowIndex As Integer
        Get
            Return 1000
        End Get
    End Property
End Class
