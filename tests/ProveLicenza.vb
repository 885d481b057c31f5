''' <summary>
''' Checks that the licence form shows the fake service's refusals without the "err:" prefix. Also
''' checks how DataValida and GetData read an expiry date.
''' </summary>
Public Class ProveLicenza
    <Fact>
    Public Sub VerificaEAttivaMostranoIlRifiuto()
        Pannello()
        Globale.Pass = "segreto"
        Dim Licenza As New frmLicenza()
        Licenza.Show()
        ' Load copies User and Pass because Banco.Pannello set IdAgente to "7".
        Assert.Equal("mario", Licenza.txtUser.Text)
        Assert.Equal("segreto", Licenza.txtPass.Text)

        Clicca(Licenza.btnVerifica)
        Assert.Equal("Licenza non valida per questo dispositivo", Licenza.lblRisposta.Text)
        Clicca(Licenza.btnAttiva)
        Assert.Equal("Attivazione non consentita", Licenza.lblRisposta.Text)
    End Sub

    <Fact>
    Public Sub DataValidaEGetDataLeggonoLaScadenza()
        ' A trailing vbCr, as at the end of a service reply, is accepted.
        Assert.True(Globale.DataValida("16/12/2027 10.30.05" & vbCr))
        Assert.Equal(New Date(2027, 12, 16, 10, 30, 5), Globale.GetData("16/12/2027 10.30.05" & vbCr))
        ' Dashes also work as separators, and the seconds may be left out.
        Assert.True(Globale.DataValida("16-12-2027 10.30"))
        Assert.Equal(New Date(2027, 12, 16, 10, 30, 0), Globale.GetData("16-12-2027 10.30"))
        Assert.False(Globale.DataValida("err:Licenza scaduta"))
        Assert.False(Globale.DataValida("16/12/2027"))
        ' Una data che non si legge da' la data zero.
        For Each Sbagliata In {"16.12.2027 10.30", "32/12/2027 10.30", "16/13/2027 10.30", "16/12/2027"}
            Assert.Equal(Date.MinValue, Globale.GetData(Sbagliata))
        Next
    End Sub
End Class
