' Holds one row of the BankDocumentEntry table: payer account, INN, KPP, name and comment, the
' receiver's account, INN and KPP, the payment sum, number and date, and an assigned contract. An
' instance is filled either from a reader already on a row or by looking up its bioID. Property
' setters count as edits only once LoadInfo has finished. Until then they store values without
' setting Changed or raising IsChanged. Save writes every field back, with an INSERT for new
' objects or an UPDATE otherwise, then clears Changed and raises Created or Saved.
Imports System.Data.SqlClient
Imports soldaro.services.SQL

Public Class BankDocumentEntry

#Region "Object Info"

    ''' <summary>
    ''' Starts True and is cleared only at the end of LoadInfo. An object built with id 0 never runs
    ''' LoadInfo, so its setters keep storing values silently.
    ''' </summary>
    Private c_Loading As Boolean = True
    ''' <summary>
    ''' Set by any setter that receives a different value after loading. Cleared only by a
    ''' successful Save.
    ''' </summary>
    Private c_Changed As Boolean = False
    ''' <summary>
    ''' Chooses INSERT over UPDATE in Save. Only the constructor with id 0 sets it, and it is
    ''' cleared after the insert succeeds.
    ''' </summary>
    Private c_IsNew As Boolean = False

    ''' <summary>
    ''' The prop argument is the database column name, such as "bioSourceINN", not the property
    ''' name.
    ''' </summary>
    Public Event IsChanged(ByVal sender As Object, ByVal prop As String)
    Public Event Created(ByVal sender As Object)
    Public Event Saved(ByVal sender As Object)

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

    ''' <summary>
    ''' Stays 0 until a row is loaded or Save inserts one and receives the new identity value.
    ''' </summary>
    Public ReadOnly Property ID() As Integer
        Get
            Return c_bioID
        End Get
    End Property

#End Region
#Region "Object Properties"

    Private c_bioID As Integer
    ''' <summary>
    ''' A new GUID is made for each instance; LoadInfo replaces it with the stored value.
    ''' </summary>
    Private c_bioGUID As Guid = Guid.NewGuid()
    Private c_bioDocument As Integer = 0
    Private c_bioSourceRS As String = ""
    Private c_bioSourceINN As String = ""
    Private c_bioSourceKPP As String = ""
    Private c_bioSourceName As String = ""
    Private c_bioSourceComment As String = ""
    ''' <summary>
    ''' Every setter below follows this pattern: an equal value does nothing, and a different value
    ''' is stored, marking Changed and raising IsChanged with its column name only when loading is
    ''' over.
    ''' </summary>
    Public Property GUID() As Guid
        Get
            Return c_bioGUID
        End Get
        Set(ByVal val As Guid)
            If c_bioGUID <> val Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "bioGUID")
                End If
                c_bioGUID = val
            End If
        End Set
    End Property
    Public Property Document() As Integer
        Get
            Return c_bioDocument
        End Get
        Set(ByVal val As Integer)
            If c_bioDocument <> val Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "bioDocument")
                End If
                c_bioDocument = val
            End If
        End Set
    End Property
    Public Property PayerRS() As String
        Get
            Return c_bioSourceRS
        End Get
        Set(ByVal val As String)
            If c_bioSourceRS <> val Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "bioSourceRS")
                End If
                c_bioSourceRS = val
            End If
        End Set
    End Property
    Public Property PayerINN() As String
        Get
            Return c_bioSourceINN
        End Get
        Set(ByVal val As String)
            If c_bioSourceINN <> val Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "bioSourceINN")
                End If
                c_bioSourceINN = val
            End If
        End Set
    End Property
    Public Property PayerKPP() As String
        Get
            Return c_bioSourceKPP
        End Get
        Set(ByVal val As String)
            If c_bioSourceKPP <> val Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "bioSourceKPP")
                End If
                c_bioSourceKPP = val
            End If
        End Set
    End Property
    Public Property PayerTitle() As String
        Get
            Return c_bioSourceName
        End Get
        Set(ByVal val As String)
            If c_bioSourceName <> val Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "bioSourceName")
                End If
                c_bioSourceName = val
            End If
        End Set
    End Property
    Public Property PayDescription() As String
        Get
            Return c_bioSourceComment
        End Get
        Set(ByVal val As String)
            If c_bioSourceComment <> val Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "bioSourceComment")
                End If
                c_bioSourceComment = val
            End If
        End Set
    End Property

    ' Получаетель ----------------------
    Private c_bioDestRS As String = ""
    Private c_bioDestINN As String = ""
    Private c_bioDestKPP As String = ""
    Private c_bioDestSumm As Double = 0
    Private c_bioDestInNumber As String = ""
    ''' <summary>
    ''' Defaults to today's date with no time part, so a new entry is dated the day it was created.
    ''' </summary>
    Private c_bioDestInDate As Date = Today()

    Public Property DestRS() As String
        Get
            Return c_bioDestRS
        End Get
        Set(ByVal val As String)
            If c_bioDestRS <> val Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "bioDestRS")
                End If
                c_bioDestRS = val
            End If
        End Set
    End Property
    Public Property DestINN() As String
        Get
            Return c_bioDestINN
        End Get
        Set(ByVal val As String)
            If c_bioDestINN <> val Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "bioDestINN")
                End If
                c_bioDestINN = val
            End If
        End Set
    End Property
    Public Property DestKPP() As String
        Get
            Return c_bioDestKPP
        End Get
        Set(ByVal val As String)
            If c_bioDestKPP <> val Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "bioDestKPP")
                End If
                c_bioDestKPP = val
            End If
        End Set
    End Property
    ''' <summary>
    ''' The sum is compared as an exact Double, so any difference in the value, however small,
    ''' counts as a change.
    ''' </summary>
    Public Property PaySumm() As Double
        Get
            Return c_bioDestSumm
        End Get
        Set(ByVal val As Double)
            If c_bioDestSumm <> val Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "bioDestSumm")
                End If
                c_bioDestSumm = val
            End If
        End Set
    End Property
    Public Property PayNumber() As String
        Get
            Return c_bioDestInNumber
        End Get
        Set(ByVal val As String)
            If c_bioDestInNumber <> val Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "bioDestInNumber")
                End If
                c_bioDestInNumber = val
            End If
        End Set
    End Property
    Public Property PayDate() As Date
        Get
            Return c_bioDestInDate
        End Get
        Set(ByVal val As Date)
            If c_bioDestInDate <> val Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "bioDestInDate")
                End If
                c_bioDestInDate = val
            End If
        End Set
    End Property
    Private c_bioAssignedContract As Integer = 0
    Public Property AssignedContract() As Integer
        Get
            Return c_bioAssignedContract
        End Get
        Set(ByVal val As Integer)
            If c_bioAssignedContract <> val Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "bioAssignedContract")
                End If
                c_bioAssignedContract = val
            End If
        End Set
    End Property
