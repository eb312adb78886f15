' intybasic.exe stand-in (the IntyBASIC compiler; not the real one): writes out.asm from in.bas, with
' each BASIC line kept as a ";[n]" comment above the statements it becomes, labels as label_NAME,
' ASM lines as they are and INCLUDE files (looked up beside in.bas, then in the library folder)
' inlined. An unterminated string or a missing INCLUDE file gives "Error:" and exit code 1.
Partial Module Principal

    Function IntyBasicCompila(Args As List(Of String)) As Integer
        Dim Titulo As String = "", Opcoes As New List(Of String), Arqs As New List(Of String)
        For i = 0 To Args.Count - 1
            If Args(i) = "--title" And i + 1 < Args.Count Then
                i += 1 : Titulo = Args(i)
            ElseIf Args(i).StartsWith("-") Then
                Opcoes.Add(Args(i))
            ElseIf Args(i) <> "" Then
                Arqs.Add(Caminho(Args(i)))
            End If
        Next
        If Arqs.Count < 2 Or Arqs.Count > 3 Then
            Console.WriteLine("Usage: intybasic [--title title] [--jlp] [--cc3] infile.bas outfile.asm [library_path]")
            Return 1
        End If
        Console.WriteLine("IntyBASIC stand-in compiler: " & Path.GetFileName(Arqs(0)) & " -> " & Path.GetFileName(Arqs(1)))
        Dim Asm As New List(Of String) From {"; Compiled from " & Arqs(0), "; Title: " & Titulo, vbTab & "ROMW 16", vbTab & "ORG $5000"}
        Asm.Add("_title:" & vbTab & "DECLE """ & Replace(Titulo, """", "'") & """, 0")
        For Each Opcao In Opcoes
            Asm.Add("_" & UCase(Opcao.TrimStart("-"c)) & vbTab & "EQU 1")
        Next
        Dim Contagem(1) As Integer
        Dim Erros As Integer = IntyBasicArquivo(Arqs(0), If(Arqs.Count > 2, Arqs(2), ""), 0, Asm, Contagem)
        If Erros > 0 Then Return 1
        File.WriteAllLines(Arqs(1), Asm)
        Console.WriteLine("Used options: " & If(Opcoes.Count = 0, "none", String.Join(" ", Opcoes)))
        Console.WriteLine(Contagem(0) & " statements, " & Contagem(1) & " labels, " & Asm.Count & " lines of assembler written.")
        Return 0
    End Function

    ' Compiles one file into Asm; lines of an included file carry the number of the INCLUDE line.
    Private Function IntyBasicArquivo(Arquivo As String, Biblioteca As String, LinhaInclude As Integer, Asm As List(Of String), Contagem() As Integer) As Integer
        Dim Erros As Integer
        Dim Linhas() As String = File.ReadAllLines(Arquivo)
        For n = 1 To Linhas.Length
            Dim Num As Integer = If(LinhaInclude > 0, LinhaInclude, n)
            Dim Linha As String = Linhas(n - 1)
            Asm.Add(";[" & Num & "] " & Linha)
            Dim Texto As String = SemComentario(Linha, "'"c)
            If Texto Is Nothing Then
                Console.WriteLine("Error: unterminated string in line " & Num & " of " & Path.GetFileName(Arquivo))
                Erros += 1 : Continue For
            End If
            Dim Rotulo As Match = Regex.Match(Texto, "^([A-Za-z_][A-Za-z0-9_]*):(.*)$")
            If Rotulo.Success Then
                Asm.Add("label_" & UCase(Rotulo.Groups(1).Value) & ":")
                Contagem(1) += 1
                Texto = Rotulo.Groups(2).Value
            End If
            Texto = Texto.Trim()
            If UCase(Texto).StartsWith("ASM ") Then
                Asm.Add(vbTab & Mid(Texto, 5))
                Continue For
            End If
            For Each Comando In PartesFora(Texto, ":"c)
                Comando = Comando.Trim()
                If Comando = "" Then Continue For
                If UCase(Comando) = "REM" Or UCase(Comando).StartsWith("REM ") Then Exit For
                If UCase(Comando).StartsWith("INCLUDE ") Then
                    Dim Nome As String = Caminho(Trim(Replace(Mid(Comando, 9), """", "")))
                    Dim Achado As String = Nothing
                    For Each Pasta In {Path.GetDirectoryName(Path.GetFullPath(Arquivo)), Biblioteca}
                        If Pasta <> "" AndAlso File.Exists(Path.Combine(Pasta, Nome)) Then Achado = Path.Combine(Pasta, Nome) : Exit For
                    Next
                    If Achado Is Nothing Then
                        Console.WriteLine("Error: cannot open INCLUDE file '" & Nome & "' in line " & Num)
                        Erros += 1
                    Else
                        Erros += IntyBasicArquivo(Achado, Biblioteca, Num, Asm, Contagem)
                    End If
                    Continue For
                End If
                Asm.Add(vbTab & Comando)
                Contagem(0) += 1
            Next
        Next
        Return Erros
    End Function

    ' The text before a comment mark outside double quotes; Nothing when a string is left open.
    Function SemComentario(Linha As String, Marca As Char) As String
        Dim Aspas As Boolean
        For i = 0 To Linha.Length - 1
            If Linha(i) = """"c Then Aspas = Not Aspas
            If Linha(i) = Marca And Not Aspas Then Return Linha.Substring(0, i)
        Next
        If Aspas Then Return Nothing
        Return Linha
    End Function

    ' Splits at a separator outside double quotes.
    Function PartesFora(Texto As String, Separador As Char) As List(Of String)
        Dim Partes As New List(Of String), Aspas As Boolean, Inicio As Integer
        For i = 0 To Texto.Length - 1
            If Texto(i) = """"c Then Aspas = Not Aspas
            If Texto(i) = Separador And Not Aspas Then Partes.Add(Texto.Substring(Inicio, i - Inicio)) : Inicio = i + 1
        Next
        Partes.Add(Texto.Substring(Inicio))
        Return Partes
    End Function

End Module
