''' <summary>
''' Tests the catalogue, cart, orders and update pages opened from the panel, plus Encrypt and
''' Decrypt. Scegli walks down the category dialogs, choosing one entry per level and recording each
''' path label. Gruppo reads the catalogue's private Gruppo field by reflection to see which
''' category was reached.
''' </summary>
Public Class ProvePagine
    Private Function Gruppo(ByVal Catalogo As frmCatalogo) As Long
        Return GetType(frmCatalogo).GetField("Gruppo", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Catalogo)
    End Function

    ' Scende nell'albero delle categorie scegliendo a ogni livello la voce indicata.
    Private Percorsi As New List(Of String)
    ''' <summary>
    ''' Intanto handles exactly Voci.Length dialogs, one per level. Livello is shared across those
    ''' runs, so each dialog picks the next entry.
    ''' </summary>
    Private Sub Scegli(ByVal Catalogo As frmCatalogo, ByVal ParamArray Voci() As String)
        Dim Livello As Integer = 0
        Intanto(Of frmSelCategoria)(Sub(f)
                                        Percorsi.Add(f.lblPercorso.Text)
                                        Livello += 1
                                        f.lstGruppi.SelectedIndex = f.lstGruppi.Items.IndexOf(Voci(Livello - 1))
                                    End Sub, Voci.Length)
        Clicca(Catalogo.btnCat)
    End Sub

    <Fact>
    Public Sub LeCategorieScendonoFinoAllaFoglia()
        Dim Pannello = Banco.Pannello()
        Clicca(Pannello.picCatalogo)
        Dim Catalogo = Application.OpenForms.OfType(Of frmCatalogo).Single()

        Scegli(Catalogo, "Ferramenta", "Utensili", "Martelli")
        Assert.Equal(5, Gruppo(Catalogo))
        ' Each label is read before choosing, so the leaf Martelli never appears. The fake server
        ' builds a label by following parents up to Tutte, giving "Ferramenta > Utensili" for the
        ' third level.
        Assert.Equal({"Categoria: Tutte", "Categoria: Ferramenta", "Categoria: Ferramenta > Utensili"}, Percorsi)
        Assert.Equal(0, Globale.IdSelezione)

        Scegli(Catalogo, "Giardinaggio", "Sementi")
        Assert.Equal(7, Gruppo(Catalogo))
        ' Choosing the same path again must land on the same group, 7.
        Scegli(Catalogo, "Giardinaggio", "Sementi")
        Assert.Equal(7, Gruppo(Catalogo))
    End Sub

    <Fact>
    Public Sub CatalogoCarrelloEOrdiniSiApronoColCliente()
        Dim Pannello = Banco.Pannello()
        Globale.IdCliente = "2"
        Globale.NomeCliente = "Bianchi Srl"
        Globale.User = "mario+ordini@example.com"
        Clicca(Pannello.picCatalogo)
        Clicca(Pannello.picCarrello)
        Clicca(Pannello.picOrdini)

        Assert.Equal("Bianchi Srl", Application.OpenForms.OfType(Of frmCatalogo).Single().lblNome.Text)
        Assert.Equal("Bianchi Srl", Application.OpenForms.OfType(Of frmOrdini).Single().lblNome.Text)
        Dim Carrello = Application.OpenForms.OfType(Of frmWeb).Single()
        Assert.Equal("Bianchi Srl", Carrello.lblNome.Text)
        Assert.Equal("Carrello", Carrello.Text)
        ' The user name is escaped in the query, so + becomes %2B and @ becomes %40.
        Assert.Equal(SitoProva & "p_Carrello.asp?IdCliente=2&IdAgente=7&ConUserName=mario%2Bordini%40example.com", Carrello.SitoWeb)
        Clicca(Carrello.btnChiudi)
        Assert.True(Carrello.IsDisposed)
    End Sub

    <Fact>
    Public Sub GliOrdiniPrendonoIlClienteScelto()
        Dim Pannello = Banco.Pannello()
        Dim Ordini As New frmOrdini()
        Ordini.Show()
        Intanto(Of frmSelCliente)(Sub(f)
                                      f.txtDesc.Text = "rossi"
                                      Clicca(f.btnCerca)
                                      f.lstClienti.SelectedIndex = 0
                                  End Sub)
        Clicca(Ordini.btnCliente)

        Assert.Equal("Rossi Mario", Ordini.txtCliente.Text)
        ' The Tag holds the id as the Long 1, not as text.
        Assert.Equal(1L, Ordini.txtCliente.Tag)

        ' La scelta fatta negli ordini non diventa il cliente del pannello.
        Intanto(Of frmSelCliente)(Sub(f) f.Close())
        Clicca(Pannello.btnCliente)
        ' Closing the panel's dialog with no pick gives "0", so the earlier choice made in the
        ' orders form never reached Globale.IdCliente.
        Assert.Equal("0", Globale.IdCliente)
        Assert.Equal("", Pannello.txtCliente.Text)
    End Sub

    <Fact>
    Public Sub AggiornamentiConfrontaLaVersione()
        Dim Pannello = Banco.Pannello()
        ChiudiMessaggi()
        Clicca(Pannello.picAggiornamenti)
        ' With Versione "1" no update is reported, but with "0" the server's version is newer and
        ' the message gives the link. With no server there is nothing to compare, so no update is
        ' reported.
        Globale.SetImpostazione("Versione", "0")
        Clicca(Pannello.picAggiornamenti)
        SenzaServer(Sub() Clicca(Pannello.picAggiornamenti))

        Assert.Equal(3, Messaggi.Count)
        Assert.Equal("Nessun aggiornamento rilevato!", Messaggi(0))
        Assert.Contains(" al link http://www.vendor.example/download/SymezaNetMobile.exe ", Messaggi(1))
        Assert.Equal("Nessun aggiornamento rilevato!", Messaggi(2))
    End Sub

    <Fact>
    Public Sub EncryptEDecryptConLaChiave()
        Assert.Equal("segreto", Globale.Decrypt(Globale.Encrypt("segreto")))
        ' These fixed pairs pin the exact output for a given key, so a change to the scheme fails
        ' here even if round trips still work.
        Assert.Equal(ChrW(218) & ChrW(218), Globale.Encrypt("ab", "xy"))
        Assert.Equal("ab", Globale.Decrypt(ChrW(218) & ChrW(218), "xy"))
        Assert.Equal(ChrW(45), Globale.Encrypt(ChrW(200), "dd"))
        Assert.Equal(ChrW(200), Globale.Decrypt(ChrW(45), "dd"))
        Assert.NotEqual("segreto", Globale.Decrypt(Globale.Encrypt("segreto"), "altra"))
    End Sub
End Class
