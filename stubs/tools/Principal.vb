' Stand-ins for the outside Windows programs IntelliTool starts (not the real tools): one console
' program that acts as the tool whose name it was started as (intybasic.exe, as1600.exe, ...).
' Started as Ferramentas.exe, its first argument names the tool (the scripts in stubs/bin do so).
' Also here: the ROM images that as1600, jzintv and the Bin2Rom converters share.
Module Principal

    Function Main() As Integer
        Dim Args As New List(Of String)(Environment.GetCommandLineArgs())
        Dim Nome As String = LCase(Path.GetFileNameWithoutExtension(Args(0)))
        Args.RemoveAt(0)
        If Nome = "ferramentas" And Args.Count > 0 Then Nome = LCase(Args(0)) : Args.RemoveAt(0)
        Try
            Select Case Nome
                Case "cmd" : Return CmdExecuta(Args)
                Case "xdg-open" : Return XdgAbre(Args)
                Case "intybasic" : Return IntyBasicCompila(Args)
                Case "as1600" : Return As1600Monta(Args)
                Case "intysmap" : Return IntySmapVerifica(Args)
                Case "jzintv" : Return JzIntvExecuta(Args)
                Case "intycolor" : Return IntyColorConverte(Args)
                Case "bt_edit" : Return BtEdit(Args)
                Case "bin2rom", "rom2bin" : Return Bin2Rom(Nome, Args)
            End Select
            Console.WriteLine("Error: unknown tool '" & Nome & "'")
        Catch ex As Exception
            Console.WriteLine("Error: " & ex.Message)
        End Try
        Return 1
    End Function

    ' Paths arrive in Windows form; "\" becomes this machine's separator.
    Function Caminho(Texto As String) As String
        Return Replace(Texto, "\", Path.DirectorySeparatorChar)
    End Function

    Function Hex4(Valor As Integer) As String
        Return Right("000" & Hex(Valor And &HFFFF), 4)
    End Function

    Class Segmento
        Public Inicio As Integer
        Public Palavras As New List(Of Integer)
    End Class

    ' A ROM image is either a .rom of the Bin2Rom stand-in ("IROM", segment count, then start, length
    ' and words of each segment) or a .bin of big-endian words placed by the [mapping] lines of the
    ' .cfg beside it, at $5000 when there is none.
    Function LeImagem(Arquivo As String) As List(Of Segmento)
        Dim Bytes() As Byte = File.ReadAllBytes(Arquivo)
        Dim Palavra = Function(i As Integer) CInt(Bytes(2 * i)) * 256 + Bytes(2 * i + 1)
        Dim Lista As New List(Of Segmento)
        If Bytes.Length Mod 2 <> 0 Then Throw New InvalidDataException("'" & Arquivo & "' is not a whole number of 16-bit words")
        If Bytes.Length >= 6 AndAlso Text.Encoding.ASCII.GetString(Bytes, 0, 4) = "IROM" Then
            Dim p As Integer = 3
            For s = 1 To Palavra(2)
                Dim Seg As New Segmento With {.Inicio = Palavra(p)}
                For i = p + 2 To p + 1 + Palavra(p + 1)
                    Seg.Palavras.Add(Palavra(i))
                Next
                p += 2 + Seg.Palavras.Count
                Lista.Add(Seg)
            Next
            Return Lista
        End If
        Dim Cfg As String = Path.ChangeExtension(Arquivo, ".cfg")
        If File.Exists(Cfg) Then
            For Each M As Match In Regex.Matches(File.ReadAllText(Cfg), "\$([0-9A-Fa-f]+)\s*-\s*\$([0-9A-Fa-f]+)\s*=\s*\$([0-9A-Fa-f]+)")
                Dim Seg As New Segmento With {.Inicio = CInt("&H" & M.Groups(3).Value)}
                For i = CInt("&H" & M.Groups(1).Value) To CInt("&H" & M.Groups(2).Value)
                    If 2 * i + 1 >= Bytes.Length Then Throw New InvalidDataException("'" & Cfg & "' maps past the end of '" & Arquivo & "'")
                    Seg.Palavras.Add(Palavra(i))
                Next
                Lista.Add(Seg)
            Next
        ElseIf Bytes.Length > 0 Then
            Lista.Add(New Segmento With {.Inicio = &H5000})
            For i = 0 To Bytes.Length \ 2 - 1
                Lista(0).Palavras.Add(Palavra(i))
            Next
        End If
        Return Lista
    End Function

    ' Writes the .bin and, beside it, the .cfg with one "$SSSS - $EEEE = $TTTT" line per segment.
    Sub GravaBin(Arquivo As String, Lista As List(Of Segmento))
        Dim Bytes As New List(Of Byte), Cfg As String = "[mapping]" & vbLf
        For Each Seg In Lista
            Cfg &= "$" & Hex4(Bytes.Count \ 2) & " - $" & Hex4(Bytes.Count \ 2 + Seg.Palavras.Count - 1) & " = $" & Hex4(Seg.Inicio) & vbLf
            For Each P In Seg.Palavras
                Bytes.Add(CByte((P >> 8) And 255)) : Bytes.Add(CByte(P And 255))
            Next
        Next
        File.WriteAllBytes(Arquivo, Bytes.ToArray())
        File.WriteAllText(Path.ChangeExtension(Arquivo, ".cfg"), Cfg)
    End Sub

    Sub GravaRom(Arquivo As String, Lista As List(Of Segmento))
        Dim Palavras As New List(Of Integer) From {Lista.Count}
        For Each Seg In Lista
            Palavras.Add(Seg.Inicio) : Palavras.Add(Seg.Palavras.Count) : Palavras.AddRange(Seg.Palavras)
        Next
        Dim Bytes As New List(Of Byte)(Text.Encoding.ASCII.GetBytes("IROM"))
        For Each P In Palavras
            Bytes.Add(CByte((P >> 8) And 255)) : Bytes.Add(CByte(P And 255))
        Next
        File.WriteAllBytes(Arquivo, Bytes.ToArray())
    End Sub

End Module
