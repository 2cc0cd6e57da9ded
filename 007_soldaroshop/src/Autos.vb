' Keeps one row of the Autos table in memory, tracks edits to it and writes it back. A row is
' loaded either from an open SessionReader or by its autoID; passing id 0 instead starts a new,
' unsaved record. While c_Loading is False, each property setter that receives a different value
' sets c_Changed and raises IsChanged. Save sends every column back as an INSERT for new records
' or an UPDATE for existing ones. It judges success by Program.Session.LastException and then
' clears the flags and raises Created or Saved.
Imports System.Data.SqlClient

Imports soldaro.pos

Public Class Autos

    ''' <summary>
    ''' While True, setters store values silently without marking the object changed or raising
    ''' IsChanged. Both constructors set it True, and LoadInfo or the end of the id constructor sets
    ''' it back to False.
    ''' </summary>
    Private c_Loading As Boolean
    ''' <summary>
    ''' Set by any setter that alters a value outside loading and cleared only by a successful Save.
    ''' Save writes every column whether or not this flag is set.
    ''' </summary>
    Private c_Changed As Boolean
    ''' <summary>
    ''' Decides between INSERT and UPDATE in Save. It becomes True only when the id constructor
    ''' receives 0, and a successful insert clears it.
    ''' </summary>
    Private c_IsNew As Boolean

    ''' <summary>
    ''' Has no setter. It is filled from the loaded row or, after an insert, from the identity value
    ''' the INSERT batch returns.
    ''' </summary>
    Private c_autoID As Integer
    Private c_autoGUID As Guid
    Private c_autoComplect As Integer
    Private c_autoColor As Integer
    Private c_autoYear As Integer
    Private c_autoVIN As String
    Private c_autoEngine As String
    Private c_autoCode As String
    Private c_autoAcceptLink As Guid
    Private c_autoSaleLink As Guid
    Private c_autoPrice As Double
    Private c_autoPayPrice As Double
    Private c_autoSalePrice As Double
    Private c_autoDrop As Double
    Private c_autoReturn As Double
    Private c_autoPTS As String
    Private c_autoPTSDate As Date
    Private c_autoTestDrive As Boolean
    Private c_autoLock As Boolean
    ''' <summary>
    ''' Zero here means no reservation: Save writes a null for autoReserve when this is 0.
    ''' </summary>
    Private c_autoReserve As Integer


    ''' <summary>
    ''' prop carries the database column name, not the property name, for example "autoReturn" for
    ''' DropReturn. Handlers run before the backing field is assigned, so reading the property
    ''' inside a handler still gives the old value.
    ''' </summary>
    Public Event IsChanged(sender As Object, ByVal prop As String)
    Public Event Created(sender As Object)
    Public Event Saved(sender As Object)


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

    Public ReadOnly Property ID() As Integer
        Get
            Return c_autoID
        End Get
    End Property

    Public Property GUID() As Guid
        Get
            Return c_autoGUID
        End Get
        Set(value As Guid)
            ' The pattern is the same in every setter below. Assigning an equal value does nothing
            ' at all, and during loading the value is stored without tracking.
            If c_autoGUID <> value Then
                If Not c_Loading Then
                    c_Changed = True

                    RaiseEvent IsChanged(Me, "autoGUID")
                End If
                c_autoGUID = value
            End If
        End Set
    End Property

    Public Property Complect() As Integer
        Get
            Return c_autoComplect
        End Get
        Set(value As Integer)
            If c_autoComplect <> value Then
                If Not c_Loading Then
                    c_Changed = True

                    RaiseEvent IsChanged(Me, "autoComplect")
                End If
                c_autoComplect = value
            End If
        End Set
    End Property

    Public Property Color() As Integer
        Get
            Return c_autoColor
        End Get
        Set(value As Integer)
            If c_autoColor <> value Then
                If Not c_Loading Then
                    c_Changed = True

                    RaiseEvent IsChanged(Me, "autoColor")
                End If
                c_autoColor = value
            End If
        End Set
    End Property

    Public Property Year() As Integer
        Get
            Return c_autoYear
        End Get
        Set(value As Integer)
            If c_autoYear <> value Then
                If Not c_Loading Then
                    c_Changed = True

                    RaiseEvent IsChanged(Me, "autoYear")
                End If
                c_autoYear = value
            End If
        End Set
    End Property

    Public Property VIN() As String
        Get
            Return c_autoVIN
        End Get
        Set(value As String)
            ' VB string comparison treats Nothing and "" as equal, so assigning "" to a VIN that
            ' is Nothing neither marks the object changed nor stores the empty string.
            If c_autoVIN <> value Then
                If Not c_Loading Then
                    c_Changed = True

                    RaiseEvent IsChanged(Me, "autoVIN")
                End If
                c_autoVIN = value
            End If
        End Set
    End Property

    Public Property Engine() As String
        Get
            Return c_autoEngine
        End Get
        Set(value As String)
            If c_autoEngine <> value Then
                If Not c_Loading Then
                    c_Changed = True

                    RaiseEvent IsChanged(Me, "autoEngine")
                End If
                c_autoEngine = value
            End If
        End Set
    End Property

    Public Property Code() As String
        Get
            Return c_autoCode
        End Get
        Set(value As String)
            If c_autoCode <> value Then
                If Not c_Loading Then
                    c_Changed = True

                    RaiseEvent IsChanged(Me, "autoCode")
                End If
                c_autoCode = value
            End If
        End Set
    End Property

    Public Property AcceptLink() As Guid
        Get
            Return c_autoAcceptLink
        End Get
        Set(value As Guid)
            If c_autoAcceptLink <> value Then
                If Not c_Loading Then
                    c_Changed = True

                    RaiseEvent IsChanged(Me, "autoAcceptLink")
                End If
                c_autoAcceptLink = value
            End If
        End Set
    End Property

    Public Property SaleLink() As Guid
        Get
            Return c_autoSaleLink
        End Get
        Set(value As Guid)
            If c_autoSaleLink <> value Then
                If Not c_Loading Then
                    c_Changed = True

                    RaiseEvent IsChanged(Me, "autoSaleLink")
                End If
                c_autoSaleLink = value
            End If
        End Set
    End Property

    Public Property Price() As Double
        Get
            Return c_autoPrice
        End Get
        Set(value As Double)
            If c_autoPrice <> value Then
                If Not c_Loading Then
                    c_Changed = True

                    RaiseEvent IsChanged(Me, "autoPrice")
                End If
                c_autoPrice = value
            End If
        End Set
    End Property

    Public Property PayPrice() As Double
        Get
            Return c_autoPayPrice
        End Get
        Set(value As Double)
            If c_autoPayPrice <> value Then
                If Not c_Loading Then
                    c_Changed = True

                    RaiseEvent IsChanged(Me, "autoPayPrice")
                End If
                c_autoPayPrice = value
            End If
        End Set
    End Property

    Public Property SalePrice() As Double
        Get
            Return c_autoSalePrice
        End Get
        Set(value As Double)
            If c_autoSalePrice <> value Then
                If Not c_Loading Then
                    c_Changed = True

                    RaiseEvent IsChanged(Me, "autoSalePrice")
                End If
                c_autoSalePrice = value
            End If
        End Set
    End Property


    Public Property Drop() As Double
        Get
            Return c_autoDrop
        End Get
        Set(value As Double)
            If c_autoDrop <> value Then
                If Not c_Loading Then
                    c_Changed = True

                    RaiseEvent IsChanged(Me, "autoDrop")
                End If
                c_autoDrop = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Backed by c_autoReturn and reported to IsChanged as "autoReturn", which matches the column
    ''' read in LoadInfo and written in Save.
    ''' </summary>
    Public Property DropReturn() As Double
        Get
            Return c_autoReturn
        End Get
        Set(value As Double)
            If c_autoReturn <> value Then
                If Not c_Loading Then
                    c_Changed = True

                    RaiseEvent IsChanged(Me, "autoReturn")
                End If
                c_autoReturn = value
            End If
        End Set
    End Property

    Public Property PTS() As String
        Get
            Return c_autoPTS
        End Get
        Set(value As String)
            If c_autoPTS <> value Then
                If Not c_Loading Then
                    c_Changed = True

                    RaiseEvent IsChanged(Me, "autoPTS")
                End If
                c_autoPTS = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' An unset PTS date is the Date default, Date.MinValue, because the constructors and LoadInfo
    ''' assign Nothing to a Date field.
    ''' </summary>
    Public Property PTSDate() As Date
        Get
            Return c_autoPTSDate
        End Get
        Set(value As Date)
            If c_autoPTSDate <> value Then
                If Not c_Loading Then
                    c_Changed = True

                    RaiseEvent IsChanged(Me, "autoPTSDate")
                End If
                c_autoPTSDate = value
            End If
        End Set
    End Property

    Public Property Reserved() As Integer
        Get
            Return c_autoReserve
        End Get
        Set(value As Integer)
            If c_autoReserve <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "autoReserve")
                End If
                c_autoReserve = value
            End If
        End Set
    End Property

    Public Property IsTestDrive() As Boolean
        Get
            Return c_autoTestDrive
        End Get
        Set(value As Boolean)
            If c_autoTestDrive <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "autoTestDrive")
                End If
                c_autoTestDrive = value
            End If
        End Set
    End Property

    Public Property LockSales() As Boolean
        Get
            Return c_autoLock
        End Get
        Set(value As Boolean)
            If c_autoLock <> value Then
                If Not c_Loading Then
                    c_Changed = True
                    RaiseEvent IsChanged(Me, "autoLock")
                End If
                c_autoLock = value
            End If
        End Set
    End Property


    ''' <summary>
    ''' Copies one row from the reader's current position into the fields without going through the
    ''' setters, so no change events fire. Columns read with a plain CType must hold a value of the
    ''' cast type. The others go through DatabaseServices.IsNull with a fallback of 0 or Nothing.
    ''' </summary>
    Private Sub LoadInfo(reader As soldaro.services.SessionReader)

        c_autoID = CType(reader.Item("autoID"), Integer)
        c_autoGUID = CType(reader.Item("autoGUID"), Guid)
        c_autoComplect = CType(reader.Item("autoComplect"), Integer)
        c_autoColor = CType(reader.Item("autoColor"), Integer)
        c_autoYear = CType(reader.Item("autoYear"), Integer)
        c_autoVIN = CType(reader.Item("autoVIN"), String)
        c_autoEngine = CType(reader.Item("autoEngine"), String)
        c_autoCode = CType(reader.Item("autoCode"), String)

        c_autoPrice = CType(reader.Item("autoPrice"), Double)

        ' Save writes 0 for these two prices as a null, so a stored null and a loaded 0 look the
        ' same once in memory.
        c_autoPayPrice = DatabaseServices.IsNull(reader.Item("autoPayPrice"), 0)
        c_autoSalePrice = DatabaseServices.IsNull(reader.Item("autoSalePrice"), 0)

        c_autoDrop = CType(reader.Item("autoDrop"), Double)
        c_autoReturn = CType(reader.Item("autoReturn"), Double)

        c_autoPTS = DatabaseServices.IsNull(reader.Item("autoPTS"), Nothing)
        c_autoPTSDate = DatabaseServices.IsNull(reader.Item("autoPTSDate"), Nothing)

        ' Nothing assigned to a Guid field gives Guid.Empty, so an unlinked sale or acceptance
        ' shows as the empty Guid.
        c_autoSaleLink = DatabaseServices.IsNull(reader.Item("autoSaleLink"), Nothing)
        c_autoAcceptLink = DatabaseServices.IsNull(reader.Item("autoAcceptLink"), Nothing)
        c_autoReserve = DatabaseServices.IsNull(reader.Item("autoReserve"), 0)

        c_autoTestDrive = CType(reader.Item("autoTestDrive"), Boolean)
        c_autoLock = CType(reader.Item("autoLock"), Boolean)
        ' Loading ends here, so any property assignment after construction counts as an edit.
        c_Loading = False
    End Sub


    ''' <summary>
    ''' Expects the caller to have already advanced the reader onto a row, as FindByVIN does. The
    ''' defaults set below are all overwritten by LoadInfo. The reader is left open for the caller
    ''' to close.
    ''' </summary>
    Public Sub New(reader As soldaro.services.SessionReader)
        c_Loading = True

        c_Changed = False
        c_IsNew = False

        ' A fresh Guid is only a placeholder here and in the id constructor. It survives only for
        ' new records or when no row was found.
        c_autoGUID = Guid.NewGuid
        c_autoCode = ""
        c_autoPrice = 0
        c_autoPayPrice = 0
        c_autoSalePrice = 0
        c_autoDrop = 0
        c_autoReturn = 0
        c_autoPTS = Nothing
        c_autoPTSDate = Nothing
        c_autoTestDrive = False
        c_autoLock = False
        c_autoReserve = 0
        LoadInfo(reader)
    End Sub
    ''' <summary>
    ''' Returns the first row whose autoVIN matches, or Nothing. The reader is closed on both paths
    ''' before returning.
    ''' </summary>
    Public Shared Function FindByVIN(vincode As String) As Autos
        ' A VIN of any other length, for example 16 characters, returns Nothing without querying
        ' the database.
        If vincode.Length <> 17 Then Return Nothing
        ' Single quotes are doubled so the value stays inside the string literal. For example,
        ' AB'C is sent as 'AB''C'.
        Dim reader As soldaro.services.SessionReader = Program.Session.ExecuteReader("select * from [dbo].[Autos] where [autoVIN] = '" + vincode.Replace("'", "''") + "'", False, Nothing)
        If reader.Read Then
            Dim found As New Autos(reader)
            reader.Close()
            Return found
        End If
        reader.Close()
        Return Nothing
    End Function

    ''' <summary>
    ''' With id 0 it creates a new record to be inserted by Save. Otherwise it loads that row over
    ''' the optional connection. If no row matches, the defaults remain, IsNew stays False and ID
    ''' stays 0.
    ''' </summary>
    Public Sub New(id As Integer, Optional connection As SqlConnection = Nothing)
        c_Loading = True

        c_Changed = False
        c_IsNew = False

        c_autoGUID = Guid.NewGuid
        c_autoCode = ""
        c_autoPrice = 0
        c_autoPayPrice = 0
        c_autoSalePrice = 0
        c_autoDrop = 0
        c_autoReturn = 0
        c_autoPTS = Nothing
        c_autoPTSDate = Nothing
        c_autoTestDrive = False
        c_autoLock = False
        c_autoReserve = 0
        ' Only 0 marks the object as new; any other id is looked up in the table.
        If id = 0 Then
            c_IsNew = True
        Else
            Dim reader As soldaro.services.SessionReader = Program.Session.ExecuteReader("SELECT * FROM [Autos] WHERE autoID = " & CStr(id), False, connection)

            ' Only the first matching row is read. The id is an Integer, so it is concatenated
            ' without quoting.
            If reader.Read Then
                LoadInfo(reader)
            End If
            reader.Close()
        End If
        c_Loading = False
    End Sub

    ''' <summary>
    ''' Builds the full column list from the current field values and then runs either an INSERT or
    ''' an UPDATE through Program.Session. It returns True only when LastException is Nothing
    ''' afterward. On failure, IsNew and Changed keep their values, so the caller can call Save
    ''' again.
    ''' </summary>
    Public Function Save(Optional connection As SqlConnection = Nothing) As Boolean
        Dim mySQL_STR As String
        Dim sc As New soldaro.services.SQL.classSQLCollection
        With sc
            .Add("autoGUID", c_autoGUID.ToString, False)
            .Add("autoComplect", c_autoComplect, False)
            .Add("autoColor", c_autoColor, False)
            .Add("autoYear", c_autoYear, False)
            .Add("autoVIN", c_autoVIN, False)
            .Add("autoEngine", c_autoEngine, False)
            .Add("autoCode", c_autoCode, False)
            .Add("autoAcceptLink", c_autoAcceptLink, False)
            .Add("autoSaleLink", c_autoSaleLink, False)
            .Add("autoPrice", c_autoPrice, False)
            ' Because VB treats Nothing and "" as equal, both an empty string and Nothing are
            ' written as a null PTS.
            .Add("autoPTS", If(c_autoPTS = "", Nothing, c_autoPTS), False)
            .Add("autoPTSDate", c_autoPTSDate, False)
            .Add("autoTestDrive", c_autoTestDrive, False)
            .Add("autoLock", c_autoLock, False)
            ' Zero is translated to a null here. For example, Reserved = 0 stores null, and
            ' Reserved = 5 stores 5.
            If c_autoReserve = 0 Then
                .Add("autoReserve", Nothing, False)
            Else
                .Add("autoReserve", c_autoReserve, False)
            End If


            .Add("autoDrop", c_autoDrop, False)
            .Add("autoReturn", c_autoReturn, False)
            ' The same zero-to-null rule applies to both prices, matching the 0 fallback used when
            ' LoadInfo reads them.
            If c_autoPayPrice <> 0 Then
                .Add("autoPayPrice", c_autoPayPrice, False)
            Else
                .Add("autoPayPrice", Nothing, False)
            End If

            If c_autoSalePrice <> 0 Then
                .Add("autoSalePrice", c_autoSalePrice, False)
            Else
                .Add("autoSalePrice", Nothing, False)
            End If
        End With


        mySQL_STR = ""
        If c_IsNew Then
            ' SELECT @@IDENTITY in the same batch returns the identity value generated for the new
            ' row. ExecuteScalar hands it back, and it is converted to Integer and kept as ID.
            mySQL_STR = "INSERT INTO [Autos]" & sc.InsertData & " SELECT @@IDENTITY"
            c_autoID = CType(Program.Session.ExecuteScalar(mySQL_STR, False, connection), Integer)
            ' Failure is detected through the session's LastException rather than by catching an
            ' exception here. Created is raised only after the flags are reset.
            If Program.Session.LastException Is Nothing Then
                c_IsNew = False
                c_Changed = False
                RaiseEvent Created(Me)
                Return True
            Else
                Return False
            End If
        Else
            ' The row is targeted by the autoID held in memory. The GUID and all other columns are
            ' overwritten with the current field values.
            mySQL_STR = "UPDATE [Autos]" & sc.UpdateData & " WHERE autoID = "
            mySQL_STR = mySQL_STR + CStr(c_autoID)
            Program.Session.Execute(mySQL_STR, False, connection)
            If Program.Session.LastException Is Nothing Then
                c_Changed = False
                RaiseEvent Saved(Me)
                Return True
            Else
                Return False
            End If
        End If
    End Function

End Class
