<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class Inicio
    <Fact>
    Public Sub CaixaDeMensagem()
        Dim r As Object = Nothing
        Dim vistos = Responde(Sub() r = MsgBox("teste de texto", MsgBoxStyle.YesNoCancel), "No")
        Console.WriteLine("vistos: " & String.Join("|", vistos) & " r=" & r.ToString)
        Dim d As New SaveFileDialog
        Responde(Sub() d.ShowDialog(), "/tmp/x.bas")
        Console.WriteLine("file: " & d.FileName)
    End Sub
End Class
