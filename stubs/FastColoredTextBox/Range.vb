' Stand-in for the FastColoredTextBox library, written for this project: Place, Range, Line, Bookmarks and
' styles, only the members IntelliTool calls.

''' <summary>A position: column iChar of line iLine, both 0-based.</summary>
Public Structure Place
    Public iChar As Integer
    Public iLine As Integer

    Public Shared ReadOnly Empty As New Place(0, 0)

    Public Sub New(iChar As Integer, iLine As Integer)
        Me.iChar = iChar
        Me.iLine = iLine
    End Sub

    Friend Shared Function Menor(a As Place, b As Place) As Boolean
        Return a.iLine < b.iLine OrElse (a.iLine = b.iLine AndAlso a.iChar < b.iChar)
    End Function

    Public Overrides Function ToString() As String
        Return "(" & iChar & "," & iLine & ")"
    End Function
End Structure

''' <summary>A span of an editor's text. The editor's own Selection moves the caret when set.</summary>
Public Class Range
    Public ReadOnly tb As FastColoredTextBox
    Private pStart, pEnd As Place

    Public Sub New(tb As FastColoredTextBox, start As Place, [end] As Place)
        Me.tb = tb
        pStart = start
        pEnd = [end]
    End Sub

    ''' <summary>Setting Start collapses the range onto it.</summary>
    Public Property Start As Place
        Get
            Return pStart
        End Get
        Set(value As Place)
            pStart = tb.Limita(value)
            pEnd = pStart
            If Me Is tb.Selection Then tb.SelecaoParaCaixa()
        End Set
    End Property

    Public Property [End] As Place
        Get
            Return pEnd
        End Get
        Set(value As Place)
            pEnd = tb.Limita(value)
            If Me Is tb.Selection Then tb.SelecaoParaCaixa()
        End Set
    End Property

    ' Set by the editor when the user moves the caret, without feeding it back.
    Friend Sub Define(start As Place, [end] As Place)
        pStart = start
        pEnd = [end]
    End Sub

    Friend ReadOnly Property Inicio As Place
        Get
            Return If(Place.Menor(pEnd, pStart), pEnd, pStart)
        End Get
    End Property

    Friend ReadOnly Property Fim As Place
        Get
            Return If(Place.Menor(pEnd, pStart), pStart, pEnd)
        End Get
    End Property

    Public ReadOnly Property FromLine As Integer
        Get
            Return Math.Min(pStart.iLine, pEnd.iLine)
        End Get
    End Property

    Public ReadOnly Property ToLine As Integer
        Get
            Return Math.Max(pStart.iLine, pEnd.iLine)
        End Get
    End Property

    Public ReadOnly Property IsEmpty As Boolean
        Get
            Return pStart.Equals(pEnd)
        End Get
    End Property

    Public ReadOnly Property Text As String
        Get
            Dim a = tb.Indice(Inicio), b = tb.Indice(Fim)
            Return tb.Documento.Substring(a, b - a).Replace(vbLf, vbCrLf)
        End Get
    End Property

    Public ReadOnly Property CharBeforeStart As Char
        Get
            Dim s = tb.Lines(pStart.iLine)
            If pStart.iChar > 0 AndAlso pStart.iChar <= s.Length Then Return s(pStart.iChar - 1)
            Return vbLf
        End Get
    End Property

    Public Function Clone() As Range
        Return New Range(tb, pStart, pEnd)
    End Function

    ''' <summary>Moves Start one character left (to the end of the previous line at column 0).</summary>
    Public Function GoLeftThroughFolded() As Boolean
        If pStart.iChar > 0 Then
            pStart.iChar -= 1
        ElseIf pStart.iLine > 0 Then
            pStart = New Place(tb.Lines(pStart.iLine - 1).Length, pStart.iLine - 1)
        Else
            Return False
        End If
        pEnd = pStart
        If Me Is tb.Selection Then tb.SelecaoParaCaixa()
        Return True
    End Function

    Public Sub SetStyle(style As Style)
        tb.AplicaEstilo(style, tb.Indice(Inicio), tb.Indice(Fim))
    End Sub

    Public Sub ClearStyle(ParamArray styles() As Style)
        tb.LimpaEstilos(styles, tb.Indice(Inicio), tb.Indice(Fim))
    End Sub

    ''' <summary>The run of characters matching pattern around Start, on its line.</summary>
    Public Function GetFragment(pattern As String) As Range
        Dim s = tb.Lines(pStart.iLine)
        Dim a = Math.Min(pStart.iChar, s.Length), b = a
        While a > 0 AndAlso Regex.IsMatch(s(a - 1).ToString, pattern)
            a -= 1
        End While
        While b < s.Length AndAlso Regex.IsMatch(s(b).ToString, pattern)
            b += 1
        End While
        Return New Range(tb, New Place(a, pStart.iLine), New Place(b, pStart.iLine))
    End Function

    ''' <summary>Every match of pattern inside the range.</summary>
    Public Function GetRanges(pattern As String) As IEnumerable(Of Range)
        Dim a = tb.Indice(Inicio), b = tb.Indice(Fim)
        Dim lista As New List(Of Range)
        For Each m As Match In Regex.Matches(tb.Documento.Substring(a, b - a), pattern, RegexOptions.Multiline)
            lista.Add(New Range(tb, tb.Posicao(a + m.Index), tb.Posicao(a + m.Index + m.Length)))
        Next
        Return lista
    End Function
