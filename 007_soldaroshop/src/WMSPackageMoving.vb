''' <summary>
''' Builds a warehouse queue package that moves a ware document's goods to the division named by its
''' "destination" value, which is 0 when absent. Each item whose own division is in a different
''' warehouse from the destination becomes one queued IO command. That command carries the item's
''' weight, volume and size flag, priority 300 and a negated count. Items already in the destination
''' warehouse add nothing to the package.
''' </summary>
Public Class WMSPackageMoving
    Inherits soldaro.wms.ext.WMSQueuePackage

    Public Sub New(wdc As WareDocument)
        Dim devTo As Integer = wdc.GetEx("destination", 0)
        Dim dev = New Devision(devTo)
        For Each item As WareDocumentsEntry In wdc.Items
            Dim c_itemdev As Devision = DevisionModule.Devisions(item.Devision)
            With dev
                If c_itemdev.Warehouse <> .Warehouse Then
                    Dim c_io As New soldaro.wms.ext.WMSQueueIO()
                    With c_io
                        .Source = soldaro.wms.ext.IOSource.Doc
                        .SourceEx = wdc.ID
                        .Status = wms.ext.IOStatuses.CommandRequired
                        .Link = wdc.GUID
                        .Code = item.Code
                        .Name = item.Name
                        ' The count is negated, so an item of 5 units is queued as -5.
                        .Count = -item.Count
                        .SourceWH = wdc.Warehouse
                        .SourceDevision = item.Devision
                        .DestinationWH = dev.Warehouse
                        .DestinationDevision = dev.ID
                        .Weight = item.GoodData.Weight
                        .Volume = item.GoodData.VolumeM3
                        .IsLarge = item.GoodData.IsLarge
                        .Priority = 300
                    End With
                    Add(c_io)
                End If
            End With
        Next
    End Sub

End Class
