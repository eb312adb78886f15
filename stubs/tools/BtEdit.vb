' bt_edit.exe stand-in (the BurgerTime level tool; not the real one).
'   -w base.int levels.txt out.bin : out.bin = base.int (less any level block it holds) + "BTLEVELS" +
'      8 screens x 10 rows x 18 cells, one byte a cell (code 0-9 of " |=15234P*"); prints "success!".
'   -e rom levels.txt : writes the levels of such a ROM back as text, or "this is not ..." and exit 1.
Partial Module Principal

    Private Const BtCelulas As String = " |=15234P*"
    Private Const BtMarca As String = "BTLEVELS"

    Function BtEdit(Args As List(Of String)) As Integer
        If Args.Count = 4 AndAlso Args(0) = "-w" Then Return BtGrava(Caminho(Args(1)), Caminho(Args(2)), Caminho(Args(3)))
        If Args.Count = 3 AndAlso Args(0) = "-e" Then Return BtExtrai(Caminho(Args(1)), Caminho(Args(2)))
        Console.WriteLine("Usage: bt_edit -w base.int levels.txt out.bin | bt_edit -e rom.bin levels.txt")
        Return 1
    End Function

    Private Function BtGrava(Base As String, Niveis As String, Saida As String) As Integer
        Dim Linhas() As String = File.ReadAllLines(Niveis)
        If Linhas.Length = 0 OrElse (UCase(Linhas(0).Trim()) <> ";BTLEVELEDIT" And Linhas(0).Trim() <> "; " & StrDup(52, "=")) Then
            Console.WriteLine("Error: '" & Niveis & "' is not a level file") : Return 1
        End If
        ' Rows are taken as the program reads them: "<row digit> <18 cells>", the first of each digit.
        Dim Telas As New List(Of Byte()), Tela(179) As Byte, Vistas As String = ""
        For n = 2 To Linhas.Length
            Dim Linha As String = Linhas(n - 1)
            Dim Digito As String = Left(Linha, 2).Trim()
            If Linha.Trim() = "" OrElse Digito.Length <> 1 OrElse Not Char.IsDigit(Digito(0)) OrElse Vistas.Contains(Digito) Then Continue For
            Vistas &= Digito
            Dim Celulas As String = Mid(Linha, 3).TrimEnd()
            If Celulas.Length > 18 Then Console.WriteLine("Error: line " & n & ": more than 18 cells") : Return 1
            Celulas = Celulas.PadRight(18)
            For c = 0 To 17
                If BtCelulas.IndexOf(Celulas(c)) < 0 Then Console.WriteLine("Error: line " & n & ": invalid cell '" & Celulas(c) & "'") : Return 1
                Tela(CInt(Digito) * 18 + c) = CByte(BtCelulas.IndexOf(Celulas(c)))
            Next
            If Vistas.Length = 10 Or (Vistas = "012345678" And Telas.Count = 7) Then
                Telas.Add(Tela) : ReDim Tela(179) : Vistas = ""
            End If
        Next
        If Telas.Count < 8 Then Console.WriteLine("Error: '" & Niveis & "' holds " & Telas.Count & " complete screens, 8 are needed") : Return 1
        Dim Rom As New List(Of Byte)(File.ReadAllBytes(Base))
        Dim Inicio As Integer = BtAcha(Rom.ToArray())
        If Inicio >= 0 Then Rom.RemoveRange(Inicio, Rom.Count - Inicio)
        If Rom.Count Mod 2 <> 0 Then Rom.Add(0)
        Rom.AddRange(Text.Encoding.ASCII.GetBytes(BtMarca))
        For t = 0 To 7
            Rom.AddRange(Telas(t))
        Next
        File.WriteAllBytes(Saida, Rom.ToArray())
        Console.WriteLine("8 screens from '" & Path.GetFileName(Niveis) & "' written into '" & Path.GetFileName(Saida) & "' (" & Rom.Count & " bytes)")
        Console.WriteLine("success!")
        Return 0
    End Function

    Private Function BtExtrai(Rom As String, Niveis As String) As Integer
        Dim Bytes() As Byte = File.ReadAllBytes(Rom)
        Dim Inicio As Integer = BtAcha(Bytes)
        If Inicio < 0 OrElse Bytes.Length - Inicio < 8 + 1440 OrElse Bytes.Skip(Inicio + 8).Take(1440).Any(Function(b) b > 9) Then
            Console.WriteLine("this is not a BurgerTime ROM with levels: '" & Rom & "'") : Return 1
        End If
        Dim Texto As New List(Of String) From {";BTLEVELEDIT", ""}
        For t = 0 To 7
            For r = 0 To 9
                Texto.Add(r & " " & String.Concat(Bytes.Skip(Inicio + 8 + t * 180 + r * 18).Take(18).Select(Function(b) BtCelulas(b))))
            Next
            Texto.Add("")
        Next
        File.WriteAllLines(Niveis, Texto)
        Console.WriteLine("8 screens extracted from '" & Path.GetFileName(Rom) & "' into '" & Path.GetFileName(Niveis) & "'")
        Return 0
    End Function

    ' Position of the level block in a ROM, -1 without one.
    Private Function BtAcha(Bytes() As Byte) As Integer
        Dim Marca() As Byte = Text.Encoding.ASCII.GetBytes(BtMarca)
        For i = Bytes.Length - Marca.Length To 0 Step -1
            Dim Pos As Integer = i
            If Enumerable.Range(0, Marca.Length).All(Function(k) Bytes(Pos + k) = Marca(k)) Then Return i
        Next
        Return -1
    End Function

End Module
