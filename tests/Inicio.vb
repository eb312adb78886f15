<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class Inicio
    <Fact>
    Public Sub CaminhosDoPrograma()
        Console.WriteLine("StartupPath=" & Application.StartupPath)
        Console.WriteLine("AD=" & IntelliTool.modPrincipal.CaminhoAppData)
        Assert.EndsWith("\", IntelliTool.modPrincipal.CaminhoAppData)
    End Sub
End Class
