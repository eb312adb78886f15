' intycolor.exe stand-in (the BMP to Intellivision screen converter; not the real one): cuts the BMP
' into 8x8 tiles, gives each tile the nearest Intellivision colours (background = its most used one,
' foreground = the next), one GRAM card per distinct pattern from card N (-oN), and writes out.bas
' with a "bitmaps_0" block (DATA, or BITMAP with -i; DECLE in assembler without -b) and a "cards"
' block of Foreground/Background screen words. -fx/-fy flip the picture, -n leaves out the program that
' shows it, -p prints the card map, -r writes the picture as converted. Output line 1 is the heading,
' on every path; line 2 starts with "Used" on success.
Partial Module Principal

    Private ReadOnly CoresInty() As Integer = {&HC0005, &H2DFF, &HFF3D10, &HC9CFAB, &H386B3F, &HA756, &HFAEA50, &HFFFCFF, &HBDACC8, &H24B8FF, &HFFB41F, &H546E00, &HFF4E57, &HA496FF, &H75CC80, &HB51A58}

    Function IntyColorConverte(Args As List(Of String)) As Integer
        Dim Opcoes As New List(Of String), Relatorio As String = Nothing, Deslocamento As Integer, Arqs As New List(Of String)
        Console.WriteLine("IntyColor stand-in: BMP to Intellivision cards")
        For i = 0 To Args.Count - 1
            If Args(i) = "-r" And i + 1 < Args.Count Then
                i += 1 : Relatorio = Caminho(Args(i))
            ElseIf Args(i).StartsWith("-o") Then
                Deslocamento = CInt(Val(Mid(Args(i), 3)))
            ElseIf {"-b", "-i", "-p", "-n", "-fx", "-fy"}.Contains(Args(i)) Then
                Opcoes.Add(Args(i))
            ElseIf Args(i).StartsWith("-") Then
                Console.WriteLine("Error: unknown option '" & Args(i) & "'") : Return 1
            ElseIf Args(i) <> "" Then
                Arqs.Add(Caminho(Args(i)))
            End If
        Next
        If Arqs.Count < 2 Or Arqs.Count > 3 Then Console.WriteLine("Usage: intycolor [-b] [-i] [-p] [-n] [-fx] [-fy] [-oN] [-r report.bmp] image.bmp output.bas [library]") : Return 1
        Dim Bytes() As Byte = File.ReadAllBytes(Arqs(0))
        If Bytes.Length < 2 OrElse Bytes(0) <> AscW("B") OrElse Bytes(1) <> AscW("M") Then Console.WriteLine("Error: '" & Arqs(0) & "' is not a BMP file") : Return 1
        Dim Imagem As New Bitmap(New MemoryStream(Bytes))
        If Imagem.Width Mod 8 <> 0 Or Imagem.Height Mod 8 <> 0 Then Console.WriteLine("Error: the size is not a multiple of 8 pixels") : Return 1
        If Opcoes.Contains("-fx") Then Imagem.RotateFlip(RotateFlipType.RotateNoneFlipX)
        If Opcoes.Contains("-fy") Then Imagem.RotateFlip(RotateFlipType.RotateNoneFlipY)
        Dim Colunas As Integer = Imagem.Width \ 8, Linhas As Integer = Imagem.Height \ 8
        Dim Padroes As New List(Of String), Palavras(Colunas * Linhas - 1) As Integer, Bits(7) As Integer
        Dim Relato As New Bitmap(Imagem.Width, Imagem.Height)
        For t = 0 To Palavras.Length - 1
            Dim X0 As Integer = (t Mod Colunas) * 8, Y0 As Integer = (t \ Colunas) * 8, Cores(63) As Integer
            For p = 0 To 63
                Cores(p) = CorProxima(Imagem.GetPixel(X0 + p Mod 8, Y0 + p \ 8))
            Next
            Dim Ordem = Cores.GroupBy(Function(c) c).OrderByDescending(Function(g) g.Count()).Select(Function(g) g.Key).ToList()
            Dim Fundo As Integer = Ordem(0), Frente As Integer = If(Ordem.Count > 1, Ordem(1), 7)
            ' Foreground/Background mode has 8 foreground colours only: swap the two when that helps.
            If Frente > 7 And Fundo <= 7 Then
                Dim Troca As Integer = Frente
                Frente = Fundo : Fundo = Troca
            End If
            For r = 0 To 7
                Bits(r) = 0
                For c = 0 To 7
                    If Cores(r * 8 + c) <> Fundo Then Bits(r) = Bits(r) Or (128 >> c)
                    Relato.SetPixel(X0 + c, Y0 + r, Color.FromArgb(255, Color.FromArgb(CoresInty(If(Cores(r * 8 + c) <> Fundo, Frente And 7, Fundo)))))
                Next
            Next
            Dim Padrao As String = String.Join(",", Bits)
            If Not Padroes.Contains(Padrao) Then Padroes.Add(Padrao)
            Dim Cartao As Integer = Deslocamento + Padroes.IndexOf(Padrao)
            Palavras(t) = (Cartao << 3) Or &H800 Or (Frente And 7) Or ((Fundo And 3) << 9) Or (((Fundo >> 2) And 1) << 13) Or (((Fundo >> 3) And 1) << 12)
        Next
        If Deslocamento + Padroes.Count > 64 Then Console.WriteLine("Error: " & Padroes.Count & " cards from card " & Deslocamento & " do not fit in the 64 GRAM cards") : Return 1
        Console.WriteLine("Used " & Padroes.Count & " GRAM cards, from card " & Deslocamento & ", for " & Colunas & "x" & Linhas & " tiles")

        Dim Bas As Boolean = Opcoes.Contains("-b"), Dados As String = If(Bas, vbTab & "DATA ", vbTab & "DECLE ")
        Dim Saida As New List(Of String) From {If(Bas, "'", ";") & " Converted from " & Path.GetFileName(Arqs(0)) & " by the IntyColor stand-in"}
        If Not Opcoes.Contains("-n") Then
            Saida.AddRange({vbTab & "MODE 1", vbTab & "WAIT", vbTab & "DEFINE " & Deslocamento & "," & Padroes.Count & ",bitmaps_0", vbTab & "WAIT",
                            vbTab & "SCREEN cards,0,0," & Colunas & "," & Linhas & "," & Colunas, "stub_loop:", vbTab & "WAIT", vbTab & "GOTO stub_loop", ""})
        End If
        Saida.Add("bitmaps_0:")
        For Each Padrao In Padroes
            Dim Linha() As Integer = Padrao.Split(","c).Select(Function(b) CInt(b)).ToArray()
            If Bas And Opcoes.Contains("-i") Then
                Saida.AddRange(Linha.Select(Function(b) vbTab & "BITMAP """ & String.Concat(Enumerable.Range(0, 8).Select(Function(c) If((b And (128 >> c)) <> 0, "X", "."))) & """"))
            Else
                Saida.Add(Dados & String.Join(",", Enumerable.Range(0, 4).Select(Function(k) "$" & Hex4(Linha(2 * k) Or (Linha(2 * k + 1) << 8)))))
            End If
        Next
        Saida.Add("")
        Saida.Add("cards:")
        For r = 0 To Linhas - 1
            Saida.Add(Dados & String.Join(",", Palavras.Skip(r * Colunas).Take(Colunas).Select(Function(w) "$" & Hex4(w))))
        Next
        File.WriteAllLines(Arqs(1), Saida)
        Console.WriteLine("Wrote '" & Path.GetFileName(Arqs(1)) & "' (" & If(Bas, "BASIC", "assembler") & ")")
        If Opcoes.Contains("-p") Then
            For r = 0 To Linhas - 1
                Console.WriteLine(String.Join(" ", Palavras.Skip(r * Colunas).Take(Colunas).Select(Function(w) Right("0" & ((w >> 3) And 63), 2))))
            Next
        End If
        If Relatorio IsNot Nothing Then Relato.Save(Relatorio, Imaging.ImageFormat.Bmp) : Console.WriteLine("Report picture '" & Path.GetFileName(Relatorio) & "'")
        Return 0
    End Function

    Private Function CorProxima(Cor As Color) As Integer
        Dim Melhor As Integer, Menor As Integer = Integer.MaxValue
        For i = 0 To 15
            Dim R As Integer = Cor.R - ((CoresInty(i) >> 16) And 255), G As Integer = Cor.G - ((CoresInty(i) >> 8) And 255), B As Integer = Cor.B - (CoresInty(i) And 255)
            If R * R + G * G + B * B < Menor Then Menor = R * R + G * G + B * B : Melhor = i
        Next
        Return Melhor
    End Function

End Module
