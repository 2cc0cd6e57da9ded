' Defines ware document type 30, which writes goods off into fixed-asset records. The constructor
' subscribes to the global accept and unaccept events. Each handler skips documents of other types
' and, instead of executing anything, appends T-SQL to e.sql. On accept, each entry updates or
' creates an Actives record marked dropped and adds a negative ActivesIO movement. On unaccept,
' the movements linked to the entries are deleted.
Imports soldaro.shop
Imports soldaro.pos

Public Class WareIODocumentToActive
    Inherits WareIODocument

    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 30
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Списание в актив"
        End Get
    End Property

    Public Overrides Sub CreateNew()
        ' Builds an empty document of this type with ID 0 and lets the document open itself.
        Dim newm As New WareDocument(0) With {.Type = ID}
        newm.OpenMe()
    End Sub

    Public Overrides Sub Open(ByVal doc As WareDocument)
        ' The editor form is hosted as an MDI child of the program's main window and is loaded
        ' with the document before it is shown.
        With New frmWareIODocumentToActive
            .MdiParent = pos.Program.PrimaryWindow
            .Edit(doc)
            .Show()
        End With
    End Sub

    Public Sub New()
        MyBase.New()

        ' These events fire for every ware document type, which is why both handlers first compare
        ' the document type with ID.
        AddHandler GlobalEvents.WareDocumentCompleteAccept, AddressOf GlobalEvents_DocumentAccept
        AddHandler GlobalEvents.WareDocumentCompleteUnAccept, AddressOf GlobalEvents_DocumentUnAccept
    End Sub

    Private Sub GlobalEvents_DocumentAccept(ByRef e As shop.GlobalEvents.WareDocumentAcceptArgs)
        If e.document.Type <> ID Then Exit Sub

        ' Declared once before the loop because T-SQL rejects a second declaration of the same
        ' variable in one batch; the Catch branch reuses it for each entry.
        e.sql.Add("declare @newactid int = 0")
        For Each ent As shop.WareDocumentsEntry In e.document.Items
            Try
                ' First tries the asset keyed by the entry's GUID. Any exception in this block
                ' sends the entry to the Catch branch, which builds a new asset instead.
                Dim act As New Actives(ent.GUID)

                With act
                    .Serial = ent.ExGet("serial", "")
                    .Type = CInt(ent.ExGet("type", 0))
                    .Manager = e.document.GetEx("manager", "")
                    .Devision = CInt(e.document.GetEx("devision", 0))
                    .Warehouse = CInt(e.document.GetEx("warehouse", 0))
                    .Price = ent.Price
                    .SetEx("droped", "True")
                    e.sql.Add(.SaveSQL)
                End With

                Dim actio As New ActivesIO(0)
                With actio
                    .Entry = act.ID
                    .Link = ent.GUID
                    ' A write-off is recorded as outgoing, so an entry of 3 units gives a count of
                    ' -3.
                    .Count = -ent.Count
                    .Price = ent.Price
                    .Date = e.document.Date
                    ' The comment is the definition name plus "№" and the document ID, e.g. "…
                    ' №57" for document 57.
                    .Comment = e.document.GetDefinition.Name + " №" + CStr(e.document.ID)
                    e.sql.Add(.SaveSQL)
                End With

            Catch ex As Exception
                Dim act As New Actives(0)
                With act
                    Dim gd As New GoodData(ent.Code)
                    .Link = ent.GUID
                    ' Example: name "Drill", no article and code 15 give "Drill [15]"; article
                    ' "X1" gives "Drill X1 [15]".
                    .Title = gd.Name + If(gd.Art = "", "", " " + gd.Art) + " [" + CStr(ent.Code) + "]"
                    .Serial = ent.ExGet("serial", "")
                    .Type = CInt(ent.ExGet("type", 0))
                    .Manager = e.document.GetEx("manager", "")
                    .Devision = CInt(e.document.GetEx("devision", 0))
                    .Warehouse = CInt(e.document.GetEx("warehouse", 0))
                    .Place = ""
                    .Price = ent.Price
                    .SetEx("droped", "True")
                    e.sql.Add(.SaveSQL)
                    ' @@identity, read right after the asset insert, captures the new asset's ID,
                    ' so the movement below can refer to it within the same batch.
                    e.sql.Add("select @newactid = @@identity")
                End With

                ' The movement insert is written by hand here because the asset ID exists only as
                ' the SQL variable, and aioEntry is given @newactid.
                With New Services.SQL.classSQLCollection
                    .Add("[aioEntry]", "@newactid", True)
                    .Add("[aioLink]", ent.GUID)
                    .Add("[aioCount]", -ent.Count)
                    .Add("[aioPrice]", ent.Price)
                    .Add("[aioDate]", e.document.Date)
                    .Add("[aioComment]", e.document.GetDefinition.Name + " №" + CStr(e.document.ID))
                    e.sql.Add("insert into [dbo].[ActivesIO] " + .InsertData)
                End With
            End Try
        Next
    End Sub

    Private Sub GlobalEvents_DocumentUnAccept(ByRef e As shop.GlobalEvents.WareDocumentAcceptArgs)
        If e.document.Type <> ID Then Exit Sub

        Dim prdids As String = ""

        For Each ent As shop.WareDocumentsEntry In e.document.Items
            ' Builds a quoted, comma-separated GUID list; two entries give 'g1','g2'.
            prdids += If(prdids = "", "", ",") + "'" + ent.GUID.ToString + "'"
        Next

        ' A document without items adds no statement, which avoids an empty IN list that SQL
        ' Server would reject.
        If prdids <> "" Then
            e.sql.Add("delete from [dbo].[ActivesIO] where [aioLink] in (" + prdids + ")")
        End If
    End Sub
End Class
