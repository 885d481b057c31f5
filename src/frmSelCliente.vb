' Searches customers matching the code and description boxes for the current IdAgente, lists their
' descriptions with codes kept in Coll at the same positions, and on a pick hands back the code in
' IdSelezione and the text in strSelezione before closing.
Partial Public Class frmSelCliente

    Public Sub New()
        MyBase.New()

        'Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        'Aggiungere il codice di inizializzazione dopo la chiamata a InitializeComponent

    End Sub

    Public Cliente As Long
    Private Loading As Boolean
    Private Coll As New Collection

    Private Sub btnCerca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCerca.Click
        Dim Linee() As String
        Dim Campi() As String
        Dim Desc As String
        Dim i As Long
        Dim cod As Long

        ' Loading stops SelectedIndexChanged from acting while the list is cleared and refilled.
        Loading = True
        Cursor.Current = Cursors.WaitCursor

        Dim strUrl As String = SitoWeb & "p_get_clienti.asp" & _
                "?Codice=" & Uri.EscapeDataString(txtCodice.Text) & _
                "&DescCliente=" & Uri.EscapeDataString(txtDesc.Text) & _
                "&IdAgente=" & IdAgente
        Dim strresp As String = GetUrl2(strUrl)

        lstClienti.Items.Clear()
        ' Clearing Coll with the list keeps positions aligned across repeated searches.
        Coll.Clear()
        Linee = Split(strresp, vbCr)
        ' No header line here, so every line from index 0 is read as a "code|||description" row.
        For i = 0 To UBound(Linee)
            Campi = Split(Linee(i), "|||")
            If UBound(Campi) = 1 Then
                cod = Campi(0)
                Desc = Campi(1)
                lstClienti.Items.Add(Desc)
                Coll.Add(cod)
            End If
        Next

        Cursor.Current = Cursors.Default

        Loading = False
    End Sub

    Private Sub lstClienti_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstClienti.SelectedIndexChanged
        If Loading Then
            Exit Sub
        End If

        IdSelezione = Coll(lstClienti.SelectedIndex + 1)
        strSelezione = lstClienti.Text
        Me.Close()
    End Sub
End Class
