' Keeps two most-recent lists as dropdown items placed after six fixed entries, one for projects
' under menArqProjeto and one for simple code files under menArqCodigo, and saves both to a text
' file in the app data folder. It also pushes the option flags held in lstParms onto every code
' editor tab. Mode 0 of AtualizaMenuRecentes builds the items from the file. Modes 1 to 4 assume
' those items already follow the fixed entries; they edit them in place and then rewrite the whole
' file. Each menu item stores the file name in its text as "&N: name" and the directory in its
' ToolTipText.
Imports System.Runtime.InteropServices
Imports FastColoredTextBoxNS
Imports System.IO
Imports System.Windows.Forms

Partial Module modPrincipal

    ''' <summary>
    ''' Parm picks the mode listed below. TituloTab is a bare file name. NomeArqBas is the full
    ''' path: modes 1 and 2 use its directory part (up to the last backslash), and modes 3 and 4
    ''' compare it whole against directory &amp; "\" &amp; TituloTab.
    ''' </summary>
    Public Sub AtualizaMenuRecentes(ByVal Parm As Integer, ByVal TituloTab As String, NomeArqBas As String)

        ' <-- Atualiza a lista de arquivos recentes
        Dim ArqRecentes As String = CaminhoAppData & "IntelliTool.004"
        Dim IdxRecente As Integer

        ' Parm == 0 -> Carrega lista de recentes
        ' Parm == 1 -> Atualiza lista de recentes de projeto
        ' Parm == 2 -> Atualiza lista de recentes de arquivo simples
        ' Parm == 3 -> Remove item da lista de recentes de projeto com base no nome do arquivo .ino passado em TituloTab
        ' Parm == 4 -> Remove item da lista de recentes de arquivo simples com base no nome do arquivo .ino passado em TituloTab

        Dim QtdeRecentesProj As Integer

        Dim QtdeRecentesArqs As Integer

        ' These flags are set only by modes 1 to 4, so mode 0 never rewrites the file it has just
        ' read.
        Dim AtualizouProj As Boolean
        Dim AtualizouArqs As Boolean

        Dim linha As String

        ' The menus start with this many fixed items, so recent entries always start at index
        ' Inicio and the list arrays use the same indices as the menu.
        Const QtdeItensFixos As Integer = 6

        Dim Inicio As Integer = QtdeItensFixos

        With frmPrincipal.menArqCodigo  'modifique somente o menuitem de codigos simples

            Select Case Parm

                Case 0 ' Carrega lista de recentes

                    ' With no saved file, mode 0 adds nothing and both lists stay empty.
                    If Trim(Dir(ArqRecentes)) <> "" Then

                        IdxRecente = FreeFile()
                        FileOpen(IdxRecente, ArqRecentes, OpenMode.Input)

                        Do Until EOF(IdxRecente)

                            linha = LineInput(IdxRecente)

                            ' A leading "0" marks a project entry, and any other first character a
                            ' simple file entry. For "0C:\Proj\sketch.ino" the last backslash is
                            ' at position 9, so caminho becomes "C:\Proj" and the menu text ends
                            ' in "sketch.ino".
                            If Left(linha, 1) = "0" Then

                                QtdeRecentesProj = QtdeRecentesProj + 1
                                Dim caminho As String = Left(linha, (InStrRev(linha, "\")) - 1)
                                caminho = Right(caminho, Len(caminho) - 1)
                                ' The accelerator is the last digit of the running count, so the
                                ' tenth entry gets "&0". The new item lands at QtdeRecentesProj -
                                ' 1 + Inicio only if the menu held exactly the fixed items before
                                ' loading.
                                frmPrincipal.menArqProjeto.DropDownItems.Add("&" & Right(QtdeRecentesProj, 1) & ": " & Right(linha, Len(linha) - InStrRev(linha, "\")))
                                frmPrincipal.menArqProjeto.DropDownItems(QtdeRecentesProj - 1 + Inicio).ToolTipText = caminho
                                AddHandler frmPrincipal.menArqProjeto.DropDownItems(QtdeRecentesProj - 1 + Inicio).Click, AddressOf MenuRecentesProj_Click

                            Else

                                QtdeRecentesArqs = QtdeRecentesArqs + 1
                                Dim caminho As String = Left(linha, (InStrRev(linha, "\")) - 1)
                                caminho = Right(caminho, Len(caminho) - 1)
                                ' The bare "." refers to the outer With, menArqCodigo, so
                                ' simple-file entries go to the code menu with the same labelling
                                ' and tooltip scheme.
                                .DropDownItems.Add("&" & Right(QtdeRecentesArqs, 1) & ": " & Right(linha, Len(linha) - InStrRev(linha, "\")))
                                .DropDownItems(QtdeRecentesArqs - 1 + Inicio).ToolTipText = caminho
                                AddHandler .DropDownItems(QtdeRecentesArqs - 1 + Inicio).Click, AddressOf MenuRecentesArqs_Click

                            End If

                        Loop

                        FileClose(IdxRecente)

                    End If

                Case 1 ' Atualiza lista de recentes de projeto

                    With frmPrincipal.menArqProjeto

                        ' The count includes the fixed items, so 3 recents give 9 and the recents
                        ' sit at indices 6 to 8.
                        QtdeRecentesProj = .DropDownItems.Count
                        IdxRecente = -1

                        ' The upper bound equals the item count, which leaves one spare slot so
                        ' every entry can shift down by one when a new name is pushed to the top.
                        Dim RecentesProj(QtdeRecentesProj) As String
                        Dim RecentesArqs(QtdeRecentesProj) As String

                        For k = 0 + Inicio To QtdeRecentesProj - 1

                            RecentesProj(k) = .DropDownItems(k).Text
                            ' Dropping the first four characters removes the "&N: " prefix, which
                            ' relies on the single-digit numbering kept by the renumber loop.
                            RecentesProj(k) = Trim(Right(RecentesProj(k), Len(RecentesProj(k)) - 4))
                            RecentesArqs(k) = .DropDownItems(k).ToolTipText

                            If Trim(NomeArqBas) <> "" Then

                                ' An entry matches only when both the name and the directory
                                ' agree. With a blank NomeArqBas nothing can match, so the call
                                ' always inserts a new entry with an empty directory.
                                If RecentesProj(k) = TituloTab And RecentesArqs(k) = Left(NomeArqBas, (InStrRev(NomeArqBas, "\")) - 1) Then
                                    IdxRecente = k
                                End If

                            End If

                        Next

                        ' Bota o novo (não existente na lista) no topo da lista
                        If IdxRecente = -1 Then

                            ' Shifts from the bottom up so no entry is overwritten before it is
                            ' copied; the last one moves into the spare slot.
                            For k = QtdeRecentesProj - 1 To 0 + Inicio Step -1

                                RecentesProj(k + 1) = RecentesProj(k)
                                RecentesArqs(k + 1) = RecentesArqs(k)

                            Next

                            RecentesProj(0 + Inicio) = TituloTab

                            If Trim(NomeArqBas) = "" Then
                                RecentesArqs(0 + Inicio) = ""
                            Else
                                RecentesArqs(0 + Inicio) = Left(NomeArqBas, (InStrRev(NomeArqBas, "\")) - 1)
                            End If

                            QtdeRecentesProj = QtdeRecentesProj + 1

                            ' A placeholder item is added only while the list holds at most 10
                            ' recents, e.g. 9 recents give a count of 16 after the increment,
                            ' which is under 17. At 10 recents no item is added, and the entry
                            ' pushed into the spare slot is dropped by the cap below.
                            If QtdeRecentesProj < 11 + Inicio Then
                                .DropDownItems.Add(".")
                            End If


                            ' Se está no máximo e é um já existente, precisa mudar a posição na lista raiz, por isso faz este procedimento para mudar a posição
                        ElseIf IdxRecente > 0 + Inicio Then

                            ' A match already at Inicio is already on top and needs no move.
                            ' Otherwise its directory is saved before the entries above it slide
                            ' down one place and overwrite it.
                            Dim temp As String = RecentesArqs(IdxRecente)

                            For k = IdxRecente To 1 + Inicio Step -1

                                RecentesProj(k) = RecentesProj(k - 1)
                                RecentesArqs(k) = RecentesArqs(k - 1)

                            Next

                            RecentesProj(0 + Inicio) = TituloTab
                            RecentesArqs(0 + Inicio) = temp

                        End If

                        ' Caps the list at 10 recents, so only array slots Inicio to Inicio+9 are
                        ' written back to the menu.
                        If QtdeRecentesProj > 10 + Inicio Then QtdeRecentesProj = 10 + Inicio

                        Dim m As Object

                        m = 0

                        ' The first nine recents are numbered 1 to 9 and the tenth gets 0, so each
                        ' accelerator stays a single digit.
                        For k = 0 + Inicio To QtdeRecentesProj - 1 ' Refaz a numeração de ordem dos itens da lista

                            If k < 9 + Inicio Then
                                m = m + 1

                            Else

                                m = 0

                            End If

                            .DropDownItems(k).Text = "&" & m & ": " & RecentesProj(k)
                            .DropDownItems(k).ToolTipText = RecentesArqs(k)

                            ' Removing before adding leaves exactly one Click subscription per
                            ' item, however many times the list is rebuilt.
                            RemoveHandler .DropDownItems(k).Click, AddressOf MenuRecentesProj_Click

                            AddHandler .DropDownItems(k).Click, AddressOf MenuRecentesProj_Click

                        Next

                        AtualizouProj = True

                    End With

                ' This mode repeats the project logic on menArqCodigo with MenuRecentesArqs_Click,
                ' including the spare array slot, the 10-entry cap and the renumbering.
                Case 2 ' Atualiza lista de recentes de arquivo simples

                    With frmPrincipal.menArqCodigo
                        QtdeRecentesArqs = .DropDownItems.Count
                        IdxRecente = -1

                        Dim RecentesProj(QtdeRecentesArqs) As String
                        Dim RecentesArqs(QtdeRecentesArqs) As String
                        Dim temp As String

                        For k = 0 + Inicio To QtdeRecentesArqs - 1

                            RecentesProj(k) = .DropDownItems(k).Text
                            RecentesProj(k) = Trim(Right(RecentesProj(k), Len(RecentesProj(k)) - 4))
                            RecentesArqs(k) = .DropDownItems(k).ToolTipText

                            If Trim(NomeArqBas) <> "" Then

                                If RecentesProj(k) = TituloTab And RecentesArqs(k) = Left(NomeArqBas, (InStrRev(NomeArqBas, "\")) - 1) Then
                                    IdxRecente = k
                                End If

                            End If

                        Next

                        ' Bota o novo (não existente na lista) no topo do menu, se já existia, só muda pro topo
                        If IdxRecente = -1 Then

                            For k = QtdeRecentesArqs - 1 To 0 + Inicio Step -1

                                RecentesProj(k + 1) = RecentesProj(k)
                                RecentesArqs(k + 1) = RecentesArqs(k)

                            Next

                            RecentesProj(0 + Inicio) = TituloTab

                            If Trim(NomeArqBas) = "" Then
                                RecentesArqs(0 + Inicio) = ""
                            Else
                                RecentesArqs(0 + Inicio) = Left(NomeArqBas, (InStrRev(NomeArqBas, "\")) - 1)
                            End If

                            QtdeRecentesArqs = QtdeRecentesArqs + 1
                            If QtdeRecentesArqs < 11 + Inicio Then
                                .DropDownItems.Add(".")
                            End If

                        ElseIf IdxRecente > 0 + Inicio Then

                            temp = RecentesArqs(IdxRecente)

                            For k = IdxRecente To 1 + Inicio Step -1

                                RecentesProj(k) = RecentesProj(k - 1)
                                RecentesArqs(k) = RecentesArqs(k - 1)

                            Next

                            RecentesProj(0 + Inicio) = TituloTab
                            RecentesArqs(0 + Inicio) = temp

                        End If

                        If QtdeRecentesArqs > 10 + Inicio Then QtdeRecentesArqs = 10 + Inicio

                        Dim m As Object

                        m = 0

                        For k = 0 + Inicio To QtdeRecentesArqs - 1

                            If k < 9 + Inicio Then
                                m = m + 1
                            Else

                                m = 0

                            End If

                            .DropDownItems(k).Text = "&" & m & ": " & RecentesProj(k)
                            .DropDownItems(k).ToolTipText = RecentesArqs(k)

                            RemoveHandler .DropDownItems(k).Click, AddressOf MenuRecentesArqs_Click

                            AddHandler .DropDownItems(k).Click, AddressOf MenuRecentesArqs_Click

                        Next

                        AtualizouArqs = True

                    End With

                Case 3 ' Remove item da lista de recentes de projeto com base no nome do arquivo .ino passado em TituloTab

                    'Verifica se já existe no menu, para remover esse item
                    With frmPrincipal.menArqProjeto

                        QtdeRecentesProj = .DropDownItems.Count

                        For k = 0 + Inicio To QtdeRecentesProj - 1

                            ' The text test finds the name after ": ", and the tooltip test
                            ' rebuilds the full path so that entries with the same name in other
                            ' folders are kept.
                            If InStr(.DropDownItems(k).Text, ": " & TituloTab) > 0 And .DropDownItems(k).ToolTipText & "\" & TituloTab = NomeArqBas Then
                                ' Only the first match is removed. Exiting the loop matters
                                ' because RemoveAt shifts later items up while the loop bound
                                ' still uses the old count.
                                .DropDownItems.RemoveAt(k)
                                Exit For
                            End If

                        Next

                        ' Numbering restarts from the new count, so the entries after the removed
                        ' one move up a digit.
                        QtdeRecentesProj = .DropDownItems.Count

                        Dim m As Object
                        m = 0

                        For k = 0 + Inicio To QtdeRecentesProj - 1

                            If k < 9 + Inicio Then
                                m = m + 1
                            Else
                                m = 0
                            End If

                            ' The Mid statement overwrites just the second character, the digit
                            ' after "&", with m turned into text. This leaves the name and tooltip
                            ' untouched and works because every label carries a single digit.
                            Mid(.DropDownItems(k).Text, 2, 1) = m

                        Next

                        AtualizouProj = True

                    End With

                ' This mode mirrors mode 3 on the simple-file menu, with the same single-match
                ' removal and one-character renumbering.
                Case 4 ' Remove item da lista de recentes de arquivo simples com base no nome do arquivo .ino passado em TituloTab

                    'Verifica se já existe no menu, para remover esse item
                    With frmPrincipal.menArqCodigo

                        QtdeRecentesArqs = .DropDownItems.Count

                        For k = Inicio To QtdeRecentesArqs - 1

                            If InStr(.DropDownItems(k).Text, ": " & TituloTab) > 0 And .DropDownItems(k).ToolTipText & "\" & TituloTab = NomeArqBas Then
                                .DropDownItems.RemoveAt(k)
                                Exit For
                            End If

                        Next

                        QtdeRecentesArqs = .DropDownItems.Count

                        Dim m As Object
                        m = 0

                        For k = Inicio To QtdeRecentesArqs - 1

                            If k < 9 + Inicio Then
                                m = m + 1
                            Else
                                m = 0
                            End If

                            Mid(.DropDownItems(k).Text, 2, 1) = m

                        Next

                        AtualizouArqs = True

                    End With

            End Select

            ' The whole file is rewritten rather than patched, so it always mirrors both menus
            ' after any change made by modes 1 to 4.
            If AtualizouProj = True Or AtualizouArqs = True Then

                ' False makes the StreamWriter overwrite the file instead of appending to it.
                Dim arq As New StreamWriter(ArqRecentes, False)

                ' Escreve primeiro a lista dos recentes de projeto

                With frmPrincipal.menArqProjeto

                    For k = 0 + Inicio To .DropDownItems.Count - 1

                        linha = .DropDownItems(k).Text
                        ' Takes everything after ": ". For "&1: foo" InStr gives 3, so Right keeps
                        ' 7 - 3 - 1 = 3 characters, "foo". The line written, "0" & directory & "\"
                        ' & name, splits back into the same directory and name on the next load.
                        linha = Trim(Right(linha, Len(linha) - InStr(linha, ": ") - 1))
                        arq.WriteLine("0" & .DropDownItems(k).ToolTipText & "\" & linha)

                    Next

                End With

                ' Agora escreve a lista dos recentes de arquivo simples
                For k = 0 + Inicio To .DropDownItems.Count - 1

                    ' The bare "." here refers to menArqCodigo again, and the "1" prefix marks
                    ' these as simple-file entries for the loader.
                    linha = .DropDownItems(k).Text
                    linha = Trim(Right(linha, Len(linha) - InStr(linha, ": ") - 1))
                    arq.WriteLine("1" & .DropDownItems(k).ToolTipText & "\" & linha)

                Next
                arq.Close()

            End If

        End With

    End Sub ' <--

    ''' <summary>
    ''' Reads the option flags from the second entry of lstParms and applies them to every
    ''' FastColoredTextBox found on the tab pages of tabCodigo.
    ''' </summary>
    Public Sub AtualizaOpcoes(ByVal Info As String)

        With frmPrincipal

            Dim DadosOpc As Object

            ' The entry is split on ";" and its fields are read by position. Fields 1, 2, 3, 6 and
            ' 7 are treated as on/off flags, where Val = 1 means on and anything else means off.
            DadosOpc = Split(frmPrincipal.lstParms.Items(1), ";")

            ' Each tab page is searched for editors among its direct child controls.
            For Each item As Control In .tabCodigo.Controls

                For Each item1 As FastColoredTextBox In item.Controls

                    ' Clearing the highlight first means it stays off unless field 7 turns it back
                    ' on below.
                    item1.CurrentLineColor = Color.Transparent

                    If Val(DadosOpc(1)) = 1 Then
                        item1.AutoIndent = True
                    Else
                        item1.AutoIndent = False
                    End If

                    If Val(DadosOpc(2)) = 1 Then
                        item1.AutoIndentChars = True
                    Else
                        item1.AutoIndentChars = False
                    End If

                    ' When the flag is on, CriaAutoComplete sets up suggestions for this editor.
                    ' When it is off, an empty item list is handed to ACpopupMenu, so no
                    ' suggestions remain.
                    If Val(DadosOpc(3)) = 1 Then
                        CriaAutoComplete(item1)
                    Else

                        ' Any exception while clearing the list is ignored, so the remaining
                        ' options are still applied.
                        Try

                            Dim items As New List(Of AutocompleteItem)

                            ACpopupMenu.Items.SetAutocompleteItems(items)

                        Catch ex As Exception
                        End Try

                    End If

                    If Val(DadosOpc(6)) = 1 Then
                        item1.WordWrap = True
                    Else
                        item1.WordWrap = False
                    End If

                    ' Field 7 decides whether the current line is highlighted at all, and the
                    ' colour scheme then picks the colour.
                    If Val(DadosOpc(7)) = 1 Then

                        ' The colour scheme (field 1 of the third entry) picks the highlight color:
                        ' 0 (light) gives DeepSkyBlue, any other value White.
                        If Val(Split(.lstParms.Items(2), ";")(1)) = 0 Then
                            item1.CurrentLineColor = Color.DeepSkyBlue
                        Else
                            item1.CurrentLineColor = Color.White
                        End If

                    End If

                Next

            Next

        End With

    End Sub

End Module
