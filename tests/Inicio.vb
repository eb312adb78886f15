<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class Inicio
    ' The start: the main window loads the settings, the messages, the help, the default sprite
    ' library and the BurgerTime pieces.
    <Fact>
    Public Sub JanelaPrincipalCarregaOsDados()
        Dim F As frmPrincipal = Nothing
        Responde(Sub() F = Principal())
        Assert.Equal("IntelliTool", F.Text)
        ' Recent projects come after the 6 fixed items.
        Assert.Equal(5, F.menArqProjeto.DropDownItems.IndexOf(F.menArqProjetoSeparador0))
        Assert.Contains(F.lstHelp.Items.Cast(Of String), Function(l) l.StartsWith("PRINT|"))
        Assert.True(F.lstSpriteLibTemp.Items.Count > 0)
        Assert.True(F.lstTelaBurgerSpriteLibTemp.Items.Count >= 9)
        Dim Texto As String = "547"
        modPrincipal.MensagemBusca(Texto)
        Assert.NotEqual("547", Texto)
    End Sub

    ' First start: no IntelliTool.001, so frmIdioma comes first; its Ok writes the settings with
    ' the chosen language and shows the splash, which shows the main window. Later starts open
    ' with the splash.
    <Fact>
    Public Sub PrimeiroInicioPedeIdiomaDepoisAbertura()
        Dim F = Principal()
        Dim Parms = Arquivo("IntelliTool.001")
        Dim Original = F.lstParms.Items(0)
        File.Delete(Parms)
        Assert.IsType(Of frmIdioma)(FormInicial())
        Try
            Dim Idioma As New frmIdioma
            Idioma.Show()
            Idioma.rdbIdioma1.Checked = True
            ' The splash is left to its timer.
            Responde(Sub() Idioma.btnIdiomaOk.PerformClick(), New Action(Of Form)(Sub(splash) Assert.IsType(Of frmAbertura)(splash)))
            Assert.Equal("Idioma;1", File.ReadAllLines(Parms)(0))
            Assert.Equal(F.lstParms.Items.Count, File.ReadAllLines(Parms).Length)
            Assert.True(F.Visible)
            Assert.True(Idioma.IsDisposed)
            Assert.IsType(Of frmAbertura)(FormInicial())
        Finally
            F.lstParms.Items(0) = Original
            ' The shared window was already open when the splash went modal, and Mono leaves it
            ' disabled when a modal form ends by Dispose; at a real first start it opens after.
            F.Enabled = True
        End Try
    End Sub

    Private Function FormInicial() As Form
        Dim App As New Global.IntelliTool.My.MyApplication
        Const Oculto = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
        App.GetType().GetMethod("OnCreateMainForm", Oculto).Invoke(App, Nothing)
        Return App.GetType().GetProperty("MainForm", Oculto).GetValue(App)
    End Function
End Class
