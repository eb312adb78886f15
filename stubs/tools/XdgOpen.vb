' xdg-open stand-in (started through stubs/bin/xdg-open): the document opener. It reports the document
' it was asked to open and fails when the file is missing.
Partial Module Principal

    Function XdgAbre(Args As List(Of String)) As Integer
        If Args.Count = 0 Then Console.WriteLine("Usage: xdg-open { file | URL }") : Return 1
        Dim Arquivo As String = Args(0)
        If Arquivo.StartsWith("file://") Then Arquivo = New Uri(Arquivo).LocalPath
        Arquivo = Caminho(Arquivo)
        If Not File.Exists(Arquivo) Then Console.WriteLine("xdg-open: file '" & Arquivo & "' does not exist") : Return 2
        Console.WriteLine("xdg-open: opening '" & Arquivo & "' (" & New FileInfo(Arquivo).Length & " bytes)")
        Return 0
    End Function

End Module
