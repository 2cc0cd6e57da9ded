' A dialog for trimming an item name word by word, with an option to drop the article. FixArtName
' splits the name into Word records, lists each non-empty word as a checked item, shows the dialog
' modally and returns whether it closed with OK. FixedArt and FixedName then give the result.
' Unchecking an item clears its Word's use flag, and GetResult rebuilds the name from the words
' still in use. Each rebuilt word is preceded by its divider.
Imports lordetra.ui

Public Class frmGoodTypeDummyDrop

    ''' <summary>
    ''' One token of the name: its text, the break character that came before it, its 1-based start
    ''' position, and whether it is kept.
    ''' </summary>
    Private Class Word
        Public Sub New()
            divider = ""
            use = True
        End Sub

        Public begin As Integer

        Public word As String = ""

        Public divider As String = ""

        Public use As Boolean = True

        Public Overrides Function ToString() As String
            Return word
        End Function
    End Class

    Private c_art As String
    Private c_name As String
    Private c_loading As Boolean = True
    Private c_dict As List(Of Word)

    Public Function FixArtName(ByRef art As String, ByRef name As String) As Boolean
        c_art = art
        c_name = name

        c_dict = Explode(c_name)
        lblresult.Text = c_name
        Label4.Text = c_art


        ' Cleared only after Explode has checked every item, so the check handler ignores those
        ' initial events.
        c_loading = False
        Return Me.ShowDialog(pos.Program.PrimaryWindow) = Windows.Forms.DialogResult.OK
    End Function

    ''' <summary>
    ''' True when a non-empty word follows pos, so empty tokens near the end add nothing.
    ''' </summary>
    Private Function HaveWords(ByVal list As List(Of Word), pos As Integer) As Boolean
        For i As Integer = pos + 1 To list.Count - 1
            If list(i).word <> "" Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Searches back from pos for the nearest non-empty word whose predecessor is used, and returns
    ''' that word's divider. Position 0 never gets one.
    ''' </summary>
    Private Function GetDevider(ByVal list As List(Of Word), pos As Integer) As String
        If pos = 0 Then
            Return ""
        End If
        For i As Integer = pos To 1 Step -1
            If list(i - 1).use And list(i).word <> "" Then
                Return list(i).divider
            End If
        Next
        Return ""
    End Function

    Private Function GetResult() As String

        Dim res As New List(Of Word)

        Dim ifempty As Boolean = False

        ' Keeps the used tokens but lets only one empty token through in a row, so removed words
        ' leave no stacked dividers.
        For Each itm As Word In c_dict
            If itm.use And Not (ifempty And itm.word = "") Then
                ifempty = (itm.word = "")
                res.Add(itm)
            End If
        Next

        Dim result As String = ""

        ' Example: "a ,b" gives "a", an empty token with divider " ", and "b" with divider ",".
        ' The empty token adds nothing, because GetDevider finds no non-empty word at position 1,
        ' and "b" adds ",b", so the result is "a,b".
        For i As Integer = 0 To res.Count - 1
            Dim itm As Word = res(i)
            If itm.word <> "" Or HaveWords(res, i) Then
                result &= GetDevider(res, i) & itm.word
            End If
        Next

        If result <> "" Then
            ' Upper-cases only the first character; Mid counts from 1.
            result = Mid(result, 1, 1).ToUpper & Mid(result, 2)
        End If

        Return result
    End Function

    Private Function Explode(ByVal sent As String) As List(Of Word)
        ' Each double-space pass roughly halves a run of spaces, so three passes reduce runs of up
        ' to eight spaces to one.
        sent = Replace(sent, ", ", ",")
        sent = Replace(sent, "  ", " ")
        sent = Replace(sent, "  ", " ")
        sent = Replace(sent, "  ", " ")

        Dim result As New List(Of Word)

        Dim current_item As Word = Nothing

        Dim breaks() As String = {" ", ","}
        For i As Integer = 1 To sent.Length
            Dim array_item As String = Mid(sent, i, 1)
            ' A break character starts a new token and becomes its divider. The first character of
            ' the string starts a token as word text instead.
            If breaks.Contains(array_item) OrElse current_item Is Nothing Then
                current_item = New Word
                If i > 1 Then
                    current_item.divider = array_item
                Else
                    current_item.word = array_item
                End If
                current_item.begin = i
                result.Add(current_item)
            Else
                current_item.word &= array_item
            End If
        Next

        For Each itm As Word In result
            If itm.word <> "" Then
                ' The Tag links the list item to its Word, which the check handler updates.
                Dim a = lstItems.Items.Add(itm.word)
                a.Tag = itm
                a.Checked = True
            End If
        Next

        Return result
    End Function

    Private Sub lstItems_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles lstItems.ItemChecked
        ' Explode checks every item while loading, which raises this event; this guard skips
        ' the update until loading is done.
        If c_loading Then
            Return
        End If
        Dim itm As Word = e.Item.Tag
        ' The flag is read from the item, so repeated events for one check change keep it
        ' right.
        itm.use = e.Item.Checked
        lblresult.Text = GetResult()
    End Sub

    Public ReadOnly Property FixedArt() As String
        Get
            ' Checking "no article" yields an empty article and leaves c_art unchanged.
            Return If(chkNoArt.Checked, "", c_art)
        End Get
    End Property

    Public ReadOnly Property FixedName() As String
        Get
            Return GetResult()
        End Get
    End Property

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' OK is refused while the rebuilt name is empty, so FixedName is never empty after an OK
        ' result.
        If GetResult() = "" Then
            UI.Warning("Не определено наименование товара", Nothing)
            Exit Sub
        End If

        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub

    Private Sub chkNoArt_CheckedChanged(sender As Object, e As EventArgs) Handles chkNoArt.CheckedChanged
        Label4.Text = If(chkNoArt.Checked, "Без артикула", c_art)
    End Sub
End Class