End Class

''' <summary>Data kept for each line of an editor.</summary>
Public Class Line
    Public Property LastVisit As Date
End Class

Public Class Bookmark
    Public Property LineIndex As Integer
End Class

''' <summary>Bookmarked lines in the order they were added; drawn in the editor's gutter.</summary>
Public Class Bookmarks
    Private ReadOnly tb As FastColoredTextBox
    Friend ReadOnly Lista As New List(Of Bookmark)

    Friend Sub New(tb As FastColoredTextBox)
        Me.tb = tb
    End Sub

    Public ReadOnly Property Count As Integer
        Get
            Return Lista.Count
        End Get
    End Property

    Public Sub Add(lineIndex As Integer)
        If Lista.Exists(Function(b) b.LineIndex = lineIndex) Then Return
        Lista.Add(New Bookmark With {.LineIndex = lineIndex})
        tb.Invalidate()
    End Sub

    Public Function Remove(lineIndex As Integer) As Boolean
        Dim removidos = Lista.RemoveAll(Function(b) b.LineIndex = lineIndex)
        tb.Invalidate()
        Return removidos > 0
    End Function

    Public Function GetBookmark(i As Integer) As Bookmark
        Return Lista(i)
    End Function
End Class

''' <summary>Base of the styles given to Range.SetStyle.</summary>
Public MustInherit Class Style
    Friend MustOverride Sub Aplica(caixa As RichTextBox)
    Friend MustOverride Function Fundo() As Color
    Friend MustOverride Function MudaTexto() As Boolean
End Class

''' <summary>Colours the text it is set on: fore and back brush (Nothing keeps the colour) and font style.</summary>
Public Class TextStyle
    Inherits Style
    Public ForeBrush As Brush
    Public BackBrush As Brush
    Public FontStyle As FontStyle
    Private Fonte As Font

    Public Sub New(foreBrush As Brush, backBrush As Brush, fontStyle As FontStyle)
        Me.ForeBrush = foreBrush
        Me.BackBrush = backBrush
        Me.FontStyle = fontStyle
    End Sub

    Friend Overrides Sub Aplica(caixa As RichTextBox)
        If TypeOf ForeBrush Is SolidBrush Then caixa.SelectionColor = DirectCast(ForeBrush, SolidBrush).Color
        If FontStyle = FontStyle.Regular Then Return
        If Fonte Is Nothing OrElse Not Fonte.FontFamily.Equals(caixa.Font.FontFamily) OrElse Fonte.Size <> caixa.Font.Size Then Fonte = New Font(caixa.Font, FontStyle)
        caixa.SelectionFont = Fonte
    End Sub

    Friend Overrides Function MudaTexto() As Boolean
        Return ForeBrush IsNot Nothing OrElse FontStyle <> FontStyle.Regular
    End Function

    ' The back colour is drawn by the editor itself.
    Friend Overrides Function Fundo() As Color
        Return If(TypeOf BackBrush Is SolidBrush, DirectCast(BackBrush, SolidBrush).Color, Color.Empty)
    End Function
End Class
