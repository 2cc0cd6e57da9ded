' Adds free-form "other" works to a work order and lets them be edited later. DoBrowse builds a
' new entry of type 3, the same value WorkTypeOther.ID returns, and opens frmWorkTypeOther to fill
' it in. The entry is added to the order only when that dialog reports success. WorkTypeOther
' sends direct edits through the same dialog and offers a lookup of a stored hourly cost.
Imports soldaro.pos
Imports soldaro.services

Public Class WorkBrowseOther
    Inherits WorkBrowser

    Public Overrides ReadOnly Property ID As String
        Get
            Return "browse_other"
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Прочие работы"
        End Get
    End Property

    Public Overrides Sub DoBrowse(ByVal n As WorkNaryad, ByVal modification As pos.CarModification, ByVal car As pos.Cars, ByVal ordering As WorkNaryadOrdering, Optional form As System.Windows.Forms.Form = Nothing)
        Dim we As WorkNaryadEntry
        Dim f As frmWorkTypeOther

        ' Parent is set here so the entry is linked to the order it will be added to.
        we = New WorkNaryadEntry(0, Nothing) With {.Parent = n}

        With we
            ' Naryad must be set before the dialog opens, because frmWorkTypeOther.Edit reloads
            ' the order from this ID.
            .Naryad = n.ID
            .Type = 3
            ' The form's history query filters on this same WorkID, so titles of earlier entries
            ' of this kind are offered as suggestions.
            .WorkID = 193720
            .Etap = ordering.ID
            ' This is only a starting value; when the entry reports IsNew, the form replaces it
            ' with a cost looked up from the database.
            .FixedPrice = 1
        End With

        f = New frmWorkTypeOther

        ' If the dialog is cancelled, the entry is discarded and the order is left unchanged.
        If f.Edit(we) Then
            n.AddWork(we)
        End If
    End Sub

End Class

Public Class WorkTypeOther
    Inherits WorkType

    Public Overrides ReadOnly Property ID As Integer
        Get
            Return 3
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Прочая работа"
        End Get
    End Property

    Public Overrides Function Edit(ByVal w As Works) As Boolean
        ' Together with CanCreate being False, this type offers no creation or editing path for
        ' Works objects.
        Return False
    End Function

    Public Overrides ReadOnly Property CanCreate As Boolean
        Get
            Return False
        End Get
    End Property

    Public Shared Function GetNormoChas(ByVal warehouse As Integer, ByVal mark As Integer, ByVal nztype As Integer) As Double
        Dim q As String, x As Double
        ' Selects the cost row matching type, warehouse and mark; isnull turns a null cost into 0
        ' before the value is converted to Double.
        q = String.Format("select isnull([wtcCost], 0) from [dbo].[WorksTimeCosts] where [wtcType] = {0} and [wtcWarehouse] = {1} and [wtcMark] = {2}", nztype, warehouse, mark)
        x = PublicData.Session.ExecuteScalar(q, False, Nothing)
        Return x
    End Function

    Public Overrides ReadOnly Property CanDirectEdit As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides Function Edit(ByVal w As WorkNaryadEntry) As Boolean
        ' Direct edits use the same dialog as adding, so the result is True only when it closes
        ' with OK.
        Dim f As New frmWorkTypeOther
        Return f.Edit(w)
    End Function
End Class
