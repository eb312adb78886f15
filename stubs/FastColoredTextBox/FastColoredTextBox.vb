' Stand-in for the FastColoredTextBox library, written for this project: only the members IntelliTool calls.
' A UserControl holding a RichTextBox and a painted gutter (line numbers, bookmarks). The document is kept
' here as a list of lines (the inner box holds it joined with vbLf), with its own undo stack, because under
' Mono the text boxes do not break lines on a lone vbCr, raise no Paint and undo unreliably.

Public Class FastColoredTextBox
    Inherits UserControl

    Private ReadOnly pLinhas As New List(Of String) From {""}
    Private ReadOnly pLinhasLeitura As IList(Of String) = pLinhas.AsReadOnly()
    Private ReadOnly pVisitas As New List(Of Line) From {New Line}
    Private ReadOnly pSelection As Range
    Private ReadOnly pBookmarks As Bookmarks
    Friend ReadOnly Caixa As New CaixaTexto
    Friend Documento As String = ""                ' pLinhas joined with vbLf, as in Caixa
    Private Quieto As Integer                      ' > 0 while this code drives Caixa itself
    Private ReadOnly Desfazer As New Stack(Of KeyValuePair(Of String, Integer))
    Private ReadOnly Refazer As New Stack(Of KeyValuePair(Of String, Integer))
    Private UltimaDigitacao As Date
    Private Agrupando As Boolean                   ' edits between InicioGrupo and FimGrupo undo together
    Private Relogio As System.Windows.Forms.Timer
    Private ReadOnly Trechos As New List(Of Trecho)   ' styled spans, in the order set; they follow edits
    Private ReadOnly Pintados As New List(Of Trecho)  ' the spans Caixa shows now
    Private ReadOnly Sujos As New List(Of Trecho)     ' parts of Caixa to repaint plain
    Private Agendado As Boolean
    Friend Menu As AutocompleteMenu
    Private pCurrentLineColor As Color = Color.Transparent

    Private Class Trecho
        Public Estilo As Style
        Public A, B As Integer

        Public Overrides Function Equals(obj As Object) As Boolean
            Dim t = TryCast(obj, Trecho)
            Return t IsNot Nothing AndAlso t.Estilo Is Estilo AndAlso t.A = A AndAlso t.B = B
        End Function

        Public Overrides Function GetHashCode() As Integer
            Return A * 31 + B
        End Function
    End Class

    Public Event SelectionChangedDelayed As EventHandler

    Public Property AutoIndent As Boolean = True
    Public Property AutoIndentChars As Boolean = True

    Public Sub New()
        pSelection = New Range(Me, Place.Empty, Place.Empty)
        pBookmarks = New Bookmarks(Me)
        With Caixa
            .Dono = Me
            .Dock = DockStyle.Fill
            .BorderStyle = BorderStyle.None
            .WordWrap = False
            .AcceptsTab = True
            .HideSelection = False
            .DetectUrls = False
            .Font = New Font(FontFamily.GenericMonospace, 9.75F)
        End With
        BackColor = Color.White
        Padding = New Padding(LarguraMargem(), 0, 0, 0)
        Controls.Add(Caixa)
        AddHandler Caixa.TextChanged, AddressOf Caixa_TextChanged
        AddHandler Caixa.SelectionChanged, AddressOf Caixa_SelectionChanged
        AddHandler Caixa.KeyUp, AddressOf Caixa_SelectionChanged
        AddHandler Caixa.MouseUp, AddressOf Caixa_SelectionChanged
        AddHandler Caixa.KeyDown, AddressOf Caixa_KeyDown
        AddHandler Caixa.MouseDown, Sub(s, e) OnMouseDown(New MouseEventArgs(e.Button, e.Clicks, e.X + Caixa.Left, e.Y + Caixa.Top, e.Delta))
        AddHandler Caixa.MouseEnter, Sub(s, e) OnMouseEnter(e)
        AddHandler Caixa.MouseLeave, Sub(s, e) OnMouseLeave(e)
        AddHandler Caixa.MouseMove, Sub(s, e) OnMouseMove(New MouseEventArgs(e.Button, e.Clicks, e.X + Caixa.Left, e.Y + Caixa.Top, e.Delta))
        AddHandler Caixa.MouseWheel, Sub(s, e) Invalidate()
        AddHandler Caixa.VScroll, Sub(s, e) Invalidate()
        AddHandler Caixa.HandleCreated, Sub(s, e) Agenda()
    End Sub

    ' ---- document ----

    ''' <summary>The whole document, lines joined with CRLF. Setting it replaces everything, as a new document.</summary>
    Public Overrides Property Text As String
        Get
            Return String.Join(vbCrLf, pLinhas)
        End Get
        Set(value As String)
            Edita(0, Documento.Length, If(value, ""))
            Desfazer.Clear()
            Selection.Start = Place.Empty
        End Set
    End Property

    Public ReadOnly Property Lines As IList(Of String)
        Get
            Return pLinhasLeitura
        End Get
    End Property

    Public ReadOnly Property LinesCount As Integer
        Get
            Return pLinhas.Count
        End Get
    End Property

    Default Public ReadOnly Property Item(iLine As Integer) As Line
        Get
            Return pVisitas(iLine)
        End Get
    End Property

    Public ReadOnly Property Selection As Range
        Get
            Return pSelection
        End Get
    End Property

    ''' <summary>The lines on screen (the whole document while the editor is not shown).</summary>
    Public ReadOnly Property VisibleRange As Range
        Get
            Dim ultima = New Place(pLinhas(pLinhas.Count - 1).Length, pLinhas.Count - 1)
            If Not Caixa.IsHandleCreated OrElse Not Visible Then Return New Range(Me, Place.Empty, ultima)
            Dim a = Posicao(Caixa.GetCharIndexFromPosition(New Point(0, 0)))
            Dim b = Posicao(Caixa.GetCharIndexFromPosition(New Point(0, Caixa.ClientSize.Height)))
            b = If(b.iLine + 1 < pLinhas.Count, New Place(pLinhas(b.iLine + 1).Length, b.iLine + 1), ultima)
            Return New Range(Me, New Place(0, a.iLine), b)
        End Get
    End Property

    Public ReadOnly Property Bookmarks As Bookmarks
        Get
            Return pBookmarks
        End Get
    End Property

    Public Property SelectedText As String
        Get
            Return Selection.Text
        End Get
        Set(value As String)
            InsertText(value)
        End Set
    End Property

    Public Property SelectionLength As Integer
        Get
            Return Indice(Selection.Fim) - Indice(Selection.Inicio)
        End Get
        Set(value As Integer)
            If value > 0 Then Selection.End = Posicao(Indice(Selection.Start) + value)
        End Set
    End Property

    Public Property CurrentLineColor As Color
        Get
            Return pCurrentLineColor
        End Get
        Set(value As Color)
            pCurrentLineColor = value
            Invalidate()
            Caixa.Invalidate()
        End Set
    End Property

    Public Property WordWrap As Boolean
        Get
            Return Caixa.WordWrap
        End Get
        Set(value As Boolean)
            Caixa.WordWrap = value
        End Set
    End Property

    ''' <summary>Inserts text at the caret, replacing the selection; vbCrLf, vbCr and vbLf each break a line.</summary>
    Public Sub InsertText(text As String)
        Dim a = Indice(Selection.Inicio)
        Edita(a, Indice(Selection.Fim) - a, text)
    End Sub

    Public Sub GoEnd()
        Selection.Start = New Place(pLinhas(pLinhas.Count - 1).Length, pLinhas.Count - 1)
    End Sub

    Public Sub DoSelectionVisible()
        Caixa.ScrollToCaret()
        Invalidate()
    End Sub

    Public Sub Undo()
        If Desfazer.Count = 0 Then Return
        Refazer.Push(Estado())
        Restaura(Desfazer.Pop())
    End Sub

    Public Sub Redo()
        If Refazer.Count = 0 Then Return
        Desfazer.Push(Estado())
        Restaura(Refazer.Pop())
    End Sub

    ''' <summary>Gives each selected line the indentation of the nearest non-blank line above it.</summary>
    Public Sub DoAutoIndent()
        Dim sel = Selection.Clone()
        Dim resto = pLinhas(sel.Start.iLine).Length - sel.Start.iChar   ' the caret keeps its distance from the line end
        Dim linhas As New List(Of String)(pLinhas)
        For i = Math.Max(1, sel.FromLine) To sel.ToLine
            Dim j = i - 1
            While j > 0 AndAlso linhas(j).Trim() = ""
                j -= 1
            End While
            Dim margem = linhas(j).Substring(0, linhas(j).Length - linhas(j).TrimStart().Length)
            If linhas(i).Trim() <> "" Then linhas(i) = margem & linhas(i).TrimStart()
        Next
        If linhas.SequenceEqual(pLinhas) Then Return
        Dim a = Indice(New Place(0, sel.FromLine)), b = Indice(New Place(pLinhas(sel.ToLine).Length, sel.ToLine))
        Edita(a, b - a, String.Join(vbLf, linhas.GetRange(sel.FromLine, sel.ToLine - sel.FromLine + 1)))
        Selection.Start = New Place(pLinhas(sel.Start.iLine).Length - resto, sel.Start.iLine)
    End Sub

    ' ---- places and char indexes in Documento ----

    Friend Function Indice(p As Place) As Integer
        Dim n = 0
        For i = 0 To Math.Min(p.iLine, pLinhas.Count) - 1
            n += pLinhas(i).Length + 1
        Next
        Return Math.Min(n + p.iChar, Documento.Length)
    End Function

    Friend Function Posicao(indice As Integer) As Place
        Dim i = 0
        indice = Math.Max(0, indice)
        While i < pLinhas.Count - 1 AndAlso indice > pLinhas(i).Length
            indice -= pLinhas(i).Length + 1
            i += 1
        End While
        Return New Place(Math.Min(indice, pLinhas(i).Length), i)
    End Function

    Friend Function Limita(p As Place) As Place
        Dim l = Math.Max(0, Math.Min(p.iLine, pLinhas.Count - 1))
        Return New Place(Math.Max(0, Math.Min(p.iChar, pLinhas(l).Length)), l)
    End Function

    ' ---- editing ----

    Private Function Estado() As KeyValuePair(Of String, Integer)
        Return New KeyValuePair(Of String, Integer)(Documento, Indice(Selection.Fim))
    End Function

    ' Replaces length chars at a with text, in Caixa and in the document.
    Private Sub Edita(a As Integer, length As Integer, text As String, Optional desfaz As Boolean = True)
        text = text.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf)
        If length = 0 AndAlso text = "" Then Return
        If desfaz AndAlso Not Agrupando Then Desfazer.Push(Estado())
        If desfaz Then Refazer.Clear()
        UltimaDigitacao = Date.MinValue
        Quieto += 1
        Caixa.Select(a, length)
        Caixa.SelectedText = text
        Quieto -= 1
        Atualiza(Documento.Substring(0, a) & text & Documento.Substring(a + length), a + text.Length)
        ' The inner box drops the colours of the text it replaced (and of the char before it, see Atualiza).
        Sujo(Math.Max(0, a - 1), a + text.Length)
    End Sub

    Friend Sub InicioGrupo()
        Desfazer.Push(Estado())
        Refazer.Clear()
        Agrupando = True
    End Sub

    Friend Sub FimGrupo()
        Agrupando = False
    End Sub

    ' Goes back to a kept state by replacing only the part that differs.
    Private Sub Restaura(estado As KeyValuePair(Of String, Integer))
        Dim p, q As Integer
        Compara(Documento, estado.Key, p, q)
        Edita(p, Documento.Length - p - q, estado.Key.Substring(p, estado.Key.Length - p - q), False)
        Selection.Start = Posicao(estado.Value)
    End Sub

    ' p and q: how many chars the two texts share at the start and at the end.
    Private Shared Sub Compara(velho As String, novo As String, ByRef p As Integer, ByRef q As Integer)
        Dim menor = Math.Min(velho.Length, novo.Length)
        p = 0
        q = 0
        While p < menor AndAlso velho(p) = novo(p)
            p += 1
        End While
        While q < menor - p AndAlso velho(velho.Length - 1 - q) = novo(novo.Length - 1 - q)
            q += 1
        End While
    End Sub

    ' Takes the new document: moves styled spans, bookmarks and line data past the changed part, then the caret.
    Private Sub Atualiza(novo As String, cursor As Integer)
        Dim p, q As Integer
        Compara(Documento, novo, p, q)
        Dim saiu = Documento.Length - p - q, entrou = novo.Length - p - q
        For Each lista In {Trechos, Pintados}
            For Each t In lista.ToArray()
                If t.A >= p + saiu Then
                    t.A += entrou - saiu
                    t.B += entrou - saiu
                ElseIf t.B > p Then
                    lista.Remove(t)
                    If lista Is Pintados Then Sujo(Math.Min(t.A, p), Math.Max(t.B + entrou - saiu, p + entrou))
                End If
            Next
        Next
        For Each t In Sujos
            If t.A >= p + saiu Then t.A += entrou - saiu : t.B += entrou - saiu
        Next
        ' Caixa gives inserted text the look of the text before it; at a line's end, the look of the last char but
        ' one, which that last char then takes too. Both are repainted (after the shift above).
        Sujo(Math.Max(0, p - 1), p + entrou)
        Dim linha = Conta(Documento, 0, p)
        Dim delta = Conta(novo, p, entrou) - Conta(Documento, p, saiu)
        Documento = novo
        pLinhas.Clear()
        pLinhas.AddRange(novo.Split(ChrW(10)))
        If delta > 0 Then
            pVisitas.InsertRange(linha + 1, Enumerable.Range(0, delta).Select(Function(i) New Line))
        ElseIf delta < 0 Then
            pVisitas.RemoveRange(linha + 1, -delta)
            pBookmarks.Lista.RemoveAll(Function(b) b.LineIndex > linha AndAlso b.LineIndex <= linha - delta)
        End If
        If delta <> 0 Then
            For Each b In pBookmarks.Lista
                If b.LineIndex > linha Then b.LineIndex += delta
            Next
            Padding = New Padding(LarguraMargem(), 0, 0, 0)
        End If
        pSelection.Start = Posicao(cursor)
        Invalidate()
        Agenda()
        OnTextChanged(EventArgs.Empty)
    End Sub

    Private Shared Function Conta(s As String, a As Integer, n As Integer) As Integer
        Dim c = 0
        For i = a To a + n - 1
            If s(i) = ChrW(10) Then c += 1
        Next
        Return c
    End Function

    ' The user typed into Caixa.
    Private Sub Caixa_TextChanged(sender As Object, e As EventArgs)
        If Quieto > 0 Then Return
        Dim novo = Caixa.Text.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf)
        If novo = Documento Then Return
        ' Characters typed in a row undo together.
        If novo.Length <> Documento.Length + 1 OrElse (Date.Now - UltimaDigitacao).TotalSeconds > 2 Then
            Desfazer.Push(Estado())
        End If
        Refazer.Clear()
        UltimaDigitacao = If(novo.Length = Documento.Length + 1, Date.Now, Date.MinValue)
        Atualiza(novo, Caixa.SelectionStart)
        If Menu IsNot Nothing Then Menu.Mostra()
    End Sub

    Private Sub Caixa_KeyDown(sender As Object, e As KeyEventArgs)
        If Menu IsNot Nothing AndAlso Menu.Tecla(e.KeyCode) Then
            e.Handled = True
            e.SuppressKeyPress = True
            Return
        End If
        OnKeyDown(e)
        If e.Handled Then Return
        If e.KeyCode = Keys.Enter AndAlso e.Modifiers = Keys.None Then
            ' Enter is inserted here so that it is one edit, carrying the line's indentation when AutoIndent is on.
            Dim s = pLinhas(Selection.Inicio.iLine)
            InsertText(vbLf & If(AutoIndent, s.Substring(0, s.Length - s.TrimStart().Length), ""))
            Caixa.ScrollToCaret()
            e.SuppressKeyPress = True
        End If
    End Sub

    ' ---- caret ----

    ' Pushes Selection to Caixa.
    Friend Sub SelecaoParaCaixa()
        Dim a = Indice(Selection.Inicio), b = Indice(Selection.Fim)
        Quieto += 1
        Caixa.Select(a, b - a)
        Quieto -= 1
        SelecaoMudou()
    End Sub

    Private Sub Caixa_SelectionChanged(sender As Object, e As EventArgs)
        If Quieto > 0 Then Return
        ' A click or Up/Down past the end of a line whose last format run is empty leaves Mono's caret after the
        ' line break: it draws and types at this line's end, yet reports the next line's start. It is put back
        ' on MouseUp/KeyUp, when the document has caught up with the box.
        Dim s = Caixa.SelectionStart
        If (TypeOf e Is MouseEventArgs OrElse TypeOf e Is KeyEventArgs) AndAlso Caixa.SelectionLength = 0 AndAlso
            Caixa.GetFirstCharIndexOfCurrentLine() < Indice(New Place(0, Posicao(s).iLine)) Then Caixa.Select(s - 1, 0)
        Dim a = Posicao(Caixa.SelectionStart), b = Posicao(Caixa.SelectionStart + Caixa.SelectionLength)
        If a.Equals(Selection.Inicio) AndAlso b.Equals(Selection.Fim) Then Return
        pSelection.Define(a, b)
        SelecaoMudou()
    End Sub

    Private Sub SelecaoMudou()
        If Relogio Is Nothing Then
            Relogio = New System.Windows.Forms.Timer With {.Interval = 100}
            AddHandler Relogio.Tick, Sub(s, e)
                                         Relogio.Stop()
                                         If Not IsDisposed Then RaiseEvent SelectionChangedDelayed(Me, EventArgs.Empty)
                                     End Sub
        End If
        Relogio.Stop()
        Relogio.Start()
        Invalidate()
        If pCurrentLineColor.A > 0 Then Caixa.Invalidate()
    End Sub

    ' The inner box does not take the editor's colours by itself.
    Protected Overrides Sub OnBackColorChanged(e As EventArgs)
        MyBase.OnBackColorChanged(e)
        Caixa.BackColor = BackColor
    End Sub

    Protected Overrides Sub OnForeColorChanged(e As EventArgs)
        MyBase.OnForeColorChanged(e)
        Caixa.ForeColor = ForeColor
        Sujo(0, Documento.Length)
        Agenda()
    End Sub

    Protected Overrides Sub OnGotFocus(e As EventArgs)
        MyBase.OnGotFocus(e)
        Caixa.Focus()
    End Sub

    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing AndAlso Relogio IsNot Nothing Then Relogio.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    ' ---- styles ----
    ' Set and cleared styles are only noted; Descarrega later repaints just what differs from what Caixa shows,
    ' because every Select costs Mono a walk through the document.

    Friend Sub AplicaEstilo(estilo As Style, a As Integer, b As Integer)
        If estilo Is Nothing OrElse b <= a Then Return
        Trechos.Add(New Trecho With {.Estilo = estilo, .A = a, .B = b})
        If estilo.Fundo.A > 0 Then Caixa.Invalidate()
        Agenda()
    End Sub

    Friend Sub LimpaEstilos(estilos() As Style, a As Integer, b As Integer)
        If estilos Is Nothing Then Return
        If Trechos.RemoveAll(Function(t) t.B > a AndAlso t.A < b AndAlso estilos.Contains(t.Estilo)) > 0 Then
            Caixa.Invalidate()
            Agenda()
        End If
    End Sub

    Private Sub Sujo(a As Integer, b As Integer)
        If b > a AndAlso Caixa.IsHandleCreated Then Sujos.Add(New Trecho With {.A = a, .B = b})
    End Sub

    Private Sub Agenda()
        If Agendado OrElse Not Caixa.IsHandleCreated Then Return
        Agendado = True
        Caixa.BeginInvoke(New MethodInvoker(AddressOf Descarrega))
    End Sub

    Private Sub Descarrega()
        Agendado = False
        ' Styles that only set a back colour leave Caixa alone (PintaFundos draws them).
        Dim queria = Trechos.Where(Function(t) t.Estilo.MudaTexto).ToList()
        Dim fica As New HashSet(Of Trecho)(queria), tinha As New HashSet(Of Trecho)(Pintados)
        Sujos.AddRange(Pintados.Where(Function(t) Not fica.Contains(t)))
        Dim novos = queria.Where(Function(t) Not tinha.Contains(t)).ToList()
        Pintados.Clear()
        Pintados.AddRange(queria.Select(Function(t) New Trecho With {.Estilo = t.Estilo, .A = t.A, .B = t.B}))
        If Sujos.Count = 0 AndAlso novos.Count = 0 Then Return
        Quieto += 1
        Dim s = Caixa.SelectionStart, n = Caixa.SelectionLength
        ' A new span is painted at once, unless it overlaps another: then it is repainted with its neighbours.
        For Each t In novos
            If queria.Exists(Function(o) o IsNot t AndAlso o.B > t.A AndAlso o.A < t.B) Then Sujos.Add(t) Else Pinta(t.Estilo, t.A, t.B)
        Next
        ' Parts to repaint plain, overlapping ones as one.
        Dim partes = Sujos.OrderBy(Function(t) t.A).ToList()
        Sujos.Clear()
        Dim i = 0
        While i < partes.Count
            Dim a = partes(i).A, b = partes(i).B
            While i + 1 < partes.Count AndAlso partes(i + 1).A <= b
                i += 1
                b = Math.Max(b, partes(i).B)
            End While
            b = Math.Min(b, Documento.Length)
            Pinta(Nothing, a, b)
            For Each t In Trechos
                If t.B > a AndAlso t.A < b AndAlso t.Estilo.MudaTexto Then Pinta(t.Estilo, Math.Max(a, t.A), Math.Min(b, t.B))
            Next
            i += 1
        End While
        Caixa.Select(s, n)
        Quieto -= 1
    End Sub

    ' Mono colours more than the caret's spot when a colour is set on an empty selection, hence b > a.
    Private Sub Pinta(estilo As Style, a As Integer, b As Integer)
        If b <= a Then Return
        Caixa.Select(a, b - a)
        If estilo Is Nothing Then
            Caixa.SelectionColor = Caixa.ForeColor
            Caixa.SelectionFont = Caixa.Font
        Else
            estilo.Aplica(Caixa)
        End If
    End Sub

    ' ---- back colours, drawn over Caixa (see CaixaTexto) ----

    Friend Sub PintaFundos(g As Graphics)
        If Not Caixa.IsHandleCreated Then Return
        Dim altura = Caixa.Font.Height
        If pCurrentLineColor.A > 0 Then
            Using pincel As New SolidBrush(Color.FromArgb(50, pCurrentLineColor))
                g.FillRectangle(pincel, 0, Caixa.GetPositionFromCharIndex(Indice(New Place(0, Selection.Start.iLine))).Y, Caixa.Width, altura)
            End Using
        End If
        Dim primeiro = Caixa.GetCharIndexFromPosition(New Point(0, 0))
        Dim ultima = Posicao(Caixa.GetCharIndexFromPosition(New Point(0, Caixa.ClientSize.Height))).iLine
        Dim ultimo = Indice(New Place(pLinhas(ultima).Length, ultima))
        For Each t In Trechos
            If t.Estilo.Fundo.A = 0 OrElse t.B <= primeiro OrElse t.A > ultimo Then Continue For
            Using pincel As New SolidBrush(Color.FromArgb(110, t.Estilo.Fundo))
                Dim a = t.A
                While a < t.B    ' one rectangle per line of the span
                    Dim p = Posicao(a)
                    Dim b = Math.Min(t.B, a + pLinhas(p.iLine).Length - p.iChar)
                    Dim x = Caixa.GetPositionFromCharIndex(a)
                    Dim largura = TextRenderer.MeasureText(g, Documento.Substring(a, b - a), Caixa.Font, New Size(Integer.MaxValue, altura), TextFormatFlags.NoPadding).Width
                    g.FillRectangle(pincel, x.X, x.Y, largura, altura)
                    a = b + 1
                End While
            End Using
        Next
    End Sub

    ' ---- gutter ----

    Private Function LarguraMargem() As Integer
        Return 20 + TextRenderer.MeasureText(CStr(pLinhas.Count), Caixa.Font).Width
    End Function

    ''' <summary>Draws the gutter: line numbers, a dot on bookmarked lines, the caret line in CurrentLineColor.</summary>
    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim g = e.Graphics
        Dim largura = Padding.Left
        g.FillRectangle(Brushes.WhiteSmoke, 0, 0, largura, Height)
        g.DrawLine(Pens.Silver, largura - 1, 0, largura - 1, Height)
        If pLinhas.Count = 0 OrElse Not Caixa.IsHandleCreated Then Return
        Dim altura = Caixa.Font.Height
        Dim primeira = Posicao(Caixa.GetCharIndexFromPosition(New Point(1, 1))).iLine
        Dim inicio = Indice(New Place(0, primeira))
        Dim marcadas As New HashSet(Of Integer)(pBookmarks.Lista.Select(Function(m) m.LineIndex))
        For i = primeira To pLinhas.Count - 1
            Dim y = Caixa.GetPositionFromCharIndex(inicio).Y + Caixa.Top
            If y > Height Then Exit For
            If i = Selection.Start.iLine AndAlso pCurrentLineColor.A > 0 Then
                Using pincel As New SolidBrush(pCurrentLineColor)
                    g.FillRectangle(pincel, 0, y, largura - 1, altura)
                End Using
            End If
            If marcadas.Contains(i) Then
                g.FillEllipse(Brushes.Firebrick, 2, y + (altura - 10) \ 2, 10, 10)
            End If
            TextRenderer.DrawText(g, CStr(i + 1), Caixa.Font, New Rectangle(0, y, largura - 3, altura), Color.Teal, TextFormatFlags.Right)
            inicio += pLinhas(i).Length + 1
        Next
    End Sub
End Class

' The inner box. Mono's RichTextBox neither draws a back colour nor keeps one to the selection, so back
' colours (styles, CurrentLineColor) are drawn over it after each paint.
Friend Class CaixaTexto
    Inherits RichTextBox
    Friend Dono As FastColoredTextBox

    Protected Overrides Sub WndProc(ByRef m As Message)
        MyBase.WndProc(m)
        If m.Msg = &HF AndAlso Dono IsNot Nothing Then
            Using g = CreateGraphics()
                Dono.PintaFundos(g)
            End Using
        End If
    End Sub

    ' Ctrl+Z and Ctrl+Y use the editor's undo: the box's own misbehaves under Mono.
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        If keyData = (Keys.Control Or Keys.Z) Then Dono.Undo() : Return True
        If keyData = (Keys.Control Or Keys.Y) Then Dono.Redo() : Return True
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function
End Class
