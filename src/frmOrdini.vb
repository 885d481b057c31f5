''' <summary>
''' Shows a web page listing orders, filtered by a date range, an optional chosen customer and the
''' session's customer and agent ids. Aggiorna rebuilds the query URL and navigates the browser
''' control, while the Loading flag holds it off during setup.
''' </summary>
Public Class frmOrdini
    Public Loading As Boolean

    Private Sub Aggiorna()
        If Loading = True Then Exit Sub
        Dim FieldAzzeraAgenti As String
        Dim strUrl As String
        strUrl = Globale.SitoWeb & "p_ordini.asp?IdCliente=" & Globale.IdCliente & "&IdAgente=" & Globale.IdAgente & "&ConUserName=" & Uri.EscapeDataString(Globale.User)
        strUrl &= "&DataDal=" & pkDataDal.Value
        strUrl &= "&DataAl=" & pkDataAl.Value
        If CStr(txtCliente.Tag) <> "" Then strUrl = strUrl & "&OrdCliente=" & txtCliente.Tag
        ' An agent id of "0" or empty adds "&AzzeraAgenti=true" to the URL.
        If Globale.IdAgente = "0" Or Globale.IdAgente = "" Then
            FieldAzzeraAgenti = "&AzzeraAgenti=true"
        Else
            FieldAzzeraAgenti = ""
        End If
        strUrl &= FieldAzzeraAgenti
        Web.Navigate(New Uri(strUrl))
    End Sub

    Private Sub btnCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCliente.Click
        Dim frm As New frmSelCliente
        frm.ShowDialog()
        ' The dialog reports a choice as a nonzero IdSelezione; resetting it to 0 keeps a later
        ' cancelled dialog from reusing this choice.
        If Globale.IdSelezione <> 0 Then
            txtCliente.Tag = Globale.IdSelezione
            txtCliente.Text = Globale.strSelezione
            Globale.IdSelezione = 0
        End If
        Aggiorna()
    End Sub

    Private Sub frmOrdini_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Loading = True
        lblNome.Text = Globale.NomeCliente
        pkDataDal.Value = Now
        pkDataAl.Value = Now
        Loading = False
        ' Runs once after both dates are set, so the first page uses today for both.
        Aggiorna()
    End Sub

    Private Sub btnAggiorna_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAggiorna.Click
        Aggiorna()
    End Sub
End Class
