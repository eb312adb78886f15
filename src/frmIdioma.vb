' Language picker shown before the main workflow. Each radio button's name ends in a digit that
' indexes both the on-screen message and the saved setting. Choosing a button refreshes the notice
' text. OK writes the choice into frmPrincipal's parameter list, saves that list to disk, and then
' hands control to frmAbertura.
Imports System.Windows.Forms

Public Class frmIdioma

    Private Sub frmIdioma_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Shows the folder the notice refers to, under the executable's folder.
        lblIdiomaRom2.Text = Application.StartupPath & "\prg"

        ' Load runs while the form is still hidden, so the CheckedChanged handlers skip their
        ' refresh; this call fills the notice for the button checked at start.
        MsgIdioma()

    End Sub

    Private Sub btnIdiomaOk_Click(sender As Object, e As EventArgs) Handles btnIdiomaOk.Click
        Dim CaminhoParm As String = CaminhoAppData & "IntelliTool.001"
        Dim rdbIdioma As RadioButton = grpIdioma.Controls.OfType(Of RadioButton)().FirstOrDefault(Function(r) r.Checked)
        ' The last character of the button name is the language digit; for example, rdbIdioma3
        ' gives "Idioma;3".
        Dim KeyValue As String = "Idioma" & ";" & Strings.Right(rdbIdioma.Name, 1)

        With frmPrincipal
            Dim File As Integer
            ' Item 0 holds the language entry; the other parameters keep their positions.
            .lstParms.Items(0) = KeyValue

            File = FreeFile()
            ' Output mode recreates the file, so the whole list is rewritten, one item per line.
            FileOpen(File, CaminhoParm, OpenMode.Output)
            For i = 0 To .lstParms.Items.Count - 1
                PrintLine(File, .lstParms.Items(i))
            Next
            FileClose(File)

            Me.Hide()
            frmAbertura.ShowDialog()
            ' frmPrincipal is open now; a hidden frmIdioma would keep the program running after it.
            Me.Dispose()

        End With

    End Sub

    Private Sub rdbIdioma0_CheckedChanged(sender As Object, e As EventArgs) Handles rdbIdioma0.CheckedChanged
        ' CheckedChanged also fires on the button losing its check; testing Checked refreshes only
        ' for the newly chosen one.
        If Me.Visible And rdbIdioma0.Checked Then MsgIdioma()
    End Sub

    Private Sub rdbIdioma1_CheckedChanged(sender As Object, e As EventArgs) Handles rdbIdioma1.CheckedChanged
        If Me.Visible And rdbIdioma1.Checked Then MsgIdioma()
    End Sub

    Private Sub rdbIdioma2_CheckedChanged(sender As Object, e As EventArgs) Handles rdbIdioma2.CheckedChanged
        If Me.Visible And rdbIdioma2.Checked Then MsgIdioma()
    End Sub

    Private Sub rdbIdioma3_CheckedChanged(sender As Object, e As EventArgs) Handles rdbIdioma3.CheckedChanged
        If Me.Visible And rdbIdioma3.Checked Then MsgIdioma()
    End Sub

    Private Sub rdbIdioma4_CheckedChanged(sender As Object, e As EventArgs) Handles rdbIdioma4.CheckedChanged
        If Me.Visible And rdbIdioma4.Checked Then MsgIdioma()
    End Sub

    Private Sub rdbIdioma5_CheckedChanged(sender As Object, e As EventArgs) Handles rdbIdioma5.CheckedChanged
        If Me.Visible And rdbIdioma5.Checked Then MsgIdioma()
    End Sub

    Sub MsgIdioma()
        Dim rdbIdioma As RadioButton = grpIdioma.Controls.OfType(Of RadioButton)().FirstOrDefault(Function(r) r.Checked)
        ' The digit indexes Msg, whose six entries follow rdbIdioma0 to rdbIdioma5: English,
        ' Portuguese, Spanish, French, Italian, German.
        Dim Idi As Integer = Val(Strings.Right(rdbIdioma.Name, 1))
        Dim Msg() As String = New String() {
            "Before using the jzIntv emulator, you must copy the files below (not provided) into the indicated folder:",
            "Antes de utilizar o emulador jzIntv é necessário copiar os arquivos abaixo (não fornecidos) na pasta indicada:",
            "Antes de utilizar el emulador jzIntv, debes copiar los siguientes archivos (no proporcionados) en la carpeta indicada:",
            "Avant d'utiliser l'émulateur jzIntv, vous devez copier les fichiers ci-dessous (non fournis) dans le dossier indiqué:",
            "Prima di utilizzare l'emulatore jzIntv, è necessario copiare i file sottostanti (non forniti) nella cartella indicata:",
            "Bevor Sie den jzIntv-Emulator verwenden, müssen Sie die folgenden Dateien (nicht bereitgestellt) in den angegebenen Ordner kopieren:"}

        lblIdiomaRom1.Text = Msg(Idi)

    End Sub


End Class
