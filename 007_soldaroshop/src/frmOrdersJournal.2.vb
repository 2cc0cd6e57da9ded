' Part of the orders journal form: it holds the row-filter strings, a loading flag, an override
' string, bullet images and an organisation-id string, and builds the form and releases its
' components.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository

Imports System.Drawing.Printing

Imports soldaro.store
Imports soldaro.images.client

Partial Public Class frmOrdersJournal
    Inherits DevExpress.XtraEditors.XtraForm

    'Является обязательной для конструктора форм Windows Forms

    Private ReadOnly c_filter() As String = {
            "",
            "",
            "",
            "",
            "",
            "",
            "",
            "",
            "",
            "",
            "",
            "",
            "",
            "ordDeleted is null",
            ""
            }
    Dim c_loading As Boolean = True
    Dim c_override As String = ""

    ''' <summary>
    ''' Each bullet image is read from the project resources once, when the form instance is
    ''' created.
    ''' </summary>
    Private ReadOnly state_red As Image = My.Resources.bullet_red
    Private ReadOnly state_yellow As Image = My.Resources.bullet_yellow
    Private ReadOnly state_green As Image = My.Resources.bullet_green


    Private all_org_ids = ""

    ''' <summary>
    ''' InitializeComponent runs first so the designer-built controls exist before anything else
    ''' touches them.
    ''' </summary>
    Public Sub New()

        InitializeComponent()

    End Sub

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base form is disposed even if releasing the components container
        ' throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
