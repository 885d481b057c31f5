''' <summary>
''' Checks the licence or activates this device through the licence service and shows the reply.
''' When an agent is logged in, the fields start with the saved user and password. Each button sends
''' whatever is typed and hands the reply to Mostra, which picks how to display it.
''' </summary>
Public Class frmLicenza

    ' ************************************************************************************************************
    ' ********** FORM LICENZA: SCADENZA DELLA LICENZA E ATTIVAZIONE DEL SERIALE DI QUESTO DISPOSITIVO
    ' ************************************************************************************************************

    Private Sub frmLicenza_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If IdAgente <> "" Then
            txtUser.Text = User
            txtPass.Text = Pass
        End If
    End Sub

    Private Sub btnVerifica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVerifica.Click
        Mostra(GetServizio_Licenza(txtUser.Text, txtPass.Text, True))
    End Sub

    Private Sub btnAttiva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAttiva.Click
        Mostra(GetServizio_Attivazione(txtUser.Text, txtPass.Text))
    End Sub

    Private Sub Mostra(ByVal Risposta As String)
        ' Una data "gg/mm/aaaa hh.mm.ss" e' la scadenza; "err:messaggio" mostra il messaggio.
        If DataValida(Risposta) Then
            lblRisposta.Text = "Scadenza: " & GetData(Risposta)
        ElseIf Microsoft.VisualBasic.Left(Risposta, 3) = "err" Then
            ' Mid from position 5 drops "err:", so "err:Attivazione non consentita" shows
            ' "Attivazione non consentita".
            lblRisposta.Text = Mid(Risposta, 5)
        Else
            lblRisposta.Text = Risposta
        End If
    End Sub
End Class