#End Region
#Region "Object Loading"
    ''' <summary>
    ''' These two are filled only by LoadContractInfo; nothing else in the class reads them.
    ''' </summary>
    Private c_conctractinfo As Contract
    Private c_clientinfo As Client

    Public Function LoadContractInfo() As Boolean

        Try
            ' With the default contract value of 0, or any value that is not positive, nothing is
            ' loaded.
            If c_bioAssignedContract > 0 Then
                c_conctractinfo = New Contract(c_bioAssignedContract)
                ' The client is looked up using the Client value of the contract just loaded, so
                ' the contract must be created first.
                c_clientinfo = New Client(c_conctractinfo.Client)
            End If
            Return True
        Catch ex As Exception
            Return True
        End Try
    End Function

    ''' <summary>
    ''' Filled from the clName column of the reader in LoadInfo, not from the loaded client; a null
    ''' becomes "".
    ''' </summary>
    Private c_clientName As String
    Public ReadOnly Property ClientName() As String
        Get
            Return (c_clientName)
        End Get
    End Property

    ''' <summary>
    ''' Assigns fields directly rather than through the setters, so loading raises no IsChanged
    ''' events. The reader must supply each bioXXX column read here, plus clName.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As soldaro.services.SessionReader)
        c_bioID = reader.Item("bioID")
        Me.c_bioGUID = reader.Item("bioGUID")
        c_bioDocument = reader.Item("bioDocument")
        c_bioSourceRS = reader.Item("bioSourceRS")
        c_bioSourceINN = reader.Item("bioSourceINN")
        c_bioSourceKPP = reader.Item("bioSourceKPP")
        c_bioSourceName = reader.Item("bioSourceName")
        c_bioSourceComment = reader.Item("bioSourceComment")

        c_bioDestRS = reader.Item("bioDestRS")
        c_bioDestINN = reader.Item("bioDestINN")
        c_bioDestKPP = reader.Item("bioDestKPP")
        c_bioDestSumm = reader.Item("bioDestSumm")
        c_bioDestInNumber = reader.Item("bioDestInNumber")
        c_bioDestInDate = reader.Item("bioDestInDate")
        c_bioAssignedContract = reader.Item("bioAssignedContract")
        c_clientName = DatabaseServices.IsNull(reader.Item("clName"), "")

        ' Done last, so only setter calls made after the fields are filled count as edits.
        c_Loading = False
    End Sub


    ''' <summary>
    ''' Expects a reader already on a row; this constructor neither calls Read nor closes the
    ''' reader.
    ''' </summary>
    Public Sub New(ByVal reader As soldaro.services.SessionReader)
        LoadInfo(reader)
    End Sub

    ''' <summary>
    ''' An id of 0 marks a new entry that Save will insert. Any other id is fetched, with the
    ''' optional connection passed through to the session.
    ''' </summary>
    Public Sub New(ByVal id As Integer, Optional ByVal connection As SqlClient.SqlConnection = Nothing)
        If id = 0 Then
            c_IsNew = True
        Else
            Dim sqrl As String = "SELECT * FROM [BankDocumentEntry] WHERE bioID = " & id
            Dim cs As soldaro.services.SessionReader = Program.Session.ExecuteReader(sqrl, False, connection)
            ' Only the first row is used. If no row matches, the fields keep their defaults, IsNew
            ' stays False and loading is never marked finished.
            If cs.Read() Then
                LoadInfo(cs)
            End If
            ' The reader is closed whether or not a row was found.
            cs.Close()
        End If
    End Sub

