' Holds one revision row. Both constructors fill it through Load, which maps nulls to defaults and
' parses the row's XML column into Ex. GetOpenRevisions lists the revisions still open for the
' current division's warehouse.
Imports soldaro.services

Public Class Revision
    Public ID As Integer
    Public Title As String
    Public Locked As DateTime
    Public Closed As DateTime
    Public Warehouse As Integer
    Public Devision As Integer
    Public Ex As New Xml.XmlDocument

    Public Sub New(s As Session, id As Integer)
        ' If no row has this id, Load is not called, so the fields keep their defaults and Ex
        ' stays an empty document.
        Dim reader = s.ExecuteReader("select * from [dbo].[Revision] where [revID] = " & id, False, Nothing)
        If reader.Read Then Load(reader)
        reader.Close()
    End Sub

    Public Sub New(reader As SessionReader)
        Load(reader)
    End Sub

    Private Sub Load(reader As SessionReader)
        With reader
            ID = .Item("revID")
            Title = .Item("revTitle")
            ' A null lock or close time becomes Nothing, which is DateTime.MinValue, so callers
            ' compare against that rather than test for null.
            If Not IsDBNull(.Item("revLockChanges")) Then
                Locked = .Item("revLockChanges")
            Else
                Locked = Nothing
            End If
            If Not IsDBNull(.Item("revClosed")) Then
                Closed = .Item("revClosed")
            Else
                Closed = Nothing
            End If
            Warehouse = .Item("revWarehouse")
            ' A null division is stored as 0.
            If Not IsDBNull(.Item("revDevision")) Then
                Devision = .Item("revDevision")
            Else
                Devision = 0
            End If

            ' A fresh document is made for each load, so XML from an earlier load is not kept.
            Ex = New Xml.XmlDocument
            Ex.LoadXml(.Item("revEx"))
        End With

    End Sub

    Public Shared Function GetOpenRevisions(s As Session) As List(Of Revision)
        Dim chk = New List(Of Revision)()
        ' Open means both revLockChanges and revClosed are null, and the row belongs to the
        ' warehouse of DevisionServices.CurrentDevision.
        Dim reader = s.ExecuteReader("select * from [dbo].[Revision] where [revLockChanges] is null and [revClosed] is null and revWarehouse = " & DevisionServices.CurrentDevision.Warehouse, False, Nothing)
        Do While reader.Read
            chk.Add(New Revision(reader))
        Loop
        reader.Close()
        Return chk
    End Function

End Class
