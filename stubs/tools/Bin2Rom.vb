' bin2rom.exe / rom2bin.exe stand-ins (the Bin2Rom converters; not the real ones): "bin2rom x.bin"
' writes x.rom from x.bin and the x.cfg beside it; "rom2bin x.rom" writes x.bin and x.cfg back. The
' .rom has this stand-in's own layout (see LeImagem). A missing or malformed input gives "Error:".
Partial Module Principal

    Function Bin2Rom(Nome As String, Args As List(Of String)) As Integer
        If Args.Count = 0 Then Console.WriteLine("Usage: " & Nome & " input") : Return 1
        Dim Entrada As String = Caminho(Args(0))
        If Not File.Exists(Entrada) Then Console.WriteLine("Error: cannot open input file '" & Entrada & "'") : Return 1
        Dim Bytes() As Byte = File.ReadAllBytes(Entrada)
        Dim ERom As Boolean = Bytes.Length >= 4 AndAlso Text.Encoding.ASCII.GetString(Bytes, 0, 4) = "IROM"
        If ERom <> (Nome = "rom2bin") Then Console.WriteLine("Error: '" & Entrada & "' is not a " & If(ERom, "BIN", "ROM") & " file") : Return 1
        Dim Lista As List(Of Segmento) = LeImagem(Entrada)
        If Lista.Count = 0 Then Console.WriteLine("Error: '" & Entrada & "' holds no data") : Return 1
        Dim Saida As String = Path.ChangeExtension(Entrada, If(ERom, ".bin", ".rom"))
        If ERom Then GravaBin(Saida, Lista) Else GravaRom(Saida, Lista)
        For Each Seg In Lista
            Console.WriteLine("segment $" & Hex4(Seg.Inicio) & " - $" & Hex4(Seg.Inicio + Seg.Palavras.Count - 1) & " (" & Seg.Palavras.Count & " words)")
        Next
        Console.WriteLine("'" & Path.GetFileName(Entrada) & "' converted into '" & Path.GetFileName(Saida) & "'")
        Return 0
    End Function

End Module
