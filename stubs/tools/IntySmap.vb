' intysmap.exe stand-in (not the real tool): checks the source map as1600 wrote with -j (the FILE
' line names an existing source, then "SSSS EEEE line" entries, start not above end); exit 0 when
' it holds, else a message and exit 1.
Partial Module Principal

    Function IntySmapVerifica(Args As List(Of String)) As Integer
        If Args.Count = 0 Then Console.WriteLine("Usage: intysmap x.smap") : Return 1
        Dim Arquivo As String = Caminho(Args(0)), Fonte As String = Nothing, Entradas As Integer
        If Not File.Exists(Arquivo) Then Console.WriteLine("Error: cannot open '" & Arquivo & "'") : Return 1
        Dim Linhas() As String = File.ReadAllLines(Arquivo)
        For n = 1 To Linhas.Length
            Dim Linha As String = Linhas(n - 1).Trim()
            If Linha = "" Or Linha.StartsWith(";") Then Continue For
            If Linha.StartsWith("FILE ") Then
                Fonte = Caminho(Mid(Linha, 6))
                If Not File.Exists(Fonte) Then Console.WriteLine("Error: line " & n & ": source '" & Fonte & "' not found") : Return 1
                Continue For
            End If
            Dim M As Match = Regex.Match(Linha, "^([0-9A-Fa-f]{4}) ([0-9A-Fa-f]{4}) (\d+)$")
            If Fonte Is Nothing Or Not M.Success OrElse CInt("&H" & M.Groups(2).Value) < CInt("&H" & M.Groups(1).Value) Then
                Console.WriteLine("Error: line " & n & ": bad map entry '" & Linha & "'") : Return 1
            End If
            Entradas += 1
        Next
        Console.WriteLine("intysmap: " & Entradas & " address ranges of '" & Fonte & "' checked")
        Return 0
    End Function

End Module
