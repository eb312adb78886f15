' cmd.exe stand-in (started through stubs/bin/cmd.exe): "/c > LOG PROGRAM ARGS 2>&1" runs PROGRAM with
' ARGS, writes its standard output (and, with 2>&1, its errors) into LOG and returns its exit code.
Partial Module Principal

    Function CmdExecuta(Args As List(Of String)) As Integer
        Dim Log As String = Nothing, Junta As Boolean, Comando As New List(Of String)
        Dim i As Integer = 0
        Do While i < Args.Count
            If LCase(Args(i)) = "/c" And Comando.Count = 0 Then
            ElseIf Args(i) = "2>&1" Then
                Junta = True
            ElseIf Args(i) = ">" And i + 1 < Args.Count Then
                i += 1 : Log = Caminho(Args(i))
            ElseIf Args(i).StartsWith(">") Then
                Log = Caminho(Args(i).Substring(1))
            Else
                Comando.Add(Args(i))
            End If
            i += 1
        Loop
        If Comando.Count = 0 Then Return 0
        Dim Saida As TextWriter = Console.Out
        If Log IsNot Nothing Then Saida = New StreamWriter(Log, False)
        ' Each argument is quoted again, since Mono splits the argument line like a Unix shell.
        Dim Info As New ProcessStartInfo(Caminho(Comando(0)), String.Join(" ", Comando.Skip(1).Select(Function(a) """" & a.Replace("\", "\\").Replace("""", "\""") & """")))
        Info.UseShellExecute = False : Info.RedirectStandardOutput = True : Info.RedirectStandardError = True
        Dim Prc As Process
        Try
            Prc = Process.Start(Info)
        Catch ex As Exception
            Saida.WriteLine("'" & Comando(0) & "' is not recognized as an internal or external command, operable program or batch file.")
            Saida.Close()
            Return 9009
        End Try
        AddHandler Prc.OutputDataReceived, Sub(s, e) Escreve(Saida, e.Data)
        AddHandler Prc.ErrorDataReceived, Sub(s, e) Escreve(If(Junta, Saida, Console.Error), e.Data)
        Prc.BeginOutputReadLine() : Prc.BeginErrorReadLine()
        Prc.WaitForExit()
        SyncLock Saida
            Saida.Flush()
            If Log IsNot Nothing Then Saida.Close()
        End SyncLock
        Return Prc.ExitCode
    End Function

    Private Sub Escreve(Saida As TextWriter, Linha As String)
        If Linha Is Nothing Then Exit Sub
        SyncLock Saida
            Saida.WriteLine(Linha)
        End SyncLock
    End Sub

End Module
