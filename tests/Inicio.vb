<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class Inicio
    ' The start: the main window loads the settings, the messages, the help, the default sprite
    ' library and the BurgerTime pieces.
    <Fact>
    Public Sub JanelaPrincipalCarregaOsDados()
        Dim F As frmPrincipal = Nothing
        Responde(Sub() F = Principal())
        Assert.Equal("IntelliTool", F.Text)
        Assert.Equal(6, F.menArqProjeto.DropDownItems.Count)
        Assert.True(F.lstMsgs.Items.Count > 0)
        Assert.Contains(F.lstHelp.Items.Cast(Of String), Function(l) l.StartsWith("PRINT|"))
        Assert.True(F.lstSpriteLibTemp.Items.Count > 0)
        Assert.True(F.lstTelaBurgerSpriteLibTemp.Items.Count >= 9)
        Dim Texto As String = "547"
        modPrincipal.MensagemBusca(Texto)
        Assert.NotEqual("547", Texto)
    End Sub
End Class
