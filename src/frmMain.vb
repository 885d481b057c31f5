' Main form that gates the catalog, cart, new-customer, orders and customer controls on the login
' result, using shared state in Globale rather than values passed between forms. Load restores the
' saved site, reads the version label and may trigger the connect handler directly for auto-login.
' Connect saves the site, shows the login dialog modally, then reads Globale.IdAgente to decide
' what to show. Customer selection and the cart URL both read Globale fields that the dialogs
' leave behind.
Imports System.Windows.Forms

Public Class frmMain

    Private Sub picCatalogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picCatalogo.Click
        Dim fCatalogo As New frmCatalogo()
        Cursor.Current = Cursors.WaitCursor
        ' Show raises the form's Load synchronously and then returns, so Loading is True only for
        ' code that runs inside Show.
        fCatalogo.Loading = True
        fCatalogo.Show()
        fCatalogo.Loading = False
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub picCarrello_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picCarrello.Click
        Dim fWeb As New frmWeb()
        Dim FieldAzzeraAgenti As String
        Cursor.Current = Cursors.WaitCursor
        ' A disposed form is replaced by a fresh instance and the whole setup is retried. Any
        ' other exception leaves the loop and propagates.
        Do
            Try
                fWeb.Text = "Carrello"
                ' An agent id of "0" or empty adds the AzzeraAgenti flag. For example, IdAgente
                ' "0" makes the URL end with "&ConUserName=<escaped user>&AzzeraAgenti=true".
                If Globale.IdAgente = "0" Or Globale.IdAgente = "" Then
                    FieldAzzeraAgenti = "&AzzeraAgenti=true"
                Else
                    FieldAzzeraAgenti = ""
                End If
                fWeb.SitoWeb = Globale.SitoWeb & "p_Carrello.asp?IdCliente=" & _
                                Globale.IdCliente & "&IdAgente=" & _
                                Globale.IdAgente & "&ConUserName=" & Uri.EscapeDataString(Globale.User) & _
                                FieldAzzeraAgenti
                fWeb.Show()
            Catch ex As ObjectDisposedException
                fWeb.Dispose()
                fWeb = New frmWeb()
                Continue Do
            End Try
            Exit Do
        Loop
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnConnetti_Click(ByVal sender As System.Object, _
                                  ByVal e As System.EventArgs) _
                                  Handles btnConnetti.Click

        Dim fLogin As New frmLogin()
        If LCase(Strings.Left(txtSito.Text, 7)) = "http://" Then
            MsgBox("Inserire il sito senza http://", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' The site is stored before the modal login dialog runs. The IdAgente test below reads
        ' whatever that dialog left in Globale.
        Globale.SetImpostazione("Sito", txtSito.Text)
        fLogin.ShowDialog()
        If Globale.IdAgente <> "" Then
            picStato.Image = picConnesso.Image
            ' "0" marks an administrator, and any other non-empty id marks an agent. An empty id
            ' hides every customer and order control again.
            If Globale.IdAgente = "0" Then
                lblStato.Text = "Connesso - Amministratore"
            Else
                lblStato.Text = "Connesso - Agente"
            End If
            lblStato.ForeColor = System.Drawing.Color.Green
            picCatalogo.Visible = True
            picCarrello.Visible = True
            picNuovoCliente.Visible = True
            btnCliente.Visible = True
            lblCliente.Visible = True
            txtCliente.Visible = True
            picOrdini.Visible = True
        Else
            picStato.Image = picDisconnesso.Image
            lblStato.Text = "Disconnesso"
            lblStato.ForeColor = System.Drawing.Color.Red
            picCatalogo.Visible = False
            picCarrello.Visible = False
            picNuovoCliente.Visible = False
            btnCliente.Visible = False
            lblCliente.Visible = False
            txtCliente.Visible = False
            picOrdini.Visible = False
        End If
    End Sub

    Private Sub frmMain_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Closing the main form ends the application, including any forms opened with Show.
        System.Windows.Forms.Application.Exit()
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Globale.CheckAggiornamenti()
        ' The site field is filled first so that an auto-login call validates and saves the stored
        ' site.
        txtSito.Text = Globale.GetImpostazione("Sito")
        If Globale.GetImpostazione("AutoLogin") <> "" Then
            btnConnetti_Click(Me, New System.EventArgs())
        End If
        lblVersione.Text = Globale.GetImpostazione("Versione")
    End Sub

    Private Sub btnCliente_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) Handles btnCliente.Click
        Dim fSelCliente As New frmSelCliente()
        Dim AppoggioTag As Long

        ' A Tag that is Nothing or not numeric counts as 0. A Tag of "5" gives 5, and
        ' Servizio_Login is then skipped after a selection.
        AppoggioTag = IIf(IsNumeric(txtCliente.Tag), txtCliente.Tag, 0)

        fSelCliente.ShowDialog()

        ' A zero IdSelezione after the dialog clears the current customer and always calls
        ' Servizio_Login.
        If Globale.IdSelezione <> 0 Then
            Globale.IdCliente = Globale.IdSelezione
            Globale.NomeCliente = Globale.strSelezione
            txtCliente.Text = Globale.NomeCliente
            picUtente.Visible = True
            ' IdSelezione is cleared so a later run of this handler does not read an old value as
            ' a new choice.
            Globale.IdSelezione = 0
            If AppoggioTag = 0 Then Globale.Servizio_Login()
        Else
            picUtente.Visible = False
            Globale.IdCliente = 0
            Globale.NomeCliente = ""
            txtCliente.Text = Globale.NomeCliente
            Globale.Servizio_Login()
        End If
    End Sub

    Private Sub picNuovoCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picNuovoCliente.Click
        Dim registrati As New frmRegistrati()
        Cursor.Current = Cursors.WaitCursor
        ' The same registration form serves both cases. Here Nuovo is True, while picUtente, shown
        ' only after a customer is selected, passes False.
        registrati.Nuovo = True
        registrati.Show()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub picOrdini_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picOrdini.Click
        Dim fOrdini As New frmOrdini()
        Cursor.Current = Cursors.WaitCursor
        fOrdini.Show()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub picUtente_Click(ByVal sender As Object, ByVal e As EventArgs) Handles picUtente.Click
        Dim registrati As New frmRegistrati()
        Cursor.Current = Cursors.WaitCursor
        registrati.Nuovo = False
        registrati.Show()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub picAggiornamenti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picAggiornamenti.Click
        ' The update check already runs at load. Only a False result from this manual check shows
        ' the message.
        If Globale.CheckAggiornamenti() = False Then
            MsgBox("Nessun aggiornamento rilevato!", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub picLogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picLogo.Click
        ' The logo opens a fixed web page with the system's default handler.
        System.Diagnostics.Process.Start("http://www.vendor.example/SymezaNetMobile.asp", "")
    End Sub

    Private Sub btnLicenza_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLicenza.Click
        Dim fLicenza As New frmLicenza()
        Cursor.Current = Cursors.WaitCursor
        fLicenza.Show()
        Cursor.Current = Cursors.Default
    End Sub
End Class
