Public Class frmLogin

    ' ************************************************************************************************************
    ' ********** FORM DI ACCESSO: LA LICENZA DELL'AGENTE DA' L'IdAgente E IL SITO DA' SitoWeb
    ' ************************************************************************************************************

    Private Sub frmLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtUser.Text = GetImpostazione("User")
        txtPass.Text = Decrypt(GetImpostazione("Pass"))
        chkAutoLogin.Checked = GetImpostazione("AutoLogin") <> ""
        If chkAutoLogin.Checked Then Accedi()
    End Sub

    Private Sub btnAccedi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccedi.Click
        Accedi()
    End Sub

    Private Sub Accedi()
        Dim Risposta As String

        Risposta = GetServizio_Licenza(txtUser.Text, txtPass.Text)

        ' Una risposta vuota o "err:messaggio" e' un rifiuto: il form resta aperto per un altro tentativo.
        If Risposta = "" Or Microsoft.VisualBasic.Left(Risposta, 3) = "err" Then
            IdAgente = ""
            MsgBox(Mid(Risposta, 5), MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' La prima riga e' l'IdAgente ("0" = amministratore)
        IdAgente = Split(Risposta, vbCr)(0)
        User = txtUser.Text
        Pass = txtPass.Text
        Sito_http = "http://" & GetImpostazione("Sito")
        SitoWeb = Sito_http & "/" & GetServizio_CartellaRoot() & "/"

        SetImpostazione("User", User)
        SetImpostazione("Pass", Encrypt(Pass))
        SetImpostazione("AutoLogin", IIf(chkAutoLogin.Checked, "True", ""))
        Close()
    End Sub
End Class
