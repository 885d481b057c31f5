Public Class ProveAccesso
    <Fact>
    Public Sub ConnettiVieneRifiutatoDalServizioLicenze()
        Dim Pannello = Banco.Pannello()
        Pannello.Show()
        Pannello.txtSito.Text = "negozio.example"
        ChiudiMessaggi()
        Intanto(Of frmLogin)(Sub(f)
                                 f.txtUser.Text = "mario"
                                 f.txtPass.Text = "segreto"
                                 Clicca(f.btnAccedi)
                                 ' Accedi keeps the form open after a refusal, so the action
                                 ' closes it itself.
                                 f.Close()
                             End Sub)
        Clicca(Pannello.btnConnetti)

        ' The fake licence service always refuses, and Accedi shows the text without its "err:"
        ' prefix.
        Assert.Equal({"Licenza non valida per questo dispositivo"}, Messaggi)
        Assert.Equal("", Globale.IdAgente)
        Assert.Equal("Disconnesso", Pannello.lblStato.Text)
        Assert.False(Pannello.btnCliente.Visible)
        ' The typed site is saved even though the login is refused.
        Assert.Equal("negozio.example", Globale.GetImpostazione("Sito"))
    End Sub

    <Fact>
    Public Sub IlSitoConHttpVieneRespintoPrimaDelDialogo()
        Dim Pannello = Banco.Pannello()
        Globale.SetImpostazione("Sito", "negozio.example")
        Pannello.txtSito.Text = "http://negozio.example"
        Dim Aperto As Boolean = False
        ChiudiMessaggi()
        Intanto(Of frmLogin)(Sub(f)
                                 Aperto = True
                                 f.Close()
                             End Sub)
        Clicca(Pannello.btnConnetti)

        Assert.Equal({"Inserire il sito senza http://"}, Messaggi)
        Assert.False(Aperto)
        Assert.Equal("negozio.example", Globale.GetImpostazione("Sito"))
    End Sub

    <Fact>
    Public Sub LAccessoAutomaticoUsaIDatiSalvatiSenzaClic()
        Dim Pannello = Banco.Pannello()
        Globale.SetImpostazione("Sito", "negozio.example")
        Globale.SetImpostazione("User", "mario")
        Globale.SetImpostazione("Pass", Globale.Encrypt("segreto"))
        Globale.SetImpostazione("AutoLogin", "True")
        Dim Campi As String = Nothing
        ChiudiMessaggi()
        Intanto(Of frmLogin)(Sub(f)
                                 Campi = f.txtUser.Text & "/" & f.txtPass.Text & "/" & f.chkAutoLogin.Checked & "/" & Messaggi.Count
                                 f.Close()
                             End Sub)
        Pannello.Show()

        ' The final 1 is the refusal already shown by the automatic login in Load; Intanto holds
        ' the action until ChiudiMessaggi has closed and recorded that message.
        Assert.Equal("mario/segreto/True/1", Campi)
        Assert.Equal("", Globale.IdAgente)
    End Sub
End Class
