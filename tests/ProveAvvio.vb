''' <summary>
''' Runs Avvio.Main as at startup, with an Intanto action closing the panel so that Application.Run
''' returns. Main overwrites the saved "9" with the assembly's minor version, and that is what the
''' panel shows. Closing the panel must also dispose the cart page it opened.
''' </summary>
Public Class ProveAvvio
    <Fact>
    Public Sub LaVersioneSalvataAllAvvioSiVedeNelPannello()
        Pannello()
        Globale.SetImpostazione("Versione", "9")
        Dim Letta As String = Nothing
        Intanto(Of frmMain)(Sub(f)
                                Letta = f.lblVersione.Text
                                f.Close()
                            End Sub)
        Avvio.Main()
        Assert.Equal(CStr(GetType(frmMain).Assembly.GetName().Version.Minor), Letta)
    End Sub

    <Fact>
    Public Sub ChiudereIlPannelloChiudeAncheLePagineAperte()
        Pannello()
        Dim Carrello As frmWeb = Nothing
        Intanto(Of frmMain)(Sub(f)
                                Clicca(f.picCarrello)
                                Carrello = Application.OpenForms.OfType(Of frmWeb).Single()
                                f.Close()
                            End Sub)
        Avvio.Main()
        Assert.True(Carrello.IsDisposed)
    End Sub
End Class
