''' <summary>
''' Runs the program's forms in the test process: a fresh data folder, the main window shown once
''' (its Load runs Inicializa), and answers to the dialogs that the jobs open.
''' </summary>
Public Module Ajuda
    Private Iniciado As Boolean
    Public Pasta As String

    ''' <summary>
    ''' The main window, shown on a fresh copy of the data files the build ships.
    ''' </summary>
    Public Function Principal() As frmPrincipal
        If Not Iniciado Then
            Iniciado = True
            Dim Origem As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("\"c, "/"c)
            ' A space in the folder's name (as in a user's name) reaches the tools' command lines.
            Pasta = Path.Combine(Path.GetTempPath(), "Intelli Tool-" & Guid.NewGuid().ToString("N"))
            For Each Arq In Directory.GetFiles(Origem, "*", SearchOption.AllDirectories).Where(Function(a) Not a.EndsWith(".dll") And Not a.EndsWith(".pdb"))
                Dim Destino = Path.Combine(Pasta, Arq.Substring(Origem.Length + 1))
                Directory.CreateDirectory(Path.GetDirectoryName(Destino))
                File.Copy(Arq, Destino)
            Next
            ' The program's own path form: "\" separators, which MONO_IOMAP=all maps back.
            modPrincipal.CaminhoAppData = Pasta.Replace("/", "\") & "\"
            modPrincipal.CaminhoLib = Pasta.Replace("/", "\") & "\prg"
            Global.IntelliTool.My.MyProject.Forms.frmPrincipal.Show()
            Application.DoEvents()
        End If
        Return Global.IntelliTool.My.MyProject.Forms.frmPrincipal
    End Function

    ''' <summary>
    ''' A file of the data folder, in the form the test process opens.
    ''' </summary>
    Public Function Arquivo(Nome As String) As String
        Principal()
        Return Path.Combine(Pasta, Nome)
    End Function

    ''' <summary>
    ''' Runs Acao while each modal dialog it opens is answered in turn: a message box by the
    ''' caption of its button ("Yes", "No", "OK", "Cancel"), a file dialog by the file name to type
    ''' ("Cancel" cancels it), one of the program's dialogs by an Action(Of Form).
    ''' Returns the titles of the message boxes seen.
    ''' </summary>
    Public Function Responde(Acao As Action, ParamArray Respostas() As Object) As List(Of String)
        Dim Fila As New Queue(Of Object)(Respostas)
        Dim Vistos As New List(Of String)
        Dim Inesperado As String = Nothing
        ' A dialog left open by its answer (e.g. a splash on its timer) waits once the answers run out.
        Dim Atendidos As New HashSet(Of Form)
        Dim Relogio As New Timer With {.Interval = 100}
        AddHandler Relogio.Tick,
            Sub()
                Dim Dialogo = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal And f.Visible)
                If Dialogo Is Nothing OrElse (Fila.Count = 0 AndAlso Atendidos.Contains(Dialogo)) Then Exit Sub
                Atendidos.Add(Dialogo)
                Relogio.Stop()
                Dim Tipo As String = Dialogo.GetType().FullName
                Dim Resposta As Object = If(Fila.Count > 0, Fila.Dequeue(), Nothing)
                If Tipo.Contains("MessageBox") Then Vistos.Add(Texto(Dialogo))
                If Resposta Is Nothing Then
                    Inesperado = Tipo & ": " & Texto(Dialogo)
                    Resposta = "Cancel"
                End If
                If TypeOf Resposta Is Action(Of Form) Then
                    CType(Resposta, Action(Of Form))(Dialogo)
                ElseIf Tipo.Contains("MessageBox") Then
                    Botao(Dialogo, Resposta, "Cancel", "No", "OK").PerformClick()
                ElseIf Resposta = "Cancel" Then
                    Botao(Dialogo, "Cancel").PerformClick()
                Else
                    Controles(Dialogo).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = Resposta
                    Botao(Dialogo, "Open", "Save").PerformClick()
                End If
                Relogio.Start()
            End Sub
        Relogio.Start()
        Try
            Acao()
            Application.DoEvents()
        Finally
            Relogio.Stop()
        End Try
        Assert.True(Inesperado Is Nothing, "unexpected dialog " & Inesperado)
        Assert.True(Fila.Count = 0, Fila.Count & " dialog(s) did not open")
        Return Vistos
    End Function

    ''' <summary>
    ''' Runs Acao as Responde does, with the IntyColor converter (prg\intycolor.exe) taken away.
    ''' </summary>
    Public Sub SemConversor(Acao As Action)
        Dim Conversor = Path.Combine(Arquivo("prg"), "intycolor.exe")
        File.Move(Conversor, Conversor & ".x")
        Try
            Responde(Acao)
        Finally
            File.Move(Conversor & ".x", Conversor)
        End Try
    End Sub

    Private Function Controles(Pai As Control) As IEnumerable(Of Control)
        Return Pai.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(Controles(c)))
    End Function

    Private Function Botao(Dialogo As Form, ParamArray Nomes() As String) As Button
        For Each Nome In Nomes
            Dim Achado = Controles(Dialogo).OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = Nome)
            If Achado IsNot Nothing Then Return Achado
        Next
        Return Nothing
    End Function

    ' Mono's message box draws its text itself; the text is in a private field.
    Private Function Texto(Dialogo As Form) As String
        Dim Campo = Dialogo.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        Return If(Campo Is Nothing, Dialogo.Text, CStr(Campo.GetValue(Dialogo)))
    End Function
End Module
