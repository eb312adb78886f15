' Loads the message table from a text file into the main form's message list, looks up translated
' texts in that list by numeric code, resizes the main form's controls, and saves editor tabs and
' the project file. MensagemBusca is used by every other routine for dialog titles, filters and
' errors, so MensagemCarrega must have filled lstMsgs first. SalvaProjeto calls SalvaCodigo for
' each modified tab before writing its own lines. Both save routines keep state in control Tag
' values: a code box's Tag is a one-character type prefix plus its file path, and the form's Tag
' holds the project path.
Imports System.ComponentModel
Imports System.IO
Imports FastColoredTextBoxNS

Partial Module modPrincipal


    Public Sub MensagemCarrega()

        Dim Arquivo As String
        Dim NroArq As Integer
        Dim Linha As String

        'Carrega Arquivo de Mensagens default
        Arquivo = CaminhoAppData & "IntelliTool.002"
        ' FreeFile returns an unused file number so this handle does not clash with other open
        ' files.
        NroArq = FreeFile()

        'Carrega Mensagens
        If Trim$(Dir(Arquivo)) <> "" Then
            FileOpen(NroArq, Arquivo, OpenMode.Input)
            ' Each line of the file becomes one list item, in file order, which is the form
            ' MensagemBusca searches.
            While Not EOF(NroArq)
                Linha = LineInput(NroArq)
                frmPrincipal.lstMsgs.Items.Add(Linha)
            End While

            FileClose(NroArq)

        Else
            ' When the file is missing, lstMsgs holds no entries, so MensagemBusca finds no match
            ' and leaves "541" as it is; the box then shows the bare code with the path.
            Linha = "541"
            MensagemBusca(Linha)
            MsgBox(Linha & vbCr & Arquivo, MsgBoxStyle.Critical, "Erro")
        End If

    End Sub

    ''' <summary>
    ''' Replaces CodMsg in place with the text for that code, or leaves it unchanged when no list
    ''' item matches.
    ''' </summary>
    Public Sub MensagemBusca(ByRef CodMsg As String)

        Dim Item As ListBox.ObjectCollection
        Dim Elemento As Integer
        Dim TotalWords() As String
        Dim Coluna As Integer

        'Busca codigo da mensagem desejada
        Coluna = Val(Right(frmPrincipal.lstParms.Items(0), 1))
        With frmPrincipal.lstMsgs
            Item = .Items
            For Elemento = 0 To Item.Count - 1
                ' The first item that contains the code followed by ";" anywhere in it wins, and
                ' the loop stops there.
                If InStr(Item(Elemento), CodMsg & ";") > 0 Then
                    TotalWords = Split(Item(Elemento), ";", , CompareMethod.Binary)
                    ' The code sits in field 0, so column n reads field n+1; for "541;Texto A;Text
                    ' A" with Coluna 1 the result is "Text A".
                    CodMsg = TotalWords(Coluna + 1)
                    Exit For
                End If
            Next
            Item = Nothing
        End With

    End Sub

    Public Sub RedimensionaForm()

        Dim Imagem As Object

        'Redimensiona tela principal
        With frmPrincipal

            'Ajusta tamanhos de Codigo
            .tabGeral.Width = .Width - 45
            .tabGeral.Height = .Height - 125
            .tabGeralCodigo.Width = .tabGeral.Width - 8
            .tabGeralCodigo.Height = .tabGeral.Height - 33
            .splCodigo.Height = .tabGeralCodigo.Height - 40
            .splCodigo.Dock = DockStyle.Fill
            .tabCodigo.Height = .tabGeralCodigo.Height - 48
            ' With the right-hand panel shown, the code tabs are limited to the splitter distance;
            ' otherwise they take the full width.
            If .splCodigo.Panel2Collapsed = False Then
                .tabCodigo.Width = .splCodigo.SplitterDistance - 20
            Else
                .tabCodigo.Width = .tabGeralCodigo.Width - 20
            End If

            'Mensagem CapsLock
            .lblCapsLock.Left = .tabGeral.Left + .tabGeral.Width - 54

            'Ajusta Log
            With frmPrincipal.txtCodigoLogLST
                .Height = frmPrincipal.tabLogLST.Height - 39
                .Width = frmPrincipal.tabLogLST.Width - 6
                .Top = 36
                .Left = 3
            End With
            With frmPrincipal.txtCodigoLogAS1600
                .Height = frmPrincipal.tabLogAS1600.Height - 6
                .Width = frmPrincipal.tabLogAS1600.Width - 6
                .Top = 3
                .Left = 3
                .Refresh()
            End With

            'Ajusta tamanhos de Acessórios
            .tabAcessorios.Top = .tabAcessorios.Height - .tabAcessorios.Height - 7
            .tabAcessoriosProgs.Height = .tabAcessorios.Height - 36

            'Ajusta Paineis de codigo
            If .tabCodigo.HasChildren Then
                ' The first child control of each tab page, the code box, is sized to fit inside
                ' tabCodigo.
                For Each objTab As Control In .tabCodigo.Controls
                    For Each objControl As Control In objTab.Controls
                        objTab.Controls(0).Width = frmPrincipal.tabCodigo.Width - 8
                        objTab.Controls(0).Height = frmPrincipal.tabCodigo.Height - 33
                    Next
                Next
            End If

            'Ajusta Tela de Sprite
            If .tabGeral.SelectedIndex = 1 Then
                If .tabSpriteTela.SelectedIndex = 0 Then
                    If .btnSpriteAlteraOk.Enabled = True Then
                        EncontraPicIconeAtual(Imagem)
                        ' The sprite number is the text after the last ";" in the image Tag;
                        ' "abc;12" gives 12.
                        Dim NumSprite As Integer = Val(Right(Imagem.Tag, Len(Imagem.Tag) - InStrRev(Imagem.Tag, ";", , CompareMethod.Binary)))
                        frmPrincipal.picSprite.Refresh()
                        SpriteDesenha(NumSprite, 0)
                    End If
                End If
            End If

        End With

    End Sub

    ''' <summary>
    ''' SalvarModo 1 asks for a file name and is set to -1 if the dialog is cancelled; NumAba -1
    ''' means the selected tab, otherwise a 1-based tab number.
    ''' </summary>
    Public Sub SalvaCodigo(ByRef SalvarModo As Integer, ByRef NumAba As Integer)

        On Error GoTo Erro
        Dim Caminho As String
        Dim Arquivo As String
        Dim Campo As Object
        Dim VarTela As Integer
        Dim CampoTmp() As String = {"", "", "", "", "", ""}

        'Salva Codigo
        If frmPrincipal.tabCodigo.SelectedIndex = -1 Then
            Exit Sub
        End If

        'Descobre aba e campo para salvar
        If NumAba = -1 Then
            EncontraCaixaTxtAtual(Campo)
            VarTela = frmPrincipal.tabCodigo.SelectedIndex
        Else
            Campo = frmPrincipal.Controls.Find("txtCodigo" & Val(Replace(frmPrincipal.tabCodigo.TabPages(NumAba - 1).Name, "txtCodigoAba", "")), True).FirstOrDefault
            VarTela = NumAba - 1
        End If

        'Verifica se o aquivo já foi salvo, caso não salve o arquivo
        If Len(Trim$(Campo.Tag)) <= 1 Then
            SalvarModo = 1
        End If

        If SalvarModo = 1 Then   'salvar o nome
            With frmPrincipal.dlgSaveFile
                CampoTmp(0) = "527"
                MensagemBusca(CampoTmp(0))
                .Title = CampoTmp(0)
                CampoTmp(0) = "502"
                MensagemBusca(CampoTmp(0))
                CampoTmp(1) = "501"
                MensagemBusca(CampoTmp(1))
                CampoTmp(5) = "518"
                MensagemBusca(CampoTmp(5))
                .Filter = CampoTmp(0) & "|*.bas|" & CampoTmp(1) & "|*.asm|" & CampoTmp(5) & "|*.*"
                .FileName = Replace(frmPrincipal.tabCodigo.TabPages(VarTela).Text, "*", "")
                If .ShowDialog() = DialogResult.Cancel Then
                    SalvarModo = -1
                    Exit Sub
                Else
                    .FileName = Replace(.FileName, "/", "\")
                    ' Keeps only the name after the last "\"; "C:\a\b.bas" gives "b.bas".
                    Arquivo = Right(.FileName, Len(.FileName) - InStrRev(.FileName, "\", , CompareMethod.Binary))
                    Caminho = .FileName
                End If
            End With

        End If

        If SalvarModo = 1 Then
            Campo.Parent.Text = Arquivo
            ' Stores the type prefix before the path, which is why the write below drops the first
            ' character.
            Campo.Tag = TipoArqAtual & Caminho
        Else
            ' Removing "*" from the tab caption clears its unsaved marker.
            Campo.Parent.Text = Replace(Campo.Parent.Text, "*", "")
        End If

        File.WriteAllText(Right(Campo.Tag, Len(Campo.Tag) - 1), Campo.Text)
        AtualizaMenuRecentes(2, Campo.Parent.Text, Right(Campo.Tag, Len(Campo.Tag) - 1))

        Exit Sub

' Any failure shows message 553 with the error number and description; the caller's SalvarModo is
' not set to -1 here.
Erro:
        CampoTmp(0) = "553"
        MensagemBusca(CampoTmp(0))
        MsgBox(CampoTmp(0) & Err.Number & vbCr & Err.Description, MsgBoxStyle.Critical, CampoTmp(0))
        Err.Clear()

    End Sub

    ''' <summary>
    ''' Parm 1 asks for a project file name and is set to -1 if the dialog is cancelled; when the
    ''' form Tag is empty, Parm is forced to 1.
    ''' </summary>
    Public Sub SalvaProjeto(ByRef Parm As Integer)

        On Error GoTo Erro
        Dim Caminho As String
        Dim Arquivo As String
        Dim Campo As Object
        Dim DataOut As String
        Dim NumArq As Integer
        Dim VarTela As Integer
        Dim VarObj As Object
        Dim VarTmp As String
        Dim CampoTmp(1) As String

        'Salva Projeto
        With frmPrincipal
            ' A project must have at least one code tab, otherwise message 562 is shown and
            ' nothing is written.
            If .tabCodigo.TabCount = 0 Then
                VarTmp = "562"
                MensagemBusca(VarTmp)
                MsgBox(VarTmp, MsgBoxStyle.Critical, "")
                Exit Sub
            End If
        End With

        If Trim$(frmPrincipal.Tag) = "" Then
            Parm = 1
        End If
        If Parm = 1 Then
            With frmPrincipal.dlgSaveFile
                VarTmp = "528"
                MensagemBusca(VarTmp)
                .Title = VarTmp
                VarTmp = "500"
                MensagemBusca(VarTmp)
                CampoTmp(1) = "518"
                MensagemBusca(CampoTmp(1))
                .Filter = VarTmp & "|*.itt|" & CampoTmp(1) & "|*.*"
                .FileName = Replace(frmPrincipal.Tag, "*", "")
                If .ShowDialog() = DialogResult.Cancel Then
                    Parm = -1
                    Exit Sub
                Else
                    .FileName = Replace(.FileName, "/", "\")
                    Caminho = .FileName
                End If
            End With
        Else
            Caminho = frmPrincipal.Tag
        End If

        'Salva arquivos abertos
        With frmPrincipal
            For VarTela = 1 To .tabCodigo.TabCount
                ' Only tabs whose caption carries the "*" marker are saved; a box with an empty
                ' Tag gets Save As.
                If InStr(.tabCodigo.TabPages(VarTela - 1).Text, "*") > 0 Then
                    Campo = .Controls.Find("txtCodigo" & Val(Replace(.tabCodigo.TabPages(VarTela - 1).Name, "txtCodigoAba", "")), True).FirstOrDefault
                    If Trim$(Campo.Tag) = "" Then
                        SalvaCodigo(1, VarTela)
                    Else
                        SalvaCodigo(0, VarTela)
                    End If
                End If
            Next
        End With

        'Grava Arquivo
        Arquivo = Right(Caminho, Len(Caminho) - InStrRev(Caminho, "\", , CompareMethod.Binary))
        NumArq = FreeFile()
        FileOpen(NumArq, Caminho, OpenMode.Output)
        With frmPrincipal
            PrintLine(NumArq, "IntelliTool Project")

            'salva abas codigo
            For VarTela = 1 To .tabCodigo.TabCount
                'salva Codigo
                Campo = .Controls.Find("txtCodigo" & Val(Replace(.tabCodigo.TabPages(VarTela - 1).Name, "txtCodigoAba", "")), True).FirstOrDefault
                ' Each tab writes "00|" with its prefix and path and "01|" with its bookmarks,
                ' unless its Tag is exactly "0"; "02|" with the page Tag is always written.
                If Trim$(Campo.Tag) <> "0" Then
                    PrintLine(NumArq, "00|" & Campo.Tag)

                    'Salva marcadores
                    DataOut = ""
                    For VarObj = 0 To Campo.Bookmarks.Count - 1
                        ' Bookmark line indexes are stored 1-based; bookmarks at indexes 4 and 9
                        ' give "01|5|10", and none gives "01|".
                        DataOut = DataOut & (Campo.Bookmarks.GetBookmark(VarObj).LineIndex + 1) & "|"
                    Next
                    If Len(Trim(DataOut)) > 0 Then
                        DataOut = Left(DataOut, Len(DataOut) - 1)
                    End If
                    PrintLine(NumArq, "01|" & DataOut)

                End If
                'salva nome Aba
                PrintLine(NumArq, "02|" & Campo.Parent.Tag)

            Next

            'Salva Captura
            For VarTela = 0 To .lstSpriteCaptura.Items.Count - 1
                ' The capture, screen and screen-bit lists follow as "03|", "04|" and "05|" lines,
                ' one item per line in list order.
                PrintLine(NumArq, "03|" & .lstSpriteCaptura.Items(VarTela))
            Next

            'salva Tela
            For VarTela = 0 To .lstTela.Items.Count - 1
                PrintLine(NumArq, "04|" & .lstTela.Items(VarTela))
            Next

            'salva Tela Bit
            For VarTela = 0 To .lstTelaBit14.Items.Count - 1
                PrintLine(NumArq, "05|" & .lstTelaBit14.Items(VarTela))
            Next

            FileClose(NumArq)
            ' The caption and form Tag are set only after a successful write, so later saves reuse
            ' this path without the dialog.
            .Text = "IntelliTool - " & Arquivo
            .Tag = Caminho
            AtualizaMenuRecentes(1, Arquivo, Caminho)
        End With

        Exit Sub

Erro:
        CampoTmp(0) = "553"
        MensagemBusca(CampoTmp(0))
        MsgBox(CampoTmp(0) & Err.Number & vbCr & Err.Description, MsgBoxStyle.Critical, CampoTmp(0))
        Err.Clear()
        ' Closes the project file if the failure happened while it was open.
        FileClose(NumArq)

    End Sub

End Module
