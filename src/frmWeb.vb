Partial Public Class frmWeb

    Public Sub New()
        MyBase.New()

        'Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        'Aggiungere il codice di inizializzazione dopo la chiamata a InitializeComponent

    End Sub

    ''' <summary>
    ''' Must hold an absolute address before the form loads, because the Uri constructor rejects
    ''' relative or empty text.
    ''' </summary>
    Public SitoWeb As String

    Private Sub btnChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChiudi.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub frmWeb_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Web.Navigate(New Uri(SitoWeb))
        Me.lblNome.Text = NomeCliente
    End Sub
End Class
