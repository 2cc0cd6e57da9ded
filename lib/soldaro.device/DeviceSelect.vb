Namespace soldaro.device.client
    ''' <summary>The device servers that the DeviceServers setting lists (comma-separated host:port).</summary>
    Public Class Servers
        Public Shared Function Load() As List(Of Server)
            Dim list As New List(Of Server)
            For Each address In Wire.Setting("DeviceServers", Wire.Setting("DeviceServer", "127.0.0.1:9310")).Split(","c)
                list.Add(Server.Query(address.Trim()))
            Next
            Return list
        End Function

        Public Class Server
            Public Property Name As String
            Public Property Address As String
            Public Property [Error] As String
            Public ReadOnly Property Points As New List(Of EntryPoint)

            ''' <summary>Asks the server for its name and devices; an unreachable one comes back with Error set.</summary>
            Public Shared Function Query(address As String) As Server
                ' Name starts as the address, so a server that fails still has a label.
                Dim s As New Server With {.Name = address, .Address = address}
                Try
                    Dim r = Wire.Send(address, Wire.Json.Serialize(New With {.op = "list"}))
                    s.Name = CStr(r("name"))
                    ' The reply must have points as an ArrayList of dictionaries with name and
                    ' kind. Any other shape, or a missing key, lands in the Catch; points added
                    ' before the failure are kept.
                    For Each p As Dictionary(Of String, Object) In CType(r("points"), ArrayList)
                        s.Points.Add(New EntryPoint With {.Name = CStr(p("name")), .Kind = CStr(p("kind")), .Parent = s})
                    Next
                Catch ex As Exception
                    s.Error = ex.Message
                End Try
                Return s
            End Function

            Public Class EntryPoint
                Public Enum PointMode
                    All
                    terminal
                    Agent
                    Scale
                    Printer
                End Enum
                Public Property Name As String
                Public Property Kind As String
                Public Property Parent As Server

                Public ReadOnly Property Path As String
                    Get
                        Return Parent.Address & "/" & Name
                    End Get
                End Property

                Public Function Fits(mode As PointMode) As Boolean
                    ' Kind is compared with the enum member's name, ignoring case, so "printer"
                    ' fits Printer; All fits every kind.
                    Return mode = PointMode.All OrElse String.Equals(Kind, mode.ToString(), StringComparison.OrdinalIgnoreCase)
                End Function
            End Class
        End Class
    End Class

    ''' <summary>Lets the user pick a device of a kind from the device servers.</summary>
    Public Class DeviceSelect
        Inherits Form
        Private ReadOnly tree As New TreeView With {.Dock = DockStyle.Fill, .HideSelection = False}
        ' Mono clears the tree's selection when the dialog closes: the pick is kept as it is made.
        Private c_picked As Servers.Server.EntryPoint

        Public Sub New()
            Text = "Выбор устройства"
            Size = New Size(400, 400)
            StartPosition = FormStartPosition.CenterParent
            Dim ok As New Button With {.Text = "Выбрать", .DialogResult = DialogResult.OK, .Dock = DockStyle.Bottom}
            Controls.Add(tree)
            Controls.Add(ok)
            AcceptButton = ok
            ' The pick is updated on every selection. Server nodes carry no EntryPoint in Tag, so
            ' selecting one resets the pick to Nothing.
            AddHandler tree.AfterSelect, Sub(s, e) c_picked = TryCast(e.Node.Tag, Servers.Server.EntryPoint)
            ' A double-click closes the dialog with OK only when a device node is selected.
            AddHandler tree.NodeMouseDoubleClick, Sub() If TypeOf tree.SelectedNode?.Tag Is Servers.Server.EntryPoint Then DialogResult = DialogResult.OK
        End Sub

        ''' <summary>Nothing when the user cancels or picks no device.</summary>
        Public Function SelectDevice(mode As Servers.Server.EntryPoint.PointMode) As Servers.Server.EntryPoint
            For Each s In Servers.Load()
                ' An unreachable server is still shown, with its error in the label and no devices
                ' under it.
                Dim n = tree.Nodes.Add(If(s.Error Is Nothing, s.Name, s.Name & " (" & s.Error & ")"))
                For Each p In s.Points.Where(Function(x) x.Fits(mode))
                    n.Nodes.Add(New TreeNode(p.Name & " [" & p.Kind & "]") With {.Tag = p})
                Next
                n.Expand()
            Next
            ' Cancelling or closing the dialog returns Nothing, even after a device was selected.
            If ShowDialog() <> DialogResult.OK Then Return Nothing
            Return c_picked
        End Function

        Public Function SelectPath(mode As Servers.Server.EntryPoint.PointMode) As String
            ' Nothing when no device was picked.
            Return SelectDevice(mode)?.Path
        End Function
    End Class
End Namespace
