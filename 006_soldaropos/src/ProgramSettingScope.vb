' Defines setting scopes that each supply an ID, a name, an editor control and a save routine for
' that control. The shared Settings list is built from plugins of this type, sorted by Name, and
' cached for later reads.
Imports System.Windows.Forms
Imports soldaro.services

Public MustInherit Class ProgramSettingScope
    Public Property Childs As List(Of ProgramSettingScope)
               
    ''' <summary>
    ''' Childs starts empty, so subclasses can add to it without a null check.
    ''' </summary>
    Protected Sub New()
        Childs = New List(Of ProgramSettingScope)
    End Sub
    
    Public MustOverride ReadOnly Property ID As String
    Public MustOverride ReadOnly Property Name As String
    Public MustOverride Function GetEditor () As Windows.Forms.Control
    Public MustOverride Function SaveEditor (control As Windows.Forms.Control) As Boolean

    Private Shared c_settings As List(Of ProgramSettingScope)
    
    Public Shared ReadOnly Property Settings As List(Of ProgramSettingScope)
        Get
            ' The list is built only on the first read, and every later read returns the same
            ' instance.
            If c_settings Is Nothing Then
                c_settings = New List(Of ProgramSettingScope)
                ' Each plugin found for this type is cast to a scope.
                For Each scope As ProgramSettingScope In Plugin.GetPluginsByType(GetType(ProgramSettingScope)).Cast(Of Object).Select(Function(ssi) CType(ssi, ProgramSettingScope)).OrderBy(Function(ssi) ssi.Name)
                    c_settings.Add(scope)
                Next
            End If
            Return c_settings
        End Get
    End Property


End Class 
