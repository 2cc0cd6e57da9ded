' Holds one row of WorkNaryadDiscountsEntrys: a Sum with an Entry number, which
' WorkNaryadDiscounts.GetSum groups by, tied to a discount through Discount, the wndeDiscount
' column that WorkNaryadDiscounts.FillEntrys filters on. Rows arrive through LoadInfo in two ways:
' from a reader the caller has already positioned, as FillEntrys does, or from the SELECT run by
' the Integer and Guid constructors and Reload. Save writes the row using the INSERT or UPDATE
' text from SaveSQL. The c_IsNew flag decides between the two until a successful insert clears it.
' Unlike WorkNaryadDiscounts, it has no XML data, author or creation time.
Imports soldaro.services
Imports soldaro.services.SQL
Imports soldaro.exceed
Imports soldaro.utils

Public Class WorkNaryadDiscountsEntrys
    ''' <summary>
    ''' True only after the id 0 or Nothing-Guid constructors; it decides INSERT versus UPDATE and
    ''' is cleared by a successful insert.
    ''' </summary>
    Dim c_IsNew As Boolean = False

    ''' <summary>
    ''' код
    ''' </summary>
    Dim c_wndeID As Integer
    ''' <summary>
    ''' A fresh Guid for new rows; LoadInfo replaces it with the stored value.
    ''' </summary>
    Dim c_wndeGUID As Guid = Guid.NewGuid()
    ''' <summary>
    ''' Starts as the default Guid and keeps that value when wndeLink is DBNull.
    ''' </summary>
    Dim c_wndeLink As Guid
    ''' <summary>
    ''' Must hold the owning WorkNaryadDiscounts ID for FillEntrys to find this row; nothing in this
    ''' class sets it except the property and LoadInfo.
    ''' </summary>
    Dim c_wndeDiscount As Integer
    Dim c_wndeEntry As Integer
    Dim c_wndeSum As Double
    Dim c_wndeDestination As Integer = 0

    Public ReadOnly Property IsNew() As Boolean
        Get
            Return c_IsNew
        End Get
    End Property

    Public ReadOnly Property ID() As Integer
        Get
            Return c_wndeID
        End Get
    End Property

    Public Property GUID() As Guid
        Get
            Return c_wndeGUID
        End Get
        Set(ByVal value As Guid)
            c_wndeGUID = value
        End Set
    End Property

    Public Property Link() As Guid
        Get
            Return c_wndeLink
        End Get
        Set(ByVal value As Guid)
            c_wndeLink = value
        End Set
    End Property

    Public Property Discount() As Integer
        Get
            Return c_wndeDiscount
        End Get
        Set(ByVal value As Integer)
            c_wndeDiscount = value
        End Set
    End Property

    Public Property Entry() As Integer
        Get
            Return c_wndeEntry
        End Get
        Set(ByVal value As Integer)
            c_wndeEntry = value
        End Set
    End Property

    Public Property Sum() As Double
        Get
            Return c_wndeSum
        End Get
        Set(ByVal value As Double)
            c_wndeSum = value
        End Set
    End Property

    ''' <summary>
    ''' Kept as an Integer and cast to the enum on read, with no check that the value is a named
    ''' member.
    ''' </summary>
    Public Property Destination() As NaryadDiscountType.Destinations
        Get
            Return CType(c_wndeDestination, NaryadDiscountType.Destinations)
        End Get
        Set(ByVal value As NaryadDiscountType.Destinations)
            c_wndeDestination = CInt(value)
        End Set
    End Property

    ''' <summary>
    ''' Reads every field from the reader's current row by column name; only wndeLink is checked for
    ''' DBNull, which maps to the default Guid.
    ''' </summary>
    Private Sub LoadInfo(ByVal reader As SessionReader)
        c_wndeID = reader.item("wndeID")
        c_wndeGUID = reader.item("wndeGUID")
        If IsDBNull(reader.item("wndeLink")) = False Then
            c_wndeLink = reader.item("wndeLink")
        Else
            c_wndeLink = Nothing
        End If
        c_wndeDiscount = reader.item("wndeDiscount")
        c_wndeEntry = reader.item("wndeEntry")
        c_wndeSum = reader.item("wndeSum")
        c_wndeDestination = reader.item("wndeDestination")

    End Sub

    ''' <summary>
    ''' For a reader already positioned on a row, as in the FillEntrys loop; IsNew stays False.
    ''' </summary>
    Public Sub New(ByVal reader As SessionReader)
        LoadInfo(reader)

    End Sub
    Public Sub New(ByVal id As Integer)
        ' id 0 creates an unsaved entry; otherwise the first row with that wndeID is loaded. If no
        ' row is found or the query is not OK, the fields keep their defaults while IsNew stays
        ' False.
        If id = 0 Then
            c_IsNew = True
        Else
            PublicData.Session.ExecuteReader(String.Format("SELECT * FROM [WorkNaryadDiscountsEntrys] WHERE wndeID = {0}", id), Sub(e As Session.ReaderArgs)
                                                                                                                                    If e.IsOk Then
                                                                                                                                        If e.Reader.Read Then
                                                                                                                                            LoadInfo(e.Reader)
                                                                                                                                        End If
                                                                                                                                    End If
                                                                                                                                End Sub, 60)
        End If

    End Sub
    ''' <summary>
    ''' Refreshes all fields from the row with the stored ID; does nothing for an unsaved entry.
    ''' </summary>
    Public Sub [Reload]()
        If IsNew = False Then
            PublicData.Session.ExecuteReader(String.Format("SELECT * FROM [WorkNaryadDiscountsEntrys] WHERE wndeID = {0}", c_wndeID), Sub(e As Session.ReaderArgs)
                                                                                                                                          If e.IsOk Then
                                                                                                                                              If e.Reader.Read Then
                                                                                                                                                  LoadInfo(e.Reader)
                                                                                                                                              End If
                                                                                                                                          End If
                                                                                                                                      End Sub, 60)
        End If
    End Sub
    Public Sub New(ByVal id As Guid)
        ' A Nothing Guid marks a new entry; any other value is matched against wndeGUID.
        If id = Nothing Then
            c_IsNew = True

        Else
            PublicData.Session.ExecuteReader(String.Format("SELECT * FROM [WorkNaryadDiscountsEntrys] WHERE wndeGUID = '{0}'", id), Sub(e As Session.ReaderArgs)
                                                                                                                                        If e.IsOk Then
                                                                                                                                            If e.Reader.Read Then
                                                                                                                                                LoadInfo(e.Reader)
                                                                                                                                            End If
                                                                                                                                        End If
                                                                                                                                    End Sub, 60)
        End If

    End Sub
    Public Function Save() As Boolean
        Dim code As String = SaveSQL()
        If c_IsNew Then
            ' c_IsNew is cleared only when no exception is recorded, so a failed insert is retried
            ' as an insert on the next Save.
            c_wndeID = PublicData.Session.ExecuteScalar(String.Format("{0} SELECT @@IDENTITY", code), False, Nothing)
            If PublicData.Session.LastException Is Nothing Then
                c_IsNew = False

                Return True
            Else
                Return False
            End If
        Else
            PublicData.Session.Execute(code, False, Nothing)
            If PublicData.Session.LastException Is Nothing Then
                Return True
            Else
                Return False
            End If
        End If
    End Function
    ''' <summary>
    ''' Returns INSERT text for new entries or UPDATE text keyed on wndeID, which is never part of
    ''' the column list.
    ''' </summary>
    Public Function SaveSQL() As String
        Dim collection As New SQL.classSQLCollection
        With collection
            .Add("wndeGUID", c_wndeGUID, False)
            .Add("wndeLink", c_wndeLink, False)
            .Add("wndeDiscount", c_wndeDiscount, False)
            .Add("wndeEntry", c_wndeEntry, False)
            .Add("wndeSum", c_wndeSum, False)
            .Add("wndeDestination", c_wndeDestination, False)
        End With
        Dim query As String = ""
        If c_IsNew Then
            query = String.Format("INSERT INTO [WorkNaryadDiscountsEntrys]{0}", collection.InsertData())
        Else
            query = String.Format("UPDATE [WorkNaryadDiscountsEntrys]{0} WHERE wndeID = {1}", collection.UpdateData(), c_wndeID)
        End If
        Return query

    End Function

End Class
