Imports soldaro.images.client

Namespace soldaro.tasks.ext

    ''' <summary>The images of one object (Scope, id) in a strip; MonitorAction/MonitorParams name what the
    ''' customer display shows with them.</summary>
    Public Class ctrlQuickSaleImages
        Inherits GaleryControl

        Public Enum ImgScope
            gsDamaged = 1
        End Enum

        Public ReadOnly Property ImageCount As Integer
            Get
                Return Images.Count
            End Get
        End Property

        Public Property MonitorAction As String = ""
        Public Property MonitorParams As String = ""

        ''' <summary>Shows the images of object id; a non-empty action (with its params) replaces the monitor's.</summary>
        Public Sub SetID(id As Integer, action As String, params As String)
            If action <> "" Then MonitorAction = action : MonitorParams = params
            SetObject(Scope, id)
        End Sub

        ''' <summary>Images are added and deleted right here, whatever the designer's ReadOnly.</summary>
        Public Sub UseDirect()
            [ReadOnly] = False
        End Sub
    End Class
End Namespace
