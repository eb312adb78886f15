' Opens a project file, either named by a recent-files entry or picked in a dialog, and rebuilds
' the main form's state from it. After clearing the current project, it checks the header line,
' then reads each later line by its two-character numeric prefix: code tabs, their bookmarks and
' parameters, sprite captures and screen lists. Screen names gathered along the way fill both
' screen combo boxes once the file is closed. The form title, tags, buttons, recent-files menu and
' selected tabs are then set from what was loaded.
Partial Module modPrincipal
    Public Sub AbreProjeto(ByVal NomeArq As String, ByVal CaminhoArq As String)
        On Error GoTo ErroRotina
        Dim NomeCompletoArq As String, NomeArqComExt As String, ArqN As Integer, Linha As String, FechandoProjeto As Integer
        Dim Msg(1), AuxNomeAqui As String, Pos() As String, AuxVar As Object, i As Integer, j As Object
        Const Sep As String = ";"
        Dim DadosComp() As String, AuxOrigin As String = Sep

        If Trim(NomeArq) <> "" Then
            ' The first four characters of the given name are dropped before it is joined to the
            ' folder, so "abcdmain.itt" in "C:\p" becomes "C:\p\main.itt".
            NomeCompletoArq = CaminhoArq & "\" & Trim(Right(NomeArq, Len(NomeArq) - 4))
            If Dir(NomeCompletoArq) = "" Then
                Msg(0) = "547"
                MensagemBusca(Msg(0))
                MsgBox(Msg(0) & vbNewLine & NomeCompletoArq, MsgBoxStyle.Critical, "")
                ' A missing file is reported to the recent-files menu with mode 3, passing the
                ' bare file name taken after the last backslash and the full path.
                AtualizaMenuRecentes(3, Right(NomeCompletoArq, Len(NomeCompletoArq) - InStrRev(NomeCompletoArq, "\")), NomeCompletoArq)
                Exit Sub
            End If
        End If
        If NomeArq = "" Then
            With frmPrincipal.dlgOpenFile
                .Multiselect = False
                Msg(0) = "500"
                MensagemBusca(Msg(0))
                Msg(1) = "518"
                MensagemBusca(Msg(1))
                .Filter = Msg(0) & "|*.itt|" & Msg(1) & "|*.*"
                .FileName = ""
                .ShowDialog()
                If Trim(.FileName) = "" Then
                    Exit Sub
                Else
                    ' Forward slashes become backslashes so the InStrRev search for "\" on the
                    ' next lines finds the real file name.
                    .FileName = Replace(.FileName, "/", "\")
                    NomeCompletoArq = .FileName
                    NomeArqComExt = Trim(Right(NomeCompletoArq, Len(NomeCompletoArq) - InStrRev(NomeCompletoArq, "\")))
                End If
            End With
        Else
            NomeArqComExt = Trim(Right(NomeArq, Len(NomeArq) - 4))
            NomeCompletoArq = CaminhoArq & "\" & NomeArqComExt
        End If
        FechandoProjeto = 0
        ' LimpaTudo clears the current project first; the check below relies on it setting
        ' FechandoProjeto above zero to cancel the open.
        LimpaTudo(FechandoProjeto)
        If FechandoProjeto > 0 Then
            Exit Sub
        End If
        If Trim(NomeCompletoArq) <> "" Then
            NomeArq = NomeCompletoArq
        End If
        ArqN = FreeFile()
        FileOpen(ArqN, NomeArq, OpenMode.Input)
        With frmPrincipal
            Linha = Trim(LineInput(ArqN))
            ' The header is compared in lower case, so any capitalisation of "IntelliTool Project"
            ' is accepted.
            If LCase(Linha) <> "intellitool project" Then
                FileClose(ArqN)
                Msg(0) = "546"
                MensagemBusca(Msg(0))
                Msg(1) = "553"
                MensagemBusca(Msg(1))
                MsgBox(Msg(0), MsgBoxStyle.Critical, Msg(1))
                Exit Sub
            End If
            .btnMenuAbrir.Tag = NomeArq
            While Not EOF(ArqN)
                Linha = Trim(LineInput(ArqN))
                If Linha <> "" Then
                    ' Val reads the leading digits of the first two characters, so "03|x" selects
                    ' case 3. Text that Val cannot read as a number gives 0 and selects case 0.
                    Select Case Val(Left(Linha, 2))
                        Case 0
                            Pos = Split(Linha, "|")
                            ' The first character of the path field is dropped, and the file name
                            ' after the last backslash names the tab; " C:\p\main.bas" gives tab
                            ' "main.bas".
                            Pos(1) = Right(Pos(1), Len(Pos(1)) - 1)
                            AuxNomeAqui = Right(Pos(1), Len(Pos(1)) - InStrRev(Pos(1), "\"))
                            CriaTab(AuxNomeAqui, Pos(1))
                        Case 1 'breakpoint
                            ' Bookmark lines are ignored until a tab has been created, because
                            ' they apply to the editor of the current tab.
                            If AuxNomeAqui <> "" Then
                                Pos = Split(Linha, "|")
                                EncontraCaixaTxtAtual(AuxVar)
                                For i = 1 To UBound(Pos)
                                    If Val(Pos(i)) > 0 Then
                                        AuxVar.Bookmarks.Add(Val(Pos(i)) - 1)
                                    End If
                                Next
                                DadosComp = Split(frmPrincipal.lstParms.Items(1), Sep)
                                ' When the tenth ";" field of the second parameter entry is 1,
                                ' every line containing "procedure" (any case) and a colon is also
                                ' bookmarked.
                                If Val(DadosComp(9)) = 1 Then
                                    For j = 0 To AuxVar.Lines.Count - 1
                                        If InStr(UCase(AuxVar.Lines(j)), "PROCEDURE") > 0 And InStr(AuxVar.Lines(j), ":") > 0 Then
                                            AuxVar.Bookmarks.Add(j)
                                        End If
                                    Next
                                End If
                            End If
                        Case 2 'parm comp
                            If AuxNomeAqui <> "" Then
                                If IsNothing(AuxVar) Then
                                    EncontraCaixaTxtAtual(AuxVar)
                                End If
                                Pos = Split(Linha, "|")
                                ' The parameter text is kept on the editor's parent control; it is
                                ' read again after loading to decide whether to apply project
                                ' parameters.
                                AuxVar.Parent.Tag = Pos(1)
                            End If
                        Case 3  'lista de sprites de captura
                            Pos = Split(Linha, "|")
                            .lstSpriteCaptura.Items.Add(Pos(1))
                        Case 4
                            Pos = Split(Linha, "|")
                            .lstTela.Items.Add(Pos(1))
                            Pos = Split(Pos(1), Sep)
                            ' AuxOrigin starts as ";" and gathers the fourth field of each screen
                            ' once, giving for example ";A;B;". The name is looked up between
                            ' separators, so "A" is still added after "AB".
                            If InStr(AuxOrigin, Sep & Pos(3) & Sep) = 0 Then
                                AuxOrigin &= Pos(3) & Sep
                            End If
                        Case 5
                            Pos = Split(Linha, "|")
                            .lstTelaBit14.Items.Add(Pos(1))
                    End Select
                End If
            End While
        End With
        FileClose(ArqN)
        If frmPrincipal.tabCodigo.TabCount = 0 Then
            frmPrincipal.Text = "IntelliTool"
            frmPrincipal.Tag = ""
            LimpaTudo(0)
            Exit Sub
        End If
        frmPrincipal.Text = "IntelliTool - " & NomeArqComExt
        frmPrincipal.Tag = NomeArq
        ' AuxOrigin still equal to ";" means no screen line was read. Otherwise ";A;B;" splits
        ' into "", "A", "B", "", and the loop from 1 to UBound-1 adds only "A" and "B".
        If AuxOrigin <> Sep Then
            Pos = Split(AuxOrigin, Sep)
            For i = 1 To UBound(Pos) - 1
                frmPrincipal.cmbTelaNome.Items.Add(Pos(i))
                frmPrincipal.cmbIntycolorTelaNome.Items.Add(Pos(i))
            Next
            If frmPrincipal.cmbTelaNome.Items.Count > 0 Then
                frmPrincipal.cmbTelaNome.SelectedIndex = 0
                frmPrincipal.cmbIntycolorTelaNome.SelectedIndex = 0
            End If
        End If
        If frmPrincipal.lstSpriteCaptura.Items.Count > 0 Then
            SpriteIconeAbaOrganiza()
            SpriteIconeContador()
            SpriteIconeDesenha()
        End If
        If frmPrincipal.cmbTelaNome.Items.Count > 0 Then
            ' Button set 12 is enabled when screen names exist, set 13 when none do.
            DesHabBotoes(12)
        Else
            DesHabBotoes(13)
        End If
        ' Mode 1 records the opened project in the recent-files menu with its short name and full
        ' path.
        AtualizaMenuRecentes(1, NomeArqComExt, NomeArq)
        SpriteAtualizaBotoes(0)
        frmPrincipal.tabCodigo.SelectedIndex = 0
        ' A non-empty tag here means a parameter line (prefix 2) was read, so the project's
        ' parameters are applied with mode 2.
        If AuxVar.Parent.Tag <> "" Then
            AtualizaParmsProjeto(2)
        End If
        frmPrincipal.tabGeral.SelectedIndex = 0
        frmPrincipal.tabSpriteTela.SelectedIndex = 0
        frmPrincipal.tabAcessoriosProgs.SelectedIndex = 0
        AuxVar.Focus()
        Exit Sub
ErroRotina:
        Msg(0) = "553"
        MensagemBusca(Msg(0))
        ' Any runtime error ends here and shows its number and description; the file is closed.
        FileClose(ArqN)
        MsgBox(Msg(0) & Err.Number & vbCr & Err.Description, MsgBoxStyle.Critical, Msg(0))
        Err.Clear()
    End Sub
End Module
