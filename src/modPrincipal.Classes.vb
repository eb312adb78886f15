Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions
Imports System.Reflection
Imports FastColoredTextBoxNS

Partial Module modPrincipal

    Partial Public Class ExecutaComando
        Implements IDisposable

        Public Delegate Sub OutputReadEventHandler(output As String)

        Private WithEvents Processo As Process

        Public Sub Execute(filePath As String, arguments As String)
            ' Only one process per instance; Processo is cleared when its output ends, or when an
            ' output line arrives once the process has exited.
            If Processo IsNot Nothing Then Throw New Exception("Já está aguardando o processo")
            Processo = New Process
            Processo2 = Processo

            With Processo
                .StartInfo.FileName = filePath
                .StartInfo.Arguments = arguments
                ' UseShellExecute must be False for standard input and output to be redirected.
                .StartInfo.UseShellExecute = False
                .StartInfo.RedirectStandardInput = True
                .StartInfo.RedirectStandardOutput = True
                .StartInfo.WindowStyle = ProcessWindowStyle.Minimized
                ' The emulator writes its GRAM snapshots into its working folder; frmDebug opens them from StartupPath.
                .StartInfo.WorkingDirectory = Application.StartupPath
                .Start()
                ' Asynchronous reading can start only after Start; each line then raises
                ' OutputDataReceived.
                .BeginOutputReadLine()
            End With
        End Sub

        Private Sub Processo_OutputDataReceived(sender As Object, e As System.Diagnostics.DataReceivedEventArgs) Handles Processo.OutputDataReceived
            ' Releasing the process here is what allows the next Execute call on this instance.
            ' The end of the output (e.Data Nothing) may come before HasExited turns True.
            ' Dispose runs on the window's thread: the process is read under its lock, and a line
            ' that the reader delivers after Dispose finds no process and is dropped.
            SyncLock Me
                If Processo Is Nothing Then Exit Sub
                If Processo.HasExited Or e.Data Is Nothing Then
                    Processo.Dispose()
                    Processo = Nothing
                End If
            End SyncLock
            ' On the final callback, when the output stream closes, e.Data is Nothing, so handlers
            ' receive Nothing as the end-of-output marker.
            RaiseEvent OutputRead(e.Data)
        End Sub

        ' IDisposable
        Protected Overridable Sub Dispose(ByVal Disposing As Boolean)
            If Not Me.DisposedValue Then
                If Disposing Then
                    ' Dispose other state (managed objects).
                    SyncLock Me
                        If Processo IsNot Nothing Then
                            ' The reading stops first, so no line of the killed emulator arrives.
                            Processo.CancelOutputRead()
                            ' After "q" the emulator may have ended without its last output clearing Processo.
                            If Not Processo.HasExited Then Processo.Kill()
                            Processo.Dispose()
                            Processo = Nothing
                        End If
                    End SyncLock
                End If
            End If
            Me.DisposedValue = True
        End Sub

        ' This code added by Visual Basic to correctly implement the disposable pattern.
        Public Sub Dispose() Implements IDisposable.Dispose
            ' Do not change this code.  Put cleanup code in Dispose(ByVal Disposing As Boolean) above.
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub

    End Class


    ''' <summary>
    ''' Offers a spaced form of the typed fragment: "10goto20" becomes "10 goto 20".
    ''' </summary>
    Private Class AutoCompleteInsertSpaceSnippet
        Inherits AutocompleteItem
        Private pattern As String

        Public Sub New(pattern As String)
            MyBase.New("")
            Me.pattern = pattern
        End Sub

        Public Sub New()
            Me.New("^(\d+)([a-zA-Z_]+)(\d*)$")
        End Sub

        Public Overrides Function Compare(fragmentText As String) As CompareResult
            ' Only active when field 5 (zero-based) of item 1 of lstParms, split on ';', is 1.
            If Val(Split(frmPrincipal.lstParms.Items(1), ";")(5)) = 1 Then
                If Regex.IsMatch(fragmentText, pattern) Then
                    Text = InsertSpaces(fragmentText)
                    ' Shown only when spacing actually changes the fragment.
                    If Text <> fragmentText Then Return CompareResult.Visible
                End If
                Return CompareResult.Hidden
            End If
        End Function

        Public Function InsertSpaces(fragment As String) As String
            Dim m = Regex.Match(fragment, pattern)
            If m Is Nothing Then Return fragment

            ' With a custom pattern whose number groups are optional, a bare word is returned
            ' unchanged.
            If m.Groups(1).Value = "" AndAlso m.Groups(3).Value = "" Then Return fragment
            ' Trim drops the trailing space when group 3 is empty: "10print" gives "10 print".
            Return (m.Groups(1).Value + " " + m.Groups(2).Value + " " + m.Groups(3).Value).Trim()
        End Function

        Public Overrides Property ToolTipTitle As String
            Get
                Return Text
            End Get
            Set(value As String)

            End Set
        End Property
    End Class

    ''' <summary>
    ''' Offers a line break after the nearest '}' to the left of the fragment on the same line.
    ''' </summary>
    Private Class AutoCompleteInsertEnterSnippet
        Inherits AutocompleteItem
        Dim enterPlace As Place = Place.Empty

        Public Sub New()
            MyBase.New("[Line break]")
        End Sub

        Public Overrides Function Compare(fragmentText As String) As CompareResult
            Dim r = Parent.Fragment.Clone()
            ' iChar > 0 stops the scan at the start of the line.
            While r.Start.iChar > 0
                If r.CharBeforeStart = "}"c Then
                    ' GetTextForReplace relies on this position, so Compare must have returned
                    ' Visible first.
                    enterPlace = r.Start
                    Return CompareResult.Visible
                End If
                r.GoLeftThroughFolded()
            End While
            Return CompareResult.Hidden
        End Function

        ''' <summary>
        ''' The text after '}' is moved onto a new line in place of the fragment.
        ''' </summary>
        Public Overrides Function GetTextForReplace() As String
            Dim r As Range = Parent.Fragment

            r.Start = enterPlace
            'return text for replace
            Return Environment.NewLine + r.Text
        End Function

        Public Overrides Sub OnSelected(popupMenu As AutocompleteMenu, e As SelectedEventArgs)
            MyBase.OnSelected(popupMenu, e)
            ' Reindents the new line so it follows the editor's indentation.
            If Parent.Fragment.tb.AutoIndent Then
                Parent.Fragment.tb.DoAutoIndent()
            End If
        End Sub

        Public Overrides Property ToolTipTitle As String
            Get
                Return "Insert line break after '}'"
            End Get
            Set(value As String)

            End Set
        End Property
    End Class

    Private Class AutoCompleteDeclarationSnippet
        Inherits SnippetAutocompleteItem

        Public Sub New(snippet As String)
            MyBase.New(snippet)
        End Sub

        Public Overrides Function Compare(fragmentText As String) As CompareResult
            ' Escape makes characters such as '(' in the fragment match literally.
            Dim pattern = Regex.Escape(fragmentText)
            ' Matches where a word of the snippet starts with the fragment, ignoring case: "arr"
            ' matches "DIM arr(10)".
            If Regex.IsMatch(Text, "\b" & pattern, RegexOptions.IgnoreCase) Then
                Return CompareResult.Visible
            End If
            Return CompareResult.Hidden
        End Function
    End Class

End Module
