Module Avvio
    Public Sub Main()
        ' Sul palmare la versione era scritta dall'installazione: 1.N si salva come "N".
        Globale.SetImpostazione("Versione", Reflection.Assembly.GetExecutingAssembly.GetName.Version.Minor)
        Application.Run(frmMain)
    End Sub
End Module
