' jzintv.exe stand-in (the Intellivision emulator and its debugger; not the real one). A normal run
' checks the ROM and the files it is given, reports what it would run and exits. With -d it is a
' command loop over an image of the ROM: a stand-in CPU executes one line of the --src-map source
' (or one word) a step, R0 taking the word, R1 summing the words into the flags, R7 the address, and
' the replies have the shapes frmDebug reads: status lines (registers, flags, instruction, cycles in
' fixed columns), "breakpoints" lines, memory lines with "    # " from column 50, GRAM rows, 'gram….gif'.
Partial Module Principal

    Private Memoria(65535) As Integer, NaRom(65535) As Boolean, Registros(7) As Integer, Bandeiras As String = "I", Ciclos As Long
    Private Pontos As New SortedSet(Of Integer), Historico As New List(Of Integer), Inicio As Integer = &H5000
    Private Vigias As New Dictionary(Of String, List(Of Integer())) From {{"@", New List(Of Integer())}, {"w", New List(Of Integer())}}
    Private Fontes As New Dictionary(Of Integer, String), Tamanhos As New Dictionary(Of Integer, Integer)
    Private Rotulos As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)
    Private Chaves As New Dictionary(Of String, Boolean)

    Function JzIntvExecuta(Args As List(Of String)) As Integer
        Dim Depura As Boolean, Rom As String = Nothing, Arquivos As New Dictionary(Of String, String)
        For i = 0 To Args.Count - 1
            If Args(i) = "-d" Then
                Depura = True
            ElseIf {"-e", "-g", "-E"}.Contains(Args(i)) And i + 1 < Args.Count Then
                Arquivos(Args(i)) = Caminho(Args(i + 1)) : i += 1
            ElseIf Args(i).StartsWith("--") And Args(i).Contains("=") Then
                Arquivos(Left(Args(i), InStr(Args(i), "="))) = Caminho(Mid(Args(i), InStr(Args(i), "=") + 1))
            ElseIf Not Args(i).StartsWith("-") And Args(i) <> "" Then
                Rom = Caminho(Args(i))
            End If
        Next
        If Rom Is Nothing Then Console.WriteLine("Usage: jzintv [-d] [options] rom.bin") : Return 1
        If Arquivos.ContainsKey("--gfx-palette=") AndAlso Arquivos("--gfx-palette=").StartsWith("default_") Then Arquivos.Remove("--gfx-palette=")
        For Each Arquivo In {Rom}.Concat(Arquivos.Values)
            If Not File.Exists(Arquivo) Then Console.WriteLine("Error: cannot open '" & Arquivo & "'") : Return 1
        Next
        Dim Segs As List(Of Segmento) = LeImagem(Rom)
        For Each Seg In Segs
            For k = 0 To Seg.Palavras.Count - 1
                Memoria((Seg.Inicio + k) And &HFFFF) = Seg.Palavras(k) : NaRom((Seg.Inicio + k) And &HFFFF) = True
            Next
        Next
        If Segs.Count > 0 Then Inicio = Segs(0).Inicio
        Console.WriteLine("jzIntv stand-in: '" & Path.GetFileName(Rom) & "', " & Segs.Sum(Function(s) s.Palavras.Count) & " words in " & Segs.Count & " segments from $" & Hex4(Inicio))
        If Not Depura Then
            Console.WriteLine("Would run it with " & String.Join(", ", Arquivos.Keys) & " and options " & String.Join(" ", Args.Where(Function(a) a.StartsWith("-") And Not Arquivos.Keys.Any(Function(k) a.StartsWith(k)))))
            Return 0
        End If
        ' The debugger: BIOS images, source map and symbols, then one reply per command line.
        If Arquivos.ContainsKey("-e") Then CarregaBytes(Arquivos("-e"), &H1000, 2)
        If Arquivos.ContainsKey("-g") Then CarregaBytes(Arquivos("-g"), &H3000, 1)
        If Arquivos.ContainsKey("--src-map=") Then
            Dim Fonte() As String = {}
            For Each Linha In File.ReadAllLines(Arquivos("--src-map="))
                Dim M As Match = Regex.Match(Linha, "^([0-9A-Fa-f]{4}) ([0-9A-Fa-f]{4}) (\d+)$")
                If Linha.StartsWith("FILE ") AndAlso File.Exists(Caminho(Mid(Linha, 6))) Then Fonte = File.ReadAllLines(Caminho(Mid(Linha, 6)))
                If M.Success AndAlso CInt(M.Groups(3).Value) <= Fonte.Length Then
                    Fontes(CInt("&H" & M.Groups(1).Value)) = Regex.Replace(Fonte(CInt(M.Groups(3).Value) - 1).Trim(), "\s+", " ")
                    Tamanhos(CInt("&H" & M.Groups(1).Value)) = CInt("&H" & M.Groups(2).Value) - CInt("&H" & M.Groups(1).Value) + 1
                End If
            Next
        End If
        If Arquivos.ContainsKey("--sym-file=") Then CarregaSimbolos(Arquivos("--sym-file="))
        ' A real Intellivision, and jzIntv with it, starts the CPU at $1000 in the EXEC, but this
        ' stub sets R7 to the first ROM segment (or $5000), so stepping begins in the cartridge
        ' itself.
        Registros(6) = &H2F0 : Registros(7) = Inicio
        Console.WriteLine("Debugger ready: " & Fontes.Count & " source lines, " & Rotulos.Count & " symbols")
        Console.WriteLine(Estado())
        Do
            Console.Write("> ") : Console.Out.Flush()
            Dim Comando As String = Console.ReadLine()
            If Comando Is Nothing OrElse Not Responde(Comando.Trim()) Then Exit Do
        Loop
        Console.Out.Flush()
        Return 0
    End Function

    ' Answers one command; False ends the session.
    Private Function Responde(Comando As String) As Boolean
        Dim Nome As String = Regex.Match(Comando, "^(b\?|@\?|w\?|bb|bi|gs|gt|ni|o[0-3]|[a-zA-Z!@%^$#</])").Value
        Dim Resto As String = Comando.Substring(Nome.Length).Trim()
        ' The first value follows the command directly and the second comes after a space
        ' ("m5000 40"), so "gt 64" has no first value.
        Dim Parte() As String = (Comando.Substring(Nome.Length) & " ").Split({" "c}, 2)
        Dim P1 As String = Parte(0).Trim(), P2 As String = Parte(1).Trim()
        Dim Endereco As Integer = If(Numero(P1, True), Registros(7))
        Select Case Nome
            Case "" : If Comando <> "" Then Console.WriteLine("Unknown command '" & Comando & "'")
            Case "q" : Console.WriteLine("Exiting.") : Return False
            Case "s", "t", "f", "r"
                ' With no count, r stops after 100000 steps or at a breakpoint, while jzIntv's run
                ' command keeps going until a breakpoint or a stop from the user.
                Dim Vezes As Integer = If(Numero(P1, False), If(Nome = "r", 100000, 1))
                For k = 1 To Vezes
                    Executa()
                    If Nome = "s" Or Nome = "t" Then Console.WriteLine(Estado())
                    If Pontos.Contains(Registros(7)) Then Console.WriteLine("Hit breakpoint at $" & Hex4(Registros(7))) : Exit For
                Next
                If Nome = "r" Or Nome = "f" Then Console.WriteLine(Estado())
            Case "b", "n"
                If Nome = "b" Then
                    Pontos.Add(Endereco)
                ElseIf Not Pontos.Remove(Endereco) Then
                    Console.WriteLine("No breakpoint at $" & Hex4(Endereco)) : Exit Select
                End If
                Console.WriteLine(If(Nome = "b", "Set", "Cleared") & " breakpoint at $" & Hex4(Endereco) & Rotulo(Endereco))
            Case "b?"
                Console.WriteLine("breakpoints: " & Pontos.Count & " set")
                For Each Ponto In Pontos
                    Console.WriteLine(">> $" & Hex4(Ponto) & Rotulo(Ponto))
                Next
            Case "e", "p"
                Dim Valor As Integer = If(Numero(P2, True), 0)
                Memoria(Endereco) = Valor And &HFFFF
                Console.WriteLine(If(Nome = "e", "Entered", "Poked") & " $" & Hex4(Valor) & " at $" & Hex4(Endereco))
                Vigia("w", Endereco, 1, "Write")
            Case "g"
                Dim Reg As Integer = CInt(Val(P1.TrimStart("R"c, "r"c))) And 7
                Registros(Reg) = If(Numero(P2, True), 0) And &HFFFF
                Console.WriteLine("R" & Reg & " = $" & Hex4(Registros(Reg)))
            Case "m"
                Dim Quantos As Integer = If(Numero(P2, True), &H40)
                For a = Endereco To Endereco + Quantos - 1 Step 8
                    Dim Palavras = Enumerable.Range(a, 8).Select(Function(x) Memoria(x And &HFFFF)).ToList()
                    Console.WriteLine((Hex4(a) & ":  " & String.Join(" ", Palavras.Select(Function(w) Hex4(w)))).PadRight(49) & "    # " &
                                      String.Concat(Palavras.Select(Function(w) If((w And 255) >= 32 And (w And 255) < 127, ChrW(w And 255), "."c))))
                Next
            Case "u"
                Dim a As Integer = Endereco
                For k = 1 To If(Numero(P2, False), 10)
                    If Rotulo(a) <> "" Then Console.WriteLine(Rotulo(a).Trim() & ":")
                    ' jzIntv disassembles each word into a CP1610 mnemonic here, but this stub
                    ' shows only the mapped source line or a DECLE of the raw word.
                    Console.WriteLine("$" & Hex4(a) & ":  " & Hex4(Memoria(a)) & "  " & Instrucao(a))
                    a = Proximo(a)
                Next
            Case "@", "w"
                Dim Faixa() As Integer = {Endereco, If(Numero(P2, True), Endereco)}
                Dim Lista As List(Of Integer()) = Vigias(Nome), Tipo As String = If(Nome = "@", "reads", "writes")
                Dim Achada = Lista.FirstOrDefault(Function(f) f(0) = Faixa(0) And f(1) = Faixa(1))
                If Achada Is Nothing Then Lista.Add(Faixa) Else Lista.Remove(Achada)
                Console.WriteLine(If(Achada Is Nothing, "Now", "No longer") & " watching " & Tipo & " at $" & Hex4(Faixa(0)) & "-$" & Hex4(Faixa(1)))
            Case "@?", "w?"
                Dim Lista As List(Of Integer()) = Vigias(Nome.Substring(0, 1)), Tipo As String = If(Nome = "@?", "reads", "writes")
                If Lista.Count = 0 Then Console.WriteLine("Not watching any " & Tipo)
                For Each Faixa In Lista
                    Console.WriteLine("Watching " & Tipo & " at $" & Hex4(Faixa(0)) & "-$" & Hex4(Faixa(1)))
                Next
            Case "gs" : Console.WriteLine("GRAM snapshot written to '" & GramGif() & "'")
            Case "gt"
                Dim Cartao As Integer = If(Numero(P1, False), 0)
                For c = Cartao To Math.Min(63, Cartao + If(Numero(P2, False), 64) - 1)
                    Console.WriteLine("G:  card " & Right("0" & c, 2) & " at $" & Hex4(&H3800 + c * 8))
                    For r = 0 To 7
                        Dim Linha As Integer = Memoria(&H3800 + c * 8 + r) And 255
                        Console.WriteLine("    " & String.Concat(Enumerable.Range(0, 8).Select(Function(b) If((Linha And (128 >> b)) <> 0, "#"c, "."c))) & "  $" & Right("0" & Hex(Linha), 2))
                    Next
                Next
            ' The limit is only echoed and not kept, so it changes nothing about later steps,
            ' unlike in jzIntv.
            Case "ni" : Chaves("ni") = True : Console.WriteLine("Non-interruptible instruction limit: " & If(Numero(P1, False), 0))
            ' These switches are only stored in Chaves and echoed, and Executa never reads them,
            ' whereas in jzIntv each one changes how the emulation, its halting or its logging
            ' behaves.
            Case "%", "^", "$", "#", "bb", "bi", "z", "x", "a", "h"
                Dim Nomes As New Dictionary(Of String, String) From {{"%", "Drop GRAM reads"}, {"^", "Drop GRAM writes"}, {"$", "STIC FIFO loads"}, {"#", "Halt on display blanking"},
                    {"bb", "Halt on BUSRQ"}, {"bi", "Halt on INTRM"}, {"z", "Timestamps"}, {"x", "CPU read/write display"}, {"a", "Memory access logging"}, {"h", "History logging"}}
                Chaves(Nome) = Not (Chaves.ContainsKey(Nome) AndAlso Chaves(Nome))
                Console.WriteLine(Nomes(Nome) & " now " & If(Chaves(Nome), "ON", "OFF"))
            Case "d"
                File.WriteAllText("dump.cpu", Estado() & vbLf)
                File.WriteAllBytes("dump.mem", Memoria.SelectMany(Function(w) {CByte((w >> 8) And 255), CByte(w And 255)}).ToArray())
                Console.WriteLine("CPU state dumped to 'dump.cpu', memory to 'dump.mem'")
            Case "!"
                If Historico.Count = 0 Then Console.WriteLine("History is empty")
                For Each a In Historico.Skip(Math.Max(0, Historico.Count - If(Numero(P1, False), 40)))
                    Console.WriteLine("$" & Hex4(a) & "  " & Instrucao(a))
                Next
            Case "<"
                If Not File.Exists(Caminho(Resto)) Then Console.WriteLine("Cannot open script '" & Resto & "'") : Exit Select
                For Each Linha In File.ReadAllLines(Caminho(Resto))
                    If Linha.Trim() <> "" AndAlso Not Responde(Linha.Trim()) Then Return False
                Next
            Case "l"
                If Not File.Exists(Caminho(Resto)) Then Console.WriteLine("Cannot open symbol file '" & Resto & "'") : Exit Select
                Console.WriteLine("Loaded " & CarregaSimbolos(Caminho(Resto)) & " symbols from '" & Resto & "'")
            Case "/"
                Dim Achados = Rotulos.Where(Function(s) If(Resto.StartsWith("$"), s.Value = If(Numero(Resto, True), -1), s.Key.IndexOf(Resto, StringComparison.OrdinalIgnoreCase) >= 0)).ToList()
                If Achados.Count = 0 Then Console.WriteLine("No symbol matches '" & Resto & "'")
                For Each S In Achados
                    Console.WriteLine(S.Key & " = $" & Hex4(S.Value))
                Next
            ' Only the choice is echoed: every later reply keeps the same shape, whereas jzIntv
            ' changes how it prints its output.
            Case "o0", "o1", "o2", "o3" : Console.WriteLine("Output format " & Nome.Substring(1))
            Case Else : Console.WriteLine("Unknown command '" & Comando & "'")
        End Select
        Return True
    End Function

    ' One step of the stand-in CPU: the word at R7 goes into R0 and is added to R1.
    Private Sub Executa()
        ' No CP1610 instruction is decoded here, unlike in jzIntv: branches, calls, stack use and
        ' stores in the program have no effect, so R7 only moves forward through Proximo, and the
        ' flags come from this sum alone.
        Dim Pc As Integer = Registros(7), Palavra As Integer = Memoria(Pc), Soma As Integer = Registros(1) + Memoria(Pc)
        Historico.Add(Pc)
        Vigia("@", Pc, If(Tamanhos.ContainsKey(Pc), Tamanhos(Pc), 1), "Read")
        Bandeiras = If((Palavra And &H8000) <> 0, "S", "") & If(Soma > &HFFFF, "C", "") & If(((Registros(1) Xor Soma) And (Palavra Xor Soma) And &H8000) <> 0, "O", "") & If(Palavra = 0, "Z", "") & "I"
        Registros(0) = Palavra : Registros(1) = Soma And &HFFFF
        Ciclos += 6 + 2 * If(Tamanhos.ContainsKey(Pc), Tamanhos(Pc), 1)
        Registros(7) = Proximo(Pc)
    End Sub

    ' The next line's address; past the end of the ROM the program starts over.
    Private Function Proximo(Pc As Integer) As Integer
        Dim Seguinte As Integer = (Pc + If(Tamanhos.ContainsKey(Pc), Tamanhos(Pc), 1)) And &HFFFF
        Return If(NaRom(Seguinte) Or Not NaRom(Pc), Seguinte, Inicio)
    End Function

    ' Registers in columns 1-39, flags in 41-48, the instruction in 51-68, the cycles in the last 8.
    Private Function Estado() As String
        Return String.Join(" ", Registros.Select(Function(r) Hex4(r))) & " " & Bandeiras.PadRight(8, "-"c) & "  " &
               Left(Instrucao(Registros(7)).PadRight(18), 18) & " " & Ciclos.ToString().PadLeft(8)
    End Function

    Private Function Instrucao(Endereco As Integer) As String
        If Fontes.ContainsKey(Endereco) Then Return Fontes(Endereco)
        Return "DECLE $" & Hex4(Memoria(Endereco))
    End Function

    Private Function Rotulo(Endereco As Integer) As String
        Dim Nomes = Rotulos.Where(Function(s) s.Value = Endereco).Select(Function(s) s.Key).ToList()
        Return If(Nomes.Count = 0, "", " " & String.Join(" ", Nomes))
    End Function

    ' A hex number ($ optional) or a symbol when Hexa, else a decimal count; Nothing when absent.
    Private Function Numero(Texto As String, Hexa As Boolean) As Integer?
        Dim Valor As Integer
        If Texto = "" Then Return Nothing
        If Hexa And Integer.TryParse(Texto.TrimStart("$"c), Globalization.NumberStyles.HexNumber, Nothing, Valor) Then Return Valor And &HFFFF
        If Hexa And Rotulos.ContainsKey(Texto) Then Return Rotulos(Texto)
        If Not Hexa And Integer.TryParse(Texto, Valor) Then Return Valor
        Return Nothing
    End Function

    Private Sub Vigia(Tipo As String, Endereco As Integer, Quantos As Integer, Texto As String)
        For a = Endereco To Endereco + Quantos - 1
            Dim Pos As Integer = a
            If Vigias(Tipo).Any(Function(f) Pos >= f(0) And Pos <= f(1)) Then Console.WriteLine(Texto & " $" & Hex4(Memoria(a)) & " at $" & Hex4(a))
        Next
    End Sub

    Private Function CarregaSimbolos(Arquivo As String) As Integer
        Dim Quantos As Integer
        For Each M As Match In Regex.Matches(File.ReadAllText(Arquivo), "(?m)^([0-9A-Fa-f]{4,8}) +(\S+)\s*$")
            Rotulos(M.Groups(2).Value) = CInt("&H" & M.Groups(1).Value) And &HFFFF : Quantos += 1
        Next
        Return Quantos
    End Function

    ' BIOS images: exec.bin as 16-bit words, grom.bin as bytes.
    Private Sub CarregaBytes(Arquivo As String, Endereco As Integer, Largura As Integer)
        Dim Bytes() As Byte = File.ReadAllBytes(Arquivo)
        For i = 0 To Bytes.Length \ Largura - 1
            Memoria((Endereco + i) And &HFFFF) = If(Largura = 2, CInt(Bytes(2 * i)) * 256 + Bytes(2 * i + 1), Bytes(i))
        Next
    End Sub

    ' The 64 GRAM cards ($3800-$39FF, one byte a row) as a 16x4-card GIF in the current folder.
    Private Function GramGif() As String
        Dim Nome As String, n As Integer
        Do
            Nome = "gram" & n.ToString("0000") & ".gif" : n += 1
        Loop While File.Exists(Nome)
        Using Imagem As New Bitmap(128, 32)
            For c = 0 To 63
                For r = 0 To 7
                    For b = 0 To 7
                        Imagem.SetPixel((c Mod 16) * 8 + b, (c \ 16) * 8 + r, If((Memoria(&H3800 + c * 8 + r) And (128 >> b)) <> 0, Color.White, Color.Black))
                    Next
                Next
            Next
            Imagem.Save(Nome, Imaging.ImageFormat.Gif)
        End Using
        Return Nome
    End Function

End Module
