' Lets the user create a customer record on the web service or edit the current one. Nuovo must be
' set before the form loads. On load the form shows the privacy text. When editing, it fetches the
' customer's data as name=value lines and fills the text boxes. On send it requires the privacy
' checkbox, submits every field, and on success stores the returned id and display name in shared
' variables and on the main form before closing.
Imports System.Windows.Forms

Public Class frmRegistrati


    ' ************************************************************************************************************
    ' ********** FORM REGISTRAZIONE PER INSERIMENTO UTENTE ON INTERNET DEL CLIENTE
    ' ************************************************************************************************************

    Public Nuovo As Boolean ' Indica se l'utente deve registrare un nuovo cliente
    Dim Cli As String

    Private Sub frmRegistrati_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        txtPrivacy.Text = Servizio_getTestoPrivacy()


        ' In edit mode the acceptance box starts checked, so the send check does not block an
        ' update.
        If Nuovo = False Then

            Me.Text = "Modifica cliente"

            chkAccetto.Checked = True

            ' *** TROVA PER "ElencoClienti" tutti i campi del cliente
            Dim ElencoClienti As String
            ElencoClienti = GetServizio_DatiUtente(IdCliente)

            ' *** SEPARA I DATI IN VARIABILI E LE LISTA NEI CONTROLLI
            Dim dati() As String
            Dim dato() As String
            ' Records are split on carriage return only, one name=value pair per record.
            dati = Split(ElencoClienti, vbCr)

            For num = 0 To UBound(dati)

                ' Trova nome dato e suo valore
                dato = Split(dati(num), "=", 2)

                ' Names not listed here are silently ignored.
                Select Case dato(0)
                    Case "DescCliente"
                        Me.txtDescCliente.Text = dato(1)
                    Case "Indirizzo"
                        Me.txtIndirizzo.Text = dato(1)
                    Case "Cap"
                        Me.txtCap.Text = dato(1)
                    Case "Citta"
                        Me.txtCitta.Text = dato(1)
                    Case "Provincia"
                        Me.txtProvincia.Text = dato(1)
                    Case "Telefono"
                        Me.txtTelefono.Text = dato(1)
                    Case "Fax"
                        Me.txtFax.Text = dato(1)
                    Case "Mail"
                        Me.txtMail.Text = dato(1)
                    Case "Web"
                        Me.txtWeb.Text = dato(1)
                    Case "Username"
                        Me.txtUsername.Text = dato(1)
                    Case "Password"
                        Me.txtPassword.Text = dato(1)
                    Case "PartitaIva"
                        Me.txtPartitaIva.Text = dato(1)
                    Case "CodiceFiscale"
                        Me.txtCodiceFiscale.Text = dato(1)

                End Select
            Next

        Else

            Me.Text = "Nuovo cliente"

        End If
    End Sub

    Private Sub btnInvia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInvia.Click

        If chkAccetto.Checked = False Then
            MsgBox("Accettare le condizioni sulla privacy!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Dim Cli As String

        ' Id 0 is sent for a new customer and IdCliente otherwise; IIf evaluates both arguments
        ' either way.
        Cli = Servizio_AddUtente(IIf(Nuovo = True, 0, IdCliente), txtDescCliente.Text, txtIndirizzo.Text, txtCap.Text, txtCitta.Text, txtProvincia.Text, _
                             txtTelefono.Text, txtFax.Text, txtMail.Text, txtWeb.Text, txtUsername.Text, txtPassword.Text, txtPartitaIva.Text, txtCodiceFiscale.Text)
        'aggiunge un'utente sul server web
        'Ritorna l'id dell'utente

        If Microsoft.VisualBasic.Left(Cli, 3) = "err" Then ' errore

            MsgBox(Mid(Cli, 5), MsgBoxStyle.Exclamation)
            Exit Sub

        Else

            IdCliente = Cli
            ' E.g. "Rossi", "20100", "Milano", "MI" gives "Rossi (20100 Milano MI)"; Trim strips
            ' only outer spaces, so an empty CAP yields "Rossi (Milano MI)".
            NomeCliente = txtDescCliente.Text & " (" & Trim(txtCap.Text & " " & txtCitta.Text & " " & txtProvincia.Text) & ")"
            frmMain.txtCliente.Text = NomeCliente
            ' The Tag keeps the id next to the displayed name on the main form.
            frmMain.txtCliente.Tag = IdCliente
            frmMain.picUtente.Visible = True
            Close()

        End If


    End Sub



End Class
