Option Strict Off
Option Explicit On

Public Class frmCatalogo

    ''' <summary>
    ''' While True, Aggiorna does nothing, so several controls can change without a reload for each.
    ''' </summary>
    Public Loading As Boolean

    Private Gruppo As Long

    Private Sub Aggiorna()
        If Loading = True Then
            Exit Sub
        End If
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Dim x As Uri
        Dim Directory As String
        Dim FieldName As String
        Dim FieldName1 As String
        Dim VisualizzaFoto As Boolean
        Dim FieldAzzeraAgenti As String
        Dim RicercaAvanzata As Boolean
        ' Index 0 (Descrizione) sends the text as "chiave" without advanced search. The code
        ' options send it under their own field name.
        Select Case cbCerca.SelectedIndex
            Case 0
                FieldName = "CodiceProduttore"
                FieldName1 = "chiave"
                RicercaAvanzata = False
            Case 1
                FieldName = "CodiceInterno"
                FieldName1 = "Codice"
                RicercaAvanzata = True
            Case 2
                FieldName = "CodiceFornitore"
                FieldName1 = "CodiceFornitore"
                RicercaAvanzata = True
            Case 3
                FieldName = "CodiceProduttore"
                FieldName1 = "CodiceProduttore"
                RicercaAvanzata = True
            Case 4
                FieldName = "CodiceBarre"
                FieldName1 = "CodiceBarre"
                RicercaAvanzata = True
            ' SelectedIndex is -1 when nothing is picked, so this falls back to the manufacturer
            ' code.
            Case Else
                FieldName = "CodiceProduttore"
                FieldName1 = "CodiceProduttore"
                RicercaAvanzata = True
        End Select
        Select Case cbVisualizza.SelectedIndex
            Case 0
                VisualizzaFoto = True
            Case 1
                VisualizzaFoto = False
        End Select
        Directory = SitoWeb + "p_catalogo.asp?"
        Directory = Directory & "campocodice=" & FieldName
        ' False is sent as an empty value, e.g. "&visfoto=" for no photos.
        Directory = Directory & "&visfoto=" & IIf(VisualizzaFoto = True, "True", "")
        Directory = Directory & "&IdCliente=" & Globale.IdCliente
        Directory = Directory & "&IdAgente=" & Globale.IdAgente
        Directory = Directory & "&ConUserName=" & Uri.EscapeDataString(Globale.User)
        Directory = Directory & "&gruppo=" & Gruppo
        Directory = Directory & "&RicercaAvanzata=" & IIf(RicercaAvanzata = True, "True", "")
        ' Example: Codice interno with text "A1" ends in "&RicercaAvanzata=True&Codice=A1".
        Directory = Directory & "&" & FieldName1 & "=" & Uri.EscapeDataString(txtCerca.Text)
        If Globale.IdAgente = "0" Or Globale.IdAgente = "" Then
            FieldAzzeraAgenti = "&AzzeraAgenti=true"
        Else
            FieldAzzeraAgenti = ""
        End If
        Directory = Directory & FieldAzzeraAgenti
        ' New Uri throws unless the string is an absolute URI, so SitoWeb must begin with a
        ' scheme.
        x = New Uri(Directory)


        Web.Navigate(x)

        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnCerca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCerca.Click
        Aggiorna()
    End Sub


    Private Sub cbVisualizza_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbVisualizza.SelectedIndexChanged
        Aggiorna()
    End Sub

    Private Sub btnCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Aggiorna()
    End Sub


    Private Sub btnCat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCat.Click

        frmSelCategoria.ShowDialog()

        Gruppo = IdSelezione
        ' IdSelezione is cleared once copied, so a given selection is read only once.
        IdSelezione = 0
        Aggiorna()

    End Sub

    Private Sub cbCerca_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbCerca.SelectedIndexChanged
        Aggiorna()
    End Sub

    Private Sub frmCatalogo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblNome.Text = NomeCliente
        ' Each of these assignments raises its SelectedIndexChanged event; while Loading is set
        ' (frmMain sets it around Show) their Aggiorna returns at once, and the final call loads the page.
        cbVisualizza.SelectedIndex = 0
        cbCerca.SelectedIndex = 0
        Loading = False
        Aggiorna()
    End Sub

    Private Sub txtCerca_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCerca.KeyPress
        ' Character code 13 is Enter.
        If Asc(e.KeyChar) = 13 Then
            Aggiorna()
        End If
    End Sub

    Private Sub txtCerca_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCerca.TextChanged

    End Sub
End Class
