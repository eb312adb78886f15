' Stand-in for the FastColoredTextBox library, written for this project: the autocomplete menu and items,
' only the members IntelliTool calls.

Public Enum CompareResult
    Hidden = 0
    Visible
    VisibleAndSelected
End Enum

Public Class SelectedEventArgs
    Inherits EventArgs
End Class

''' <summary>The items offered by a menu.</summary>
Public Class AutocompleteListView
    Private ReadOnly Menu As AutocompleteMenu
    Friend Itens As New List(Of AutocompleteItem)

    Friend Sub New(menu As AutocompleteMenu)
        Me.Menu = menu
    End Sub

    Public Sub SetAutocompleteItems(items As IEnumerable(Of AutocompleteItem))
        Itens = New List(Of AutocompleteItem)(items)
        For Each i In Itens
            i.Parent = Menu
        Next
    End Sub
End Class

''' <summary>
''' While the user types in its editor, lists the items whose Compare(fragment) is not Hidden; Enter, Tab or a
''' click replaces the fragment with the item's GetTextForReplace, then calls its OnSelected.
''' </summary>
Public Class AutocompleteMenu
    Private ReadOnly tb As FastColoredTextBox
    Private ReadOnly pItems As AutocompleteListView
    Private ReadOnly pFragment As Range
    Friend ReadOnly Lista As New ListBox
    Private ReadOnly Dica As New ToolTip

    Public Sub New(tb As FastColoredTextBox)
        Me.tb = tb
        If tb.Menu IsNot Nothing Then tb.Controls.Remove(tb.Menu.Lista)   ' a new menu replaces the editor's old one
        pItems = New AutocompleteListView(Me)
        pFragment = New Range(tb, Place.Empty, Place.Empty)
        tb.Menu = Me
        With Lista
            .Visible = False
            .Width = 220
            .Font = tb.Caixa.Font
            .TabStop = False
        End With
        tb.Controls.Add(Lista)
        AddHandler Lista.MouseClick, Sub(s, e) Escolhe()
        AddHandler Lista.SelectedIndexChanged, Sub(s, e) If Lista.SelectedItem IsNot Nothing Then Dica.SetToolTip(Lista, Lista.SelectedItem.ToolTipTitle)
        AddHandler tb.Caixa.MouseDown, Sub(s, e) Esconde()
    End Sub

    ''' <summary>Whether Tab, like Enter, takes the selected item.</summary>
    Public Property AllowTabKey As Boolean = True

    Public ReadOnly Property Fragment As Range
        Get
            Return pFragment
        End Get
    End Property

    Public ReadOnly Property Items As AutocompleteListView
        Get
            Return pItems
        End Get
    End Property

    ' Called after the user typed: the fragment is the run of word characters and dots left of the caret.
    Friend Sub Mostra()
        Dim p = tb.Selection.Start
        Dim s = tb.Lines(p.iLine)
        Dim a = p.iChar
        While a > 0 AndAlso (Char.IsLetterOrDigit(s(a - 1)) OrElse s(a - 1) = "_"c OrElse s(a - 1) = "."c)
            a -= 1
        End While
        If Not tb.Selection.IsEmpty OrElse p.iChar - a < 2 Then Esconde() : Return
        pFragment.Define(New Place(a, p.iLine), p)
        Dim texto = s.Substring(a, p.iChar - a)
        Lista.BeginUpdate()
        Lista.Items.Clear()
        Dim marcado = 0
        For Each i In pItems.Itens
            Dim r = i.Compare(texto)
            If r = CompareResult.VisibleAndSelected AndAlso marcado = 0 Then marcado = Lista.Items.Count
            If r <> CompareResult.Hidden Then Lista.Items.Add(i)
        Next
        Lista.EndUpdate()
        If Lista.Items.Count = 0 Then Esconde() : Return
        Lista.SelectedIndex = marcado
        Lista.Height = Math.Min(Lista.Items.Count, 8) * Lista.ItemHeight + 6
        Dim pos = tb.Caixa.GetPositionFromCharIndex(tb.Indice(pFragment.Start))
        Dim y = pos.Y + tb.Caixa.Top + tb.Caixa.Font.Height + 2
        If y + Lista.Height > tb.ClientSize.Height Then y = Math.Max(0, pos.Y + tb.Caixa.Top - Lista.Height)
        Lista.Location = New Point(Math.Min(pos.X + tb.Caixa.Left, Math.Max(0, tb.ClientSize.Width - Lista.Width)), y)
        Lista.Visible = True
        Lista.BringToFront()
    End Sub

    Private Sub Esconde()
        Lista.Visible = False
    End Sub

    ' Keys pressed in the editor while the list is open; True when the list used the key.
    Friend Function Tecla(k As Keys) As Boolean
        If Not Lista.Visible Then Return False
        Select Case k
            Case Keys.Down
                Lista.SelectedIndex = Math.Min(Lista.SelectedIndex + 1, Lista.Items.Count - 1)
            Case Keys.Up
                Lista.SelectedIndex = Math.Max(Lista.SelectedIndex - 1, 0)
            Case Keys.Enter
                Escolhe()
            Case Keys.Tab
                If Not AllowTabKey Then Esconde() : Return False
                Escolhe()
            Case Keys.Escape
                Esconde()
            Case Else
                Return False
        End Select
        Return True
    End Function

    Private Sub Escolhe()
        Dim item As AutocompleteItem = Lista.SelectedItem
        Esconde()
        If item Is Nothing Then Return
        tb.InicioGrupo()
        Try
            Dim texto = item.GetTextForReplace()
            tb.Selection.Start = pFragment.Start
            tb.Selection.End = pFragment.End
            tb.InsertText(texto)
            item.OnSelected(Me, New SelectedEventArgs)
        Finally
            tb.FimGrupo()
        End Try
        tb.Caixa.Focus()
    End Sub
