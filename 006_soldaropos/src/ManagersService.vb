''' <summary>
''' Caches the manager list and the division role assignments from the database and answers lookups
''' against them. The Managers getter loads both lists on first use, and every other member goes
''' through it, so the role list stays empty until Managers has been read. Managers are keyed by
''' lowercased UID. CurrentManager matches that key against the login name, and GetManagerAppRole
''' matches it against each role row's manager string.
''' </summary>
Public Module ManagersService
    Private c_managers As Collection
    Private c_devroles As New List(Of DevisionRoleItem)
    Public ReadOnly Property Managers As Collection
        Get
            ' Both lists are built in locals and stored only after both reads finish, so a failed
            ' read leaves c_managers as Nothing and the next call loads again.
            If c_managers Is Nothing Then
                Dim mgrs As New Collection

                Dim c As SessionReader = Program.Session.ExecuteReader("select * from Managers where [mngUID] <> '' order by mngName", False, Nothing)
                Try
                    While c.Read
                        Dim m As New Manager(c)
                        ' A second manager with the same lowercased UID makes Add raise an error,
                        ' because Collection keys must be unique.
                        mgrs.Add(m, m.UID.ToLower)
                    End While
                Finally
                    c.Close()
                End Try

                Dim roles As New List(Of DevisionRoleItem)
                c = Program.Session.ExecuteReader("select [devmDeivision], [devmManager], [devmRole], [devmBegins], [devmEnds] from [dbo].[DevisionManagers]", False, Nothing)
                Try
                    While c.Read
                        roles.Add(New DevisionRoleItem(c))
                    End While
                Finally
                    c.Close()
                End Try
                c_devroles = roles
                c_managers = mgrs
            End If
            Return c_managers
        End Get
    End Property
    ''' <summary>
    ''' Returns the first holder of the role in the division whose period covers day, with both ends
    ''' inclusive, or Nothing. Only the Managers getter fills c_devroles, so Managers is read first.
    ''' </summary>
    Public Function GetManagerAppRole(ByVal dev As Int32, ByVal role As Int32, ByVal day As Date) As Manager
        Dim m As Manager = Nothing
        Dim mgrs As Collection = Managers
        ' Strips the time part. Comparing the stripped value against Ends lets a period ending on
        ' 15 March still cover 15 March 14:30, while Begins is compared with the full day value.
        Dim d As Date = CDate(day.ToShortDateString)
        For Each mi As DevisionRoleItem In c_devroles.Where(Function(x) x.Devision = dev And x.Role = role And day >= x.Begins And d <= x.Ends)
            m = CType(mgrs(mi.Manager), Manager)
            Exit For
        Next
        Return m
    End Function
    Public Function ManagerByID(ByVal id As Int32) As Manager
        ' Scans in name order and returns the first manager with this ID, or Nothing when there is
        ' none.
        For Each m As Manager In Managers
            If m.ID = id Then Return m
        Next
        Return Nothing
    End Function
    Public ReadOnly Property CurrentManager As Manager
        Get
            If Program.Session Is Nothing Then Return Nothing
            If Program.Session.CurrentLogin Is Nothing Then Return Nothing
            ' The login is lowercased to match the keys built by the Managers getter; a login with
            ' no manager record gives Nothing.
            If Managers.Contains(Program.Session.CurrentLogin.Login.ToLower) Then
                Return CType(Managers(Program.Session.CurrentLogin.Login.ToLower), Manager)
            Else
                Return Nothing
            End If
        End Get
    End Property
    Private Class DevisionRoleItem
        Public Devision As Int32
        Public Manager As String
        Public Role As Int32
        Public Begins, Ends As Date
        Public Sub New(ByVal reader As SessionReader)
            Devision = CInt(reader!devmDeivision)
            Manager = CStr(reader!devmManager)
            Role = CInt(reader!devmRole)
            Begins = CDate(reader!devmBegins)
            Ends = CDate(reader!devmEnds)
        End Sub
    End Class
End Module
