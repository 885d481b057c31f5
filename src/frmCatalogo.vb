' Shows a product catalogue page in the embedded browser and rebuilds its query URL whenever the
' search mode, the photo option, the category or the search text changes. Every handler leads to
' Aggiorna, which reads the controls, the form's Gruppo, SitoWeb and the Globale values, then
' navigates Web. The category comes from frmSelCategoria through the shared IdSelezione. Loading
' holds back refreshes until the Load handler has set both combo boxes.
Option Strict Off
Option Explicit On

Public Class frmCatalogo

    Public Loading As Boolean

    ''' <summary>
    ''' Starts at 0 and is sent as the gruppo parameter; only the category dialog changes it.
    ''' </summary>
    Private Gruppo As Long

    Private Sub Aggiorna()
        If Loading = True Then
            Exit Sub
        End If
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Dim strUrl As String
        Dim FieldCodice As String
        Dim FieldCerca As String
        Dim VisualizzaFoto As Boolean
        Dim FieldAzzeraAgenti As String
        Dim RicercaAvanzata As Boolean
        ' Index 0 alone searches the "chiave" field with advanced search off. Indexes 1 to 4 pick
        ' a code column. Any other index, such as -1 before a selection, falls back to the
        ' producer code with advanced search on.
        Select Case cbCerca.SelectedIndex
            Case 0
                FieldCodice = "CodiceProduttore"
                FieldCerca = "chiave"
                RicercaAvanzata = False
            Case 1
                FieldCodice = "CodiceInterno"
                FieldCerca = "Codice"
                RicercaAvanzata = True
            Case 2
                FieldCodice = "CodiceFornitore"
                FieldCerca = "CodiceFornitore"
                RicercaAvanzata = True
            Case 3
                FieldCodice = "CodiceProduttore"
                FieldCerca = "CodiceProduttore"
                RicercaAvanzata = True
            Case 4
                FieldCodice = "CodiceBarre"
                FieldCerca = "CodiceBarre"
                RicercaAvanzata = True
            Case Else
                FieldCodice = "CodiceProduttore"
                FieldCerca = "CodiceProduttore"
                RicercaAvanzata = True
        End Select
        ' For any index other than 0 or 1, VisualizzaFoto keeps its default False, so visfoto is
        ' sent empty.
        Select Case cbVisualizza.SelectedIndex
            Case 0
                VisualizzaFoto = True
            Case 1
                VisualizzaFoto = False
        End Select
        strUrl = SitoWeb + "p_catalogo.asp?"
        strUrl = strUrl & "campocodice=" & FieldCodice
        ' Boolean flags are sent as "True" or as an empty value, never as "False".
        strUrl = strUrl & "&visfoto=" & IIf(VisualizzaFoto = True, "True", "")
        strUrl = strUrl & "&IdCliente=" & Globale.IdCliente
        strUrl = strUrl & "&IdAgente=" & Globale.IdAgente
        strUrl = strUrl & "&ConUserName=" & Uri.EscapeDataString(Globale.User)
        strUrl = strUrl & "&gruppo=" & Gruppo
        strUrl = strUrl & "&RicercaAvanzata=" & IIf(RicercaAvanzata = True, "True", "")
        ' The parameter name follows the search mode, so with index 1 the text is sent as
        ' Codice=…. The text is escaped, so "a b" becomes a%20b.
        strUrl = strUrl & "&" & FieldCerca & "=" & Uri.EscapeDataString(txtCerca.Text)
        ' An agent id of "0" or an empty one adds AzzeraAgenti=true.
        If Globale.IdAgente = "0" Or Globale.IdAgente = "" Then
            FieldAzzeraAgenti = "&AzzeraAgenti=true"
        Else
            FieldAzzeraAgenti = ""
        End If
        strUrl = strUrl & FieldAzzeraAgenti
        Web.Navigate(New Uri(strUrl))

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

        ' ShowDialog blocks until the dialog closes, so IdSelezione is read only after that. It is
        ' then reset to 0 once copied.
        Gruppo = IdSelezione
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
        ' Only Enter starts a search. Other keys just edit the text, and TextChanged does nothing.
        If e.KeyChar = vbCr Then
            Aggiorna()
        End If
    End Sub

    Private Sub txtCerca_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCerca.TextChanged

    End Sub
End Class