End Class

''' <summary>An item offered when its text starts with the typed fragment.</summary>
Public Class AutocompleteItem
    Public Text As String
    Private pParent As AutocompleteMenu
    Private pToolTipTitle As String

    Public Sub New()
        Me.New("")
    End Sub

    Public Sub New(text As String)
        Me.Text = text
    End Sub

    Public Property Parent As AutocompleteMenu
        Get
            Return pParent
        End Get
        Friend Set(value As AutocompleteMenu)
            pParent = value
        End Set
    End Property

    Public Overridable Function Compare(fragmentText As String) As CompareResult
        If Text.StartsWith(fragmentText, StringComparison.OrdinalIgnoreCase) AndAlso Text <> fragmentText Then Return CompareResult.Visible
        Return CompareResult.Hidden
    End Function

    Public Overridable Function GetTextForReplace() As String
        Return Text
    End Function

    Public Overridable Sub OnSelected(popupMenu As AutocompleteMenu, e As SelectedEventArgs)
    End Sub

    Public Overridable Property ToolTipTitle As String
        Get
            Return pToolTipTitle
        End Get
        Set(value As String)
            pToolTipTitle = value
        End Set
    End Property

    Public Overrides Function ToString() As String
        Return Text
    End Function
End Class

''' <summary>A block of code; "^" marks where the caret goes after it is inserted.</summary>
Public Class SnippetAutocompleteItem
    Inherits AutocompleteItem

    Public Sub New(snippet As String)
        MyBase.New(snippet)
    End Sub

    Public Overrides Sub OnSelected(popupMenu As AutocompleteMenu, e As SelectedEventArgs)
        Dim tb = popupMenu.Fragment.tb
        Dim inicio = popupMenu.Fragment.Start
        Dim fim = tb.Selection.Start.iLine
        ' The snippet's further lines follow the first line's indentation.
        If tb.AutoIndent AndAlso fim > inicio.iLine Then
            tb.Selection.Start = New Place(0, inicio.iLine + 1)
            tb.Selection.End = New Place(0, fim)
            tb.DoAutoIndent()
        End If
        Dim a = tb.Indice(inicio)
        Dim k = tb.Documento.IndexOf("^"c, a, tb.Indice(New Place(tb.Lines(fim).Length, fim)) - a)
        If k >= 0 Then
            tb.Selection.Start = tb.Posicao(k)
            tb.Selection.End = tb.Posicao(k + 1)
            tb.InsertText("")
        End If
    End Sub

    Public Overrides Function ToString() As String
        Return Text.Replace("^", "").Replace(vbLf, " ").Trim()
    End Function
End Class
