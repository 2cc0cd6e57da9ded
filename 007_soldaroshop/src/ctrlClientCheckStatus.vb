' Loads a client's check fields from the Clients table into a read-only ClientStatus and shows
' them as a label and icon. SetClient queries the database for a new ClientStatus on every call,
' then picks the text and image from the client's type, the exclusion flag and the problem flag.
' Status returns the most recently built object.
Imports soldaro.services

Public Class ClientStatus
    Private c_id As Integer = 0
    Private c_clCheckExclude As Boolean = False
    ''' <summary>
    ''' These defaults remain when no row is found: the id stays 0, the check date is the
    ''' construction time and the result is -1.
    ''' </summary>
    Private c_clChecked As Date = Now
    Private c_clCheckResult As Integer = -1
    Private c_clCheckProblem As Boolean = False
    Private Sub LoadInfo(ByVal reader As SessionReader)
        c_id = reader("clID")
        c_clChecked = reader("clChecked")
        c_clCheckExclude = reader("clCheckExclude")
        c_clCheckResult = reader("clCheckResult")
        c_clCheckProblem = reader("clCheckProblem")
    End Sub
    Public ReadOnly Property Client() As Integer
        Get
            Return c_id
        End Get
    End Property
    Public ReadOnly Property Exclude() As Boolean
        Get
            Return c_clCheckExclude
        End Get
    End Property
    Public ReadOnly Property IsProblem() As Boolean
        Get
            Return c_clCheckProblem
        End Get
    End Property
    Public ReadOnly Property CheckDate() As Date
        Get
            Return c_clChecked
        End Get
    End Property

    ''' <summary>
    ''' Результат проверки
    ''' </summary>
    ''' <value>ключ, совпадающий с ключем класса ContragentChecker</value>
    Public ReadOnly Property Result() As Integer
        Get
            Return c_clCheckResult
        End Get
    End Property
    Public ReadOnly Property Description() As String
        Get
            ' The text comes from ContragentChecker by the stored result key, so -1 is passed when
            ' nothing was loaded.
            Return ContragentChecker.GetDescription(c_clCheckResult)
        End Get
    End Property
    Public Sub Reload()
        ' Re-queries with the last loaded id; if no row is returned, the previous values remain.
        Reload(Me.c_id)
    End Sub
    Private Sub Reload(ByVal id As Integer)
        Dim reader As SessionReader = Program.Session.ExecuteReader("select clID, [clCheckExclude], [clChecked], [clCheckResult], [clCheckProblem] from [dbo].[Clients] where clID = " & id, False, Nothing)
        If reader.Read Then
            LoadInfo(reader)
        End If
        reader.Close()
    End Sub
    Sub New(ByVal id As Integer)
        Reload(id)
    End Sub
    ''' <summary>
    ''' Reads the current row of a reader that the caller has already advanced; the reader is
    ''' neither moved nor closed here.
    ''' </summary>
    Sub New(ByVal reader As SessionReader)
        LoadInfo(reader)
    End Sub
End Class

Public Class ctrlClientCheckStatus
    Private c_status As ClientStatus
    Public Sub SetClient(ByVal cl As Client)
        c_status = New ClientStatus(cl.ID)
        ' The tooltip is cleared on each call so that an earlier problem description does not
        ' linger.
        lblStatus.ToolTip = ""

        ' Only client types 2, 4 and 5 are checked; any other type shows the no-control OK
        ' whatever its flags. For checked types, exclusion takes precedence over the problem flag.
        If New Integer() {2, 4, 5}.Contains(cl.Type) Then
            If c_status.Exclude Then
                lblStatus.Text = "Исключен из проверок"
                picStatus.Image = My.Resources.Resources.bullet_yellow
            Else
                If c_status.IsProblem Then
                    lblStatus.Text = c_status.Description
                    lblStatus.ToolTip = lblStatus.Text
                    picStatus.Image = My.Resources.Resources.bullet_error
                Else
                    lblStatus.Text = "ОК"
                    picStatus.Image = My.Resources.Resources.bullet_valid_cent
                End If
            End If
        Else
            lblStatus.Text = "ОК (без контроля)"
            picStatus.Image = My.Resources.Resources.bullet_valid_cent
        End If
    End Sub
    Public ReadOnly Property Status() As ClientStatus
        Get
            Return c_status
        End Get
    End Property

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
