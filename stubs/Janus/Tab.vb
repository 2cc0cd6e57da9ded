' Stand-in for Janus.Windows.UI.Tab (UITab, UITabPage): a tab control whose pages can be hidden.
Imports System.ComponentModel

Namespace Janus.Windows.UI.Tab
    Public Class UITab
        Inherits TabControl
        Implements ISupportInitialize

        Public Property FirstTabOffset As Integer

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class UITabPage
        Inherits TabPage

        Private _owner As TabControl
        Private _index As Integer

        ''' <summary>False takes the page's tab out of its tab control; True puts it back where it was.</summary>
        Public Property TabVisible As Boolean
            Get
                Return _owner Is Nothing
            End Get
            Set(value As Boolean)
                If Not value AndAlso _owner Is Nothing AndAlso TypeOf Parent Is TabControl Then
                    _owner = DirectCast(Parent, TabControl)
                    _index = _owner.TabPages.IndexOf(Me)
                    _owner.TabPages.Remove(Me)
                ElseIf value AndAlso _owner IsNot Nothing Then
                    _owner.TabPages.Insert(Math.Min(_index, _owner.TabPages.Count), Me)
                    _owner = Nothing
                End If
            End Set
        End Property
    End Class
End Namespace
