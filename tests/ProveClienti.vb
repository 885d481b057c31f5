''' <summary>
''' Tests choosing, creating and editing customers against the fake server, with agent 7 set by
''' Banco.Pannello. Cerca records every list the customer dialog finds, so one test can check
''' several searches. The other tests fill frmRegistrati and check that a saved customer comes back
''' from the server and reaches the panel, while a refusal or an unreachable server leaves the form
''' open and no customer chosen.
''' </summary>
Public Class ProveClienti
    ' Cerca nel dialogo dei clienti e ne annota l'elenco trovato in Elenchi.
    Private Elenchi As New List(Of String)
    Private Sub Cerca(ByVal f As frmSelCliente, ByVal Codice As String, ByVal Nome As String)
        f.txtCodice.Text = Codice
        f.txtDesc.Text = Nome
        Clicca(f.btnCerca)
        Elenchi.Add(String.Join(",", f.lstClienti.Items.Cast(Of String)))
    End Sub

    <Fact>
    Public Sub SceltaClienteDalPannello()
        Dim Pannello = Banco.Pannello()
        Pannello.Show()
        Intanto(Of frmSelCliente)(Sub(f)
                                      ' Code "1" matches ids starting with 1, and only agent 7's
                                      ' customers. The name "BIANCHI" is matched
                                      ' case-insensitively anywhere in the description.
                                      Cerca(f, "1", "")
                                      Cerca(f, "", "BIANCHI")
                                      f.lstClienti.SelectedIndex = 0
                                  End Sub)
        Clicca(Pannello.btnCliente)

        Assert.Equal({"Rossi Mario,Rosa Anna", "Bianchi Srl"}, Elenchi)
        ' Index 0 of the last search, Bianchi Srl, becomes the panel's customer by its id.
        Assert.Equal("2", Globale.IdCliente)
        Assert.Equal("Bianchi Srl", Pannello.txtCliente.Text)
        Assert.True(Pannello.picUtente.Visible)
        Assert.Equal(0, Globale.IdSelezione)
    End Sub

    <Fact>
    Public Sub ChiudereSenzaSceltaTogliIlCliente()
        Dim Pannello = Banco.Pannello()
        Pannello.Show()
        Globale.IdCliente = "1"
        Pannello.txtCliente.Text = "Rossi Mario"
        Pannello.picUtente.Visible = True
        Intanto(Of frmSelCliente)(Sub(f)
                                      Cerca(f, "", "nessuno")
                                      f.Close()
                                  End Sub)
        Clicca(Pannello.btnCliente)

        Assert.Equal({""}, Elenchi)
        ' Closing with no pick sets the id to "0", not to an empty string.
        Assert.Equal("0", Globale.IdCliente)
        Assert.Equal("", Pannello.txtCliente.Text)
        Assert.False(Pannello.picUtente.Visible)
    End Sub

    <Fact>
    Public Sub NuovoClienteSoloConIlConsenso()
        Dim Pannello = Banco.Pannello()
        Pannello.Show()
        ChiudiMessaggi()
        Clicca(Pannello.picNuovoCliente)
        Dim Scheda = Application.OpenForms.OfType(Of frmRegistrati).Single()
        Assert.StartsWith("Ai sensi del D.Lgs. 196/2003", Scheda.txtPrivacy.Text)
        Scheda.txtDescCliente.Text = "Gialli Ugo"
        Scheda.txtCap.Text = "00100"
        Scheda.txtCitta.Text = "Roma"
        Scheda.txtProvincia.Text = "RM"

        Clicca(Scheda.btnInvia)
        Assert.Equal({"Accettare le condizioni sulla privacy!"}, Messaggi)
        ' Without consent nothing is sent, so the search for Gialli as agent 7 still finds
        ' nothing.
        Assert.Equal("", Globale.GetUrl2(SitoProva & "p_get_clienti.asp?DescCliente=Gialli&IdAgente=7"))

        Scheda.chkAccetto.Checked = True
        Clicca(Scheda.btnInvia)
        Assert.True(Scheda.IsDisposed)
        Assert.Equal("Gialli Ugo (00100 Roma RM)", Pannello.txtCliente.Text)
        ' On the fake server a new customer gets the highest id plus one and belongs to the
        ' sending agent, so agent 7's search now finds it.
        Assert.Equal(Globale.IdCliente & "|||Gialli Ugo", Globale.GetUrl2(SitoProva & "p_get_clienti.asp?DescCliente=Gialli&IdAgente=7"))
        Assert.Equal(Globale.IdCliente, Pannello.txtCliente.Tag)
    End Sub

    <Fact>
    Public Sub ModificaClienteSalvaSulloStesso()
        Dim Pannello = Banco.Pannello()
        Globale.IdCliente = "21"
        Clicca(Pannello.picUtente)
        Dim Scheda = Application.OpenForms.OfType(Of frmRegistrati).Single()
        Assert.Equal("Neri Spa", Scheda.txtDescCliente.Text)
        Assert.Equal("Genova", Scheda.txtCitta.Text)
        Assert.Equal("11223344556", Scheda.txtPartitaIva.Text)
        Scheda.txtDescCliente.Text = "Neri & Figli Spa"
        Scheda.txtTelefono.Text = "+39 010 999999"

        Clicca(Scheda.btnInvia)
        Assert.Equal("21", Globale.IdCliente)
        ' DescCliente is the first field of the reply, so StartsWith checks both the new name and
        ' the field order.
        Assert.StartsWith("DescCliente=Neri & Figli Spa" & vbCr, Globale.GetServizio_DatiUtente("21"))
        Assert.Contains("Telefono=+39 010 999999" & vbCr, Globale.GetServizio_DatiUtente("21"))
        Assert.Equal("Neri & Figli Spa (16100 Genova GE)", Pannello.txtCliente.Text)
    End Sub

    <Fact>
    Public Sub UnaRispostaErrLasciaApertaLaScheda()
        Dim Pannello = Banco.Pannello()
        ChiudiMessaggi()
        Dim Scheda As New frmRegistrati With {.Nuovo = True}
        Scheda.Show()
        Scheda.chkAccetto.Checked = True
        Clicca(Scheda.btnInvia)

        Assert.Equal({"Inserire la denominazione"}, Messaggi)
        Assert.False(Scheda.IsDisposed)

        ' Un server irraggiungibile o una pagina in errore sono un rifiuto, non un id.
        Scheda.txtDescCliente.Text = "Gialli Ugo"
        ' SenzaServer points the proxy at closed port 1, so the send fails and a second message
        ' appears.
        SenzaServer(Sub() Clicca(Scheda.btnInvia))
        Assert.Equal(2, Messaggi.Count)
        Assert.False(Scheda.IsDisposed)
        Assert.Equal("", Globale.IdCliente)
        Assert.Equal("", Pannello.txtCliente.Text)
        ' The fake server answers an unknown page with 404, and the test expects GetUrl2 to turn
        ' that into an "err:" text too.
        Assert.StartsWith("err:", Globale.GetUrl2(SitoProva & "p_nessuna.asp"))
    End Sub
End Class
