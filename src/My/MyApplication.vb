Namespace My
    ' The first start (no IntelliTool.001 yet) asks the language; later starts open with the splash.
    ' frmAbertura disposes itself after showing frmPrincipal, so the program ends with its last form.
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            ShutdownStyle = ApplicationServices.ShutdownMode.AfterAllFormsClose
            If Dir(CaminhoAppData & "IntelliTool.001") = "" Then MainForm = frmIdioma Else MainForm = frmAbertura
        End Sub
    End Class
End Namespace
