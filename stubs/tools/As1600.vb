' as1600.exe stand-in (the CP-1610 assembler; not the real one): labels, ORG, EQU, DECLE/BIDECLE, RMB
' and one word per instruction line (a 10-bit hash of its text, so the words follow the source) go
' into x.bin with its x.cfg memory map, the x.lst listing ("ERROR - " under a rejected line) and, when
' asked, the x.smap source map and the x.sym symbol table. Prints "ERRORS DETECTED n"; exit 1 when n > 0.
Partial Module Principal

    Private ReadOnly SemPalavras() As String = {"", "ROMW", "PROC", "ENDP", "MEMATTR", "CFGVAR", "SRCFILE", "LISTING"}

    Function As1600Monta(Args As List(Of String)) As Integer
        Dim Saidas As New Dictionary(Of String, String), Fonte As String = Nothing
        For i = 0 To Args.Count - 1
            If Args(i) = "-v" Then Console.WriteLine("as1600 stand-in 1.0 (CP-1610 assembler for IntelliTool)") : Return 0
            If Args(i).StartsWith("-") And i + 1 < Args.Count Then
                Saidas(Args(i)) = Caminho(Args(i + 1)) : i += 1
            ElseIf Args(i) <> "" Then
                Fonte = Caminho(Args(i))
            End If
        Next
        If Fonte Is Nothing Or Not Saidas.ContainsKey("-o") Then
            Console.WriteLine("Usage: as1600 [-v] [-j x.smap] [-s x.sym] -o x.bin [-l x.lst] x.asm")
            Return 1
        End If
        Dim Linhas() As String = File.ReadAllLines(Fonte)
        Dim Simbolos As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)
        Dim Erros(Linhas.Length - 1) As String, Partes(Linhas.Length - 1)() As String
        ' Pass 1: the line's parts, its size and the label addresses.
        Dim Pc As Integer = &H5000
        For n = 0 To Linhas.Length - 1
            Dim Texto As String = SemComentario(Linhas(n), ";"c)
            If Texto Is Nothing Then Erros(n) = "unterminated string" : Texto = ""
            Dim Rotulo As String = "", Resto As String = Texto
            If Texto <> "" AndAlso Not Char.IsWhiteSpace(Texto(0)) Then
                Dim Fim As Integer = Texto.IndexOfAny({" "c, ChrW(9), ":"c})
                If Fim < 0 Then Fim = Texto.Length
                Rotulo = Texto.Substring(0, Fim) : Resto = Texto.Substring(Fim).TrimStart(":"c)
            End If
            Resto = Resto.Trim()
            Dim Espaco As Integer = Resto.IndexOfAny({" "c, ChrW(9)})
            If Espaco < 0 Then Espaco = Resto.Length
            Partes(n) = {Rotulo, UCase(Resto.Substring(0, Espaco)), Resto.Substring(Espaco).Trim(), Resto}
            If Rotulo <> "" And Partes(n)(1) <> "EQU" Then
                If Simbolos.ContainsKey(Rotulo) Then Erros(n) = "duplicate label '" & Rotulo & "'" Else Simbolos(Rotulo) = Pc
            End If
            Dim Valor As Integer? = ValorExpr(PartesFora(Partes(n)(2), ","c)(0), Simbolos)
            Select Case Partes(n)(1)
                Case "ORG" : If Valor.HasValue Then Pc = Valor.Value
                Case "EQU" : If Valor.HasValue And Rotulo <> "" Then Simbolos(Rotulo) = Valor.Value
                Case "RMB", "RES" : If Valor.HasValue Then Pc += Valor.Value
                Case "DECLE", "BIDECLE" : Pc += ItensDecle(Partes(n)(2), Simbolos, Nothing).Count * If(Partes(n)(1) = "BIDECLE", 2, 1)
                Case Else : If Not SemPalavras.Contains(Partes(n)(1)) Then Pc += 1
            End Select
        Next
        ' Pass 2: the words, the segments, the listing and the source map.
        Dim Segs As New List(Of Segmento), Lst As New List(Of String), Smap As New List(Of String)
        Dim NumErros As Integer, Total As Integer
        Pc = &H5000
        For n = 0 To Linhas.Length - 1
            Dim Palavras As New List(Of Integer)
            If Erros(n) Is Nothing Then
                Dim Valor As Integer? = ValorExpr(PartesFora(Partes(n)(2), ","c)(0), Simbolos)
                Select Case Partes(n)(1)
                    Case "ORG", "EQU", "RMB", "RES"
                        If Not Valor.HasValue Then
                            Erros(n) = "bad or undefined value '" & Partes(n)(2) & "'"
                        ElseIf Partes(n)(1) = "ORG" Then
                            Pc = Valor.Value
                        ElseIf Partes(n)(1) = "EQU" Then
                            If Partes(n)(0) = "" Then Erros(n) = "EQU without a label" Else Simbolos(Partes(n)(0)) = Valor.Value
                        Else
                            Pc += Valor.Value
                        End If
                    Case "DECLE", "BIDECLE"
                        For Each Item In ItensDecle(Partes(n)(2), Simbolos, Erros(n))
                            If Partes(n)(1) = "BIDECLE" Then Palavras.Add(Item And 255) : Palavras.Add((Item >> 8) And 255) Else Palavras.Add(Item And &HFFFF)
                        Next
                    Case Else
                        ' Each instruction line takes one 10-bit word here, whatever its operands.
                        ' The real as1600 encodes CP-1610 opcodes, where an instruction such as
                        ' MVII or J takes two or three words, so the addresses of all later lines
                        ' differ from what it would give.
                        If Not SemPalavras.Contains(Partes(n)(1)) Then Palavras.Add(CodigoTexto(Partes(n)(3)))
                End Select
            End If
            If Erros(n) IsNot Nothing Then Palavras.Clear()
            If Palavras.Count > 0 Then
                If Segs.Count = 0 OrElse Segs.Last.Inicio + Segs.Last.Palavras.Count <> Pc Then Segs.Add(New Segmento With {.Inicio = Pc})
                Segs.Last.Palavras.AddRange(Palavras)
                Smap.Add(Hex4(Pc) & " " & Hex4(Pc + Palavras.Count - 1) & " " & (n + 1))
            End If
            ' Listing: address and up to 4 words a line, then the source line.
            Dim Grupos As New List(Of String) From {Space(26)}
            For p = 0 To Palavras.Count - 1 Step 4
                Grupos.Add(Hex4(Pc + p) & "  " & String.Join(" ", Palavras.Skip(p).Take(4).Select(Function(w) Hex4(w))))
            Next
            If Grupos.Count > 1 Then Grupos.RemoveAt(0)
            Lst.Add(Grupos(0).PadRight(26) & Linhas(n))
            Lst.AddRange(Grupos.Skip(1))
            If Erros(n) IsNot Nothing Then Lst.Add("ERROR - line " & (n + 1) & ": " & Erros(n)) : NumErros += 1
            Pc += Palavras.Count : Total += Palavras.Count
        Next
        If Saidas.ContainsKey("-l") Then File.WriteAllLines(Saidas("-l"), Lst)
        If NumErros = 0 Then
            GravaBin(Saidas("-o"), Segs)
            Smap.Insert(0, "; source map") : Smap.Insert(1, "FILE " & Path.GetFullPath(Fonte))
            If Saidas.ContainsKey("-j") Then File.WriteAllLines(Saidas("-j"), Smap)
            If Saidas.ContainsKey("-s") Then File.WriteAllLines(Saidas("-s"), Simbolos.OrderBy(Function(s) s.Value).Select(Function(s) Hex4(s.Value) & " " & s.Key))
        End If
        Console.WriteLine(Path.GetFileName(Fonte) & ": " & Linhas.Length & " lines, " & Total & " words in " & Segs.Count & " segments")
        Console.WriteLine("ERRORS DETECTED " & NumErros)
        Return If(NumErros > 0, 1, 0)
    End Function

    ' The values of a DECLE list; a string gives one word per character. Erro gets the first fault.
    Private Function ItensDecle(Texto As String, Simbolos As Dictionary(Of String, Integer), ByRef Erro As String) As List(Of Integer)
        Dim Itens As New List(Of Integer)
        If Texto.Trim() = "" Then Return Itens
        For Each Item In PartesFora(Texto, ","c)
            Item = Item.Trim()
            If Item.Length >= 2 AndAlso Item.StartsWith("""") AndAlso Item.EndsWith("""") Then
                Itens.AddRange(Item.Substring(1, Item.Length - 2).Select(Function(c) AscW(c)))
            Else
                Dim Valor As Integer? = ValorExpr(Item, Simbolos)
                If Not Valor.HasValue And Erro Is Nothing Then Erro = "bad or undefined value '" & Item & "'"
                Itens.Add(If(Valor, 0))
            End If
        Next
        Return Itens
    End Function

    ' Numbers ($hex, decimal, 'c'), symbols, and sums or differences of them.
    Private Function ValorExpr(Texto As String, Simbolos As Dictionary(Of String, Integer)) As Integer?
        Dim Total As Integer, Achou As Boolean
        ' Only + and - join terms in this stub. A term such as 2*3, a parenthesised expression or
        ' a shift operator makes the whole value undefined and the line an error, while the real
        ' as1600 evaluates those operators.
        For Each M As Match In Regex.Matches(Texto.Trim().TrimStart("#"c), "([+-]?)\s*([^+\-\s]+)\s*")
            Dim T As String = M.Groups(2).Value, V As Integer
            If T.StartsWith("$") Then
                If Not Integer.TryParse(T.Substring(1), Globalization.NumberStyles.HexNumber, Nothing, V) Then Return Nothing
            ElseIf Char.IsDigit(T(0)) Then
                If Not Integer.TryParse(T, V) Then Return Nothing
            ElseIf T.Length = 3 AndAlso T(0) = "'"c AndAlso T(2) = "'"c Then
                V = AscW(T(1))
            ElseIf Simbolos.ContainsKey(T) Then
                V = Simbolos(T)
            Else
                Return Nothing
            End If
            Total += If(M.Groups(1).Value = "-", -V, V) : Achou = True
        Next
        If Not Achou Then Return Nothing
        Return Total
    End Function

    Private Function CodigoTexto(Texto As String) As Integer
        Dim Codigo As Integer
        For Each C In UCase(Regex.Replace(Texto, "\s+", " "))
            Codigo = (Codigo * 31 + AscW(C)) And &H3FF
        Next
        Return Codigo
    End Function

End Module
