' Fetches the child groups of Gruppo from the server, listing descriptions while Coll keeps each
' code at the same position; picking one opens a new instance on that code, drilling down one
' level per dialog until a level has no children.
Partial Public Class frmSelCategoria

    Public Sub New()
        MyBase.New()

        'Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        'Aggiungere il codice di inizializzazione dopo la chiamata a InitializeComponent

    End Sub

    Public Gruppo As Long
    Private Loading As Boolean
    Private Coll As New Collection

    Private Sub frmSelCategoria_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Linee() As String
        Dim Campi() As String
        Dim Desc As String
        Dim i As Long
        Dim cod As Long

        Loading = True
        Cursor.Current = Cursors.WaitCursor

        Dim strUrl As String = SitoWeb & "p_get_gruppi.asp" & _
                "?gruppo=" & Gruppo
        Dim strresp As String = GetUrl2(strUrl)

        lstGruppi.Items.Clear()
        ' First line is the path caption; later lines are "code|||description", and any without
        ' exactly one separator are skipped.
        Linee = Split(strresp, vbCr)
        lblPercorso.Text = "Categoria: " & Linee(0)
        For i = 1 To UBound(Linee)
            Campi = Split(Linee(i), "|||")
            If UBound(Campi) = 1 Then
                cod = Campi(0)
                Desc = Campi(1)
                lstGruppi.Items.Add(Desc)
                Coll.Add(cod)
            End If
        Next

        Cursor.Current = Cursors.Default
        Loading = False

        If lstGruppi.Items.Count = 0 Then
            Me.Close()
        End If
    End Sub

    Private Sub lstGruppi_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstGruppi.SelectedIndexChanged
        If Loading Then
            Exit Sub
        End If

        Dim f As New frmSelCategoria
        ' Coll is 1-based, SelectedIndex 0-based.
        IdSelezione = Coll(lstGruppi.SelectedIndex + 1)
        f.Gruppo = IdSelezione
        f.ShowDialog()
        f.Dispose()
        ' Closing after the child returns unwinds every level, so IdSelezione keeps the deepest
        ' pick.
        Me.Close()
    End Sub
End Class