#End Region
#Region "Object Saving"
    ''' <summary>
    ''' Builds the same set of columns that LoadInfo reads, except bioID, which the insert obtains
    ''' from the database.
    ''' </summary>
    Public Function Save(Optional ByVal connection As SqlClient.SqlConnection = Nothing) As Boolean

        Dim d As classSQLCollection = New classSQLCollection
        d.Add("bioGUID", c_bioGUID)
        d.Add("bioDocument", c_bioDocument)
        d.Add("bioSourceRS", c_bioSourceRS)
        d.Add("bioSourceINN", c_bioSourceINN)
        d.Add("bioSourceKPP", c_bioSourceKPP)
        d.Add("bioSourceName", c_bioSourceName)
        d.Add("bioSourceComment", c_bioSourceComment)

        d.Add("bioDestRS", c_bioDestRS)
        d.Add("bioDestINN", c_bioDestINN)
        d.Add("bioDestKPP", c_bioDestKPP)
        d.Add("bioDestSumm", c_bioDestSumm)
        d.Add("bioDestInNumber", c_bioDestInNumber)
        d.Add("bioDestInDate", c_bioDestInDate)
        d.Add("bioAssignedContract", c_bioAssignedContract)

        Dim sqrl As String = ""
        If (c_IsNew) Then
            ' SELECT @@IDENTITY is appended so that the same batch returns the new row's id to
            ' ExecuteScalar.
            sqrl = "INSERT INTO [BankDocumentEntry]" & d.InsertData() & " SELECT @@IDENTITY"
            c_bioID = Program.Session.ExecuteScalar(sqrl, False, connection)
            ' Failure is detected through Session.LastException rather than a thrown exception.
            ' IsNew stays True on failure, so a later Save tries the insert again.
            If Program.Session.LastException IsNot Nothing Then
                Return False
            End If
            c_IsNew = False
            c_Changed = False
            RaiseEvent Created(Me)
            Return True
        Else
            ' The row is matched on its bioID, which is appended as a number.
            sqrl = "UPDATE [BankDocumentEntry]" & d.UpdateData() & " WHERE bioID = "
            sqrl = sqrl & (c_bioID)
            Program.Session.Execute(sqrl, False, connection)
            If Program.Session.LastException IsNot Nothing Then
                Return False
            End If
            ' Changed is cleared only after the update reports no exception, so a failed save
            ' keeps the object marked as edited.
            c_Changed = False
            RaiseEvent Saved(Me)
            Return True
        End If

    End Function
#End Region

End Class
