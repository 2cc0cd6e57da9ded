' Registers the bonus program with the host as a journal that has the fixed ID "cards" and is
' always enabled, and supplies its rights tree. GetRightsDefinition builds the tree, keeps it in
' c_rights and returns it. OnConnect hooks RightsEx to user sign-in, and RightsEx merges that
' stored tree into Rights. GetRightsDefinition therefore has to run before the first sign-in, so
' that c_rights is already set when RightsEx merges it.
Imports soldaro.services

Public Class CardsConnector
    Inherits classEmptyJournal

    Public Overrides ReadOnly Property ID As String
        Get
            Return "cards"
        End Get
    End Property

    Public Overrides ReadOnly Property IsEnabled As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Бонусная программа"
        End Get
    End Property

    Private c_rights As RightsDefinitions

    ''' <summary>
    ''' Once set, this makes every later sign-in return at once, so the rights are merged only on
    ''' the first one.
    ''' </summary>
    Private c_ex As Boolean = False
    Private Sub RightsEx()
        If c_ex = True Then Exit Sub
        c_ex = True

        Rights.MergeRights(c_rights)
    End Sub

    ''' <summary>
    ''' Each call replaces c_rights with a fresh tree. The tree that exists at the first sign-in is
    ''' the one RightsEx merges.
    ''' </summary>
    Public Overrides Function GetRightsDefinition() As RightsDefinitions
        c_rights = New RightsDefinitions(ID)
        With c_rights
            With .AddGroup("bon_main", "Общее")
                .AddRight("bon_settings", "Настройка бонусной программы", "False")
                .AddRight("bon_cards", "Журнал бонусных карт", "False")
                .AddRight("skip_phonecheck", "Без проверки номера телефона", "False")
            End With
            With .AddGroup("bon_ops", "Операции по картам")
                .AddRight("bon_access", "Журнал операций", "False")
                .AddRight("bon_operlavel", "Полный журнал операций", "False")
                .AddRight("bon_opsunaccept", "Снятие с проведения операций", "False")
                .AddRight("bon_delete", "Удаление опреаций", "False")

                With .AddGroup("bon_opscreare", "Создание операций")
                    ' Adds one creation right per operation type, keyed "bon_cop" plus the type ID
                    ' (ID 3 gives "bon_cop3"). Like every right in this tree, it defaults to
                    ' "False".
                    For Each op As CardOperation In CardOperation.Types
                        .AddRight("bon_cop" & op.ID, op.Name, "False")
                    Next
                End With
            End With
            With .AddGroup("bon_add", "Начисление бонусов")
            End With
        End With

        Return c_rights
    End Function

    ''' <summary>
    ''' The handler stays attached for the connector's lifetime, and c_ex keeps the repeated
    ''' sign-ins harmless.
    ''' </summary>
    Public Overrides Sub OnConnect()
        AddHandler GlobalAutentification.UserIn, AddressOf RightsEx
    End Sub
End Class
