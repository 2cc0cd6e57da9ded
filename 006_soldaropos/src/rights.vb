''' <summary>
''' Builds a tree of right definitions and works out the value each right has for the current user.
''' A RightsDefinitions holds top-level groups. Each group holds nested groups and rights, and each
''' right may hold a list of selectable values. The Rights module registers one tree per module,
''' flattens every right into a collection keyed by right ID, and loads security groups from the
''' database. GetRight uses that collection and takes the current manager's own value, else the
''' current security group's value, else the right's default, so InitSecurity and registration must
''' run first.
''' </summary>
Public Class RightsDefinitions
    Private c_definitiongroups As New List(Of RightGroup)
    Private c_id As String = ""
    ''' <summary>
    ''' Set by RegisterModule to the module whose GetRightsDefinition produced this tree.
    ''' </summary>
    Public Property [Module] As classEmptyJournal
    Public Sub New(ByVal id As String)
        c_id = id
    End Sub

    Public ReadOnly Property Groups As List(Of RightGroup)
        Get
            Return c_definitiongroups
        End Get
    End Property

    ''' <summary>
    ''' Linear search of the top-level groups only, so nested groups are not searched. Returns the
    ''' first exact ID match, or Nothing.
    ''' </summary>
    Public ReadOnly Property Groups(ByVal id As String) As RightGroup
        Get
            For Each group As RightGroup In c_definitiongroups
                If (group.ID = id) Then Return group
            Next
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Returns the new group so the caller can go on adding rights and subgroups to it. IDs are not
    ''' checked for duplicates here, and only right IDs are checked later, in DumpRights.
    ''' </summary>
    Public Function AddGroup(ByVal id As String, ByVal title As String) As RightGroup
        Dim group As New RightGroup(id, title)
        c_definitiongroups.Add(group)
        Return group
    End Function

    Public Class RightGroup
        Private c_id As String
        Private c_description As String

        Private c_definitiongroups As New List(Of RightGroup)
        Private c_rights As New List(Of Right)

        Public Function AddGroup(ByVal id As String, ByVal title As String) As RightGroup
            Dim group As New RightGroup(id, title)
            c_definitiongroups.Add(group)
            Return group
        End Function

        Public ReadOnly Property Groups As List(Of RightGroup)
            Get
                Return c_definitiongroups
            End Get
        End Property

        Public Sub New(ByVal id As String, ByVal description As String)
            c_id = id : c_description = description
        End Sub

        Public ReadOnly Property ID As String
            Get
                Return c_id
            End Get
        End Property

        Public ReadOnly Property Title As String
            Get
                Return c_description
            End Get
        End Property

        Public ReadOnly Property Rights As List(Of Right)
            Get
                Return c_rights
            End Get
        End Property

        ''' <summary>
        ''' The default is a string, not a Boolean. GetRight returns it unchanged when neither the
        ''' manager nor the security group sets this right, so a right added without defaultvid
        ''' reads as "False".
        ''' </summary>
        Public Function AddRight(ByVal id As String, ByVal title As String, Optional ByVal defaultvid As String = "False") As Right
            Dim newRight As New Right(id, title, defaultvid)
            c_rights.Add(newRight)
            Return newRight
        End Function

        Public Class Right
            Private c_id As String
            Private c_description As String
            Private c_defaultid As String
            ''' <summary>
            ''' Stays Nothing until the first AddValue call, so Values returns Nothing, not an empty
            ''' list, for a right without values.
            ''' </summary>
            Private c_values As List(Of RightValue)
            Public Property AllowRequest As Boolean = False ' Показывать ли вариант изменения права в Функции по требованию на формах с ограниченностью доступа

            Public Sub New(ByVal id As String, ByVal title As String, ByVal defaultid As String)
                c_id = id
                c_description = title
                c_defaultid = defaultid
            End Sub

            Public ReadOnly Property ID As String
                Get
                    Return c_id
                End Get
            End Property

            Public ReadOnly Property Title As String
                Get
                    Return c_description
                End Get
            End Property

            Public ReadOnly Property DefaultID As String
                Get
                    Return c_defaultid
                End Get
            End Property

            Public ReadOnly Property Values As List(Of RightValue)
                Get
                    Return c_values
                End Get
            End Property

            Public Function AddValue(ByVal id As String, ByVal title As String) As RightValue
                If (c_values Is Nothing) Then c_values = New List(Of RightValue)
                Dim value As New RightValue(id, title, Nothing)
                c_values.Add(value)
                Return value
            End Function

            Public Function AddValue(ByVal id As String, ByVal title As String, ByVal value As Object) As RightValue
                If (c_values Is Nothing) Then c_values = New List(Of RightValue)
                Dim rvalue As New RightValue(id, title, value)
                c_values.Add(rvalue)
                Return rvalue
            End Function

            Public Class RightValue
                Private c_id As String
                Private c_title As String
                Private c_tag As Object

                ''' <summary>
                ''' Lists and combo boxes that display items through ToString show the value's
                ''' title.
                ''' </summary>
                Public Overrides Function ToString() As String
                    Return Title
                End Function

                Public Sub New(ByVal id As String, ByVal title As String, ByVal tag As Object)
                    c_id = id : c_title = title : c_tag = tag
                End Sub

                Public ReadOnly Property ID As String
                    Get
                        Return c_id
                    End Get
                End Property

                Public ReadOnly Property Title As String
                    Get
                        Return c_title
                    End Get
                End Property

                Public ReadOnly Property Tag As Object
                    Get
                        Return c_tag
                    End Get
                End Property
            End Class
        End Class

    End Class

End Class

Public Module Rights

    Private c_rights As New List(Of RightsDefinitions)
    ''' <summary>
    ''' Flat index of registered rights keyed by ID. The first Right seen for an ID stays, and later
    ''' ones with that ID are skipped. VB Collection keys compare case-insensitively.
    ''' </summary>
    Private c_rightdumped As New Collection
    Public Sub RegisterModule(ByVal m As classEmptyJournal)
        Dim r_def = m.GetRightsDefinition()
        ' A module that returns no definitions is neither listed nor indexed.
        If (r_def Is Nothing) Then Exit Sub
        r_def.[Module] = m
        c_rights.Add(r_def)
        ' True makes a duplicate ID show an error, but registration goes on and the earlier Right
        ' is kept.
        DumpRights(r_def, True)
    End Sub

    Public ReadOnly Property RightsDefinotions As List(Of RightsDefinitions)
        Get
            Return c_rights
        End Get
    End Property

    Public ReadOnly Property RightsDefinotionsDumped As Collection
        Get
            Return c_rightdumped
        End Get
    End Property

    Public Sub MergeRights(ByVal rd As RightsDefinitions)
        ' Indexes the rights without adding the tree to RightsDefinotions and without reporting
        ' duplicates, so IDs already present keep their first definition.
        DumpRights(rd, False)
    End Sub


    ''' <summary>
    ''' Depth-first walk: a group's own rights are indexed before its child groups, which decides
    ''' which Right wins when one ID appears at two levels.
    ''' </summary>
    Private Sub DumpRights(ByVal rd As RightsDefinitions.RightGroup, ByVal errduplicate As Boolean)
        For Each right As RightsDefinitions.RightGroup.Right In rd.Rights
            If (c_rightdumped.Contains(right.ID)) Then
                If errduplicate Then taa.ui.UI.Error("Дубликат субъекта безопасности: " & right.ID & ", срочно обратитесь к администратору.")
            Else
                c_rightdumped.Add(right, right.ID)
            End If
        Next

        For Each grp In rd.Groups
            DumpRights(grp, errduplicate)
        Next
    End Sub

    Private Sub DumpRights(ByVal rd As RightsDefinitions, ByVal errduplicate As Boolean)
        For Each grp In rd.Groups
            DumpRights(grp, errduplicate)
        Next
    End Sub

    Public Property CurrentSecurityGroupID As Integer

    Public ReadOnly Property CurrentSecurityGroup() As SecurityGroup
        Get
            ' Groups are keyed by the string form of their ID, so ID 3 looks up key "3". An
            ' unknown ID falls back to the group with key "0".
            If (c_securitygroups.Contains(CStr(CurrentSecurityGroupID))) Then Return c_securitygroups(CStr(CurrentSecurityGroupID))
            Return c_securitygroups(CStr(0))
        End Get
    End Property

    Public ReadOnly Property ls As List(Of RightsDefinitions)
        Get
            Return c_rights
        End Get
    End Property

    Private c_securitygroups As Collection
    Public ReadOnly Property SecurityGroups() As Collection
        Get
            Return c_securitygroups
        End Get
    End Property

    Public Sub InitSecurity()
        ' Runs only once, and later calls return at once. CurrentSecurityGroup needs the
        ' collection this creates.
        If (Not (c_securitygroups Is Nothing)) Then Exit Sub
        c_securitygroups = New Collection
        Program.Session.ExecuteReader("select * from [dbo].[SecurityGroups] order by [secTitle]",
                                      Sub(ByVal sqlRead As soldaro.services.Session.ReaderArgs)
                                          While sqlRead.Read()
                                              Dim pm = New SecurityGroup(sqlRead)
                                              ' Keyed by pm.ID to match the CStr lookup in
                                              ' CurrentSecurityGroup. The secTitle order only sets
                                              ' the iteration order of SecurityGroups.
                                              c_securitygroups.Add(pm, pm.ID)
                                          End While
                                      End Sub)
    End Sub

    ''' <summary>
    ''' Example: right "x" is defined with default "False", the manager has no rights element, and
    ''' the group's data holds x = "True", so the result is "True". An ID that was never registered
    ''' throws instead of falling back to a default.
    ''' </summary>
    Public Function GetRight(ByVal id As String) As String
        If (c_rightdumped.Contains(id)) Then
            If (Not (ManagersService.CurrentManager.Ex("data")("rights") Is Nothing)) AndAlso Not (ManagersService.CurrentManager.Ex("data")("rights")(id) Is Nothing) Then
                Return ManagersService.CurrentManager.Ex("data")("rights")(id).InnerText
            Else
                Dim right As RightsDefinitions.RightGroup.Right = CType(c_rightdumped(id), RightsDefinitions.RightGroup.Right)
                If (CurrentSecurityGroup.Definition("data")(id) Is Nothing) Then
                    Return right.DefaultID
                Else
                    Return CurrentSecurityGroup.Definition("data")(id).InnerText
                End If
            End If
        Else
            Throw New Exception("Отсутствует определение права: " & id)
        End If
    End Function

    ''' <summary>
    ''' Gets the value the same way as the one-argument overload, then checks it against need.
    ''' Example: need {"True"} with actual "False" shows frmRightsRefresh with the reason. If
    ''' RightRequest returns True the result is need(0); otherwise "False" comes back.
    ''' </summary>
    Public Function GetRight(ByVal id As String, ByVal need As String(), ByVal reason As String) As String
        Dim ValueActual As String = ""

        If (c_rightdumped.Contains(id)) Then
            If (Not (ManagersService.CurrentManager.Ex("data")("rights") Is Nothing)) AndAlso Not (ManagersService.CurrentManager.Ex("data")("rights")(id) Is Nothing) Then
                ValueActual = ManagersService.CurrentManager.Ex("data")("rights")(id).InnerText
            Else
                Dim right As RightsDefinitions.RightGroup.Right = CType(c_rightdumped(id), RightsDefinitions.RightGroup.Right)
                If (CurrentSecurityGroup.Definition("data")(id) Is Nothing) Then
                    ValueActual = right.DefaultID
                Else
                    ValueActual = CurrentSecurityGroup.Definition("data")(id).InnerText
                End If
            End If
        Else
            Throw New Exception("Отсутствует определение права: " & id)
        End If

        If need.Contains(ValueActual) Then Return ValueActual
        Dim f As New frmRightsRefresh
        If f.RightRequest(id, need, reason, ValueActual) Then
            ' The first entry of need is returned whatever the actual value was, so put the
            ' preferred value first.
            Return need(0)
        End If

        Return ValueActual
    End Function

End Module
