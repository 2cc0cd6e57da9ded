''' <summary>
''' A user control that lists tyre sizes from an XML element as clickable links and reports the
''' clicked size as numbers through TyreSelected. LoadXML builds the title from ancestor "name"
''' attributes, then fills the primary panel from tyres/primary and the extra panel from tyres/ext,
''' one link per child node. Every link shares DIA_LinkClicked, which uses Cut to split the link
''' text into width, height and rim. c_el keeps the last element loaded.
''' </summary>
Public Class ctrlTyreSpecification

    Private c_el As Xml.XmlElement

    Public Event TyreSelected(ByVal r As Double, ByVal w As Double, ByVal h As Double)

    Public Sub LoadXML(ByVal el As Xml.XmlElement)

        c_el = el
        With c_el

            ' The ancestors six, four and two levels up must all exist and be elements, or
            ' building the title throws.
            Me.lblTitle.Text = CType(.ParentNode.ParentNode.ParentNode.ParentNode.ParentNode.ParentNode, Xml.XmlElement).GetAttribute("name")
            Me.lblTitle.Text &= " / " & CType(.ParentNode.ParentNode.ParentNode.ParentNode, Xml.XmlElement).GetAttribute("name")
            Me.lblTitle.Text &= " / " & CType(.ParentNode.ParentNode, Xml.XmlElement).GetAttribute("name")
            Me.lblTitle.Text &= " / " & c_el.GetAttribute("name")

            Me.lblTitle.Text = Replace(Me.lblTitle.Text, vbNewLine, "")

            ' Both panels are emptied before the early exit, so an element without tyres/primary
            ' shows no links left from an earlier load.
            ClearLinks(Me.pnlPrimary)
            ClearLinks(Me.pnlEx)
            If el.Item("tyres") Is Nothing OrElse el.Item("tyres").Item("primary") Is Nothing Then Exit Sub
            Me.pnlPrimary.Controls.Clear()
            For Each node As Xml.XmlElement In el.Item("tyres").Item("primary").ChildNodes
                Dim lnk As New LinkLabel
                pnlPrimary.Controls.Add(lnk)
                With lnk
                    .Text = node.InnerText.Replace(vbNewLine, "")
                    .Dock = DockStyle.Top
                    .AutoSize = True
                    AddHandler .LinkClicked, AddressOf DIA_LinkClicked
                    ' BringToFront makes each new top-docked link dock below the earlier ones, so
                    ' the links keep the order of the XML.
                    .BringToFront()
                End With
            Next

            pnlEx.Controls.Clear()
            If el.Item("tyres").Item("ext") IsNot Nothing Then
            For Each node As Xml.XmlElement In el.Item("tyres").Item("ext").ChildNodes
                Dim lnk As New LinkLabel
                pnlEx.Controls.Add(lnk)
                With lnk
                    .Text = node.InnerText.Replace(vbNewLine, "")
                    .Dock = DockStyle.Top
                    .AutoSize = True
                    AddHandler .LinkClicked, AddressOf DIA_LinkClicked
                    .BringToFront()
                End With
            Next
            End If

        End With
    End Sub

    Private Sub ClearLinks(ByVal pnl As Control)
        For i As Integer = pnl.Controls.Count - 1 To 0 Step -1
            pnl.Controls(i).Dispose()
        Next
        pnl.Controls.Clear()
    End Sub

    Private Sub DIA_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)


        ' For "205/55 R16", the leading space gives W = 205 and H = 55, and the trailing space
        ' ends R at 16. Val yields 0 for any part that is missing.
        Dim W# = Val(Cut(" " & sender.Text, " ", "/"))
        Dim H# = Val(Cut(sender.Text, "/", " "))
        Dim R# = Val(Cut(sender.Text & " ", " R", " "))
        RaiseEvent TyreSelected(R, W, H)

    End Sub

    ''' <summary>
    ''' Returns the text between the first b and the next e. If b is not in src, returns an
    ''' empty string.
    ''' </summary>
    Private Function Cut(ByVal src$, ByVal b$, ByVal e$) As String
        Dim parts() As String = Split(src, b, 2)
        ' Split with a limit of 2 keeps everything after the first b together in parts(1).
        If parts.Length < 2 Then Return ""
        Return Split(parts(1), e, 2)(0)
    End Function

End Class
