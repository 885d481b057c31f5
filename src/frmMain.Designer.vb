<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.mainMenu1 = New System.Windows.Forms.MainMenu()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.lblCliente = New System.Windows.Forms.Label()
        Me.IL = New System.Windows.Forms.ImageList()
        Me.picCarrello = New System.Windows.Forms.PictureBox()
        Me.picCatalogo = New System.Windows.Forms.PictureBox()
        Me.picOrdini = New System.Windows.Forms.PictureBox()
        Me.btnCliente = New System.Windows.Forms.Button()
        Me.txtCliente = New System.Windows.Forms.TextBox()
        Me.txtSito = New System.Windows.Forms.TextBox()
        Me.btnConnetti = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.picUtente = New System.Windows.Forms.PictureBox()
        Me.picStato = New System.Windows.Forms.PictureBox()
        Me.lblStato = New System.Windows.Forms.Label()
        Me.picConnesso = New System.Windows.Forms.PictureBox()
        Me.picDisconnesso = New System.Windows.Forms.PictureBox()
        Me.picNuovoCliente = New System.Windows.Forms.PictureBox()
        Me.picAggiornamenti = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblVersione = New System.Windows.Forms.Label()
        Me.btnLicenza = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'picLogo
        '
        Me.picLogo.Image = CType(resources.GetObject("picLogo.Image"), System.Drawing.Image)
        Me.picLogo.Location = New System.Drawing.Point(0, 0)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(240, 70)
        '
        'lblCliente
        '
        Me.lblCliente.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblCliente.Location = New System.Drawing.Point(2, 119)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Size = New System.Drawing.Size(57, 15)
        Me.lblCliente.Text = "Cliente"
        Me.lblCliente.Visible = False
        '
        'IL
        '
        Me.IL.Images.Clear()
        Me.IL.Images.Add(CType(resources.GetObject("resource"), System.Drawing.Icon))
        Me.IL.Images.Add(CType(resources.GetObject("resource1"), System.Drawing.Icon))
        '
        'picCarrello
        '
        Me.picCarrello.Image = CType(resources.GetObject("picCarrello.Image"), System.Drawing.Image)
        Me.picCarrello.Location = New System.Drawing.Point(89, 143)
        Me.picCarrello.Name = "picCarrello"
        Me.picCarrello.Size = New System.Drawing.Size(59, 61)
        Me.picCarrello.Visible = False
        '
        'picCatalogo
        '
        Me.picCatalogo.Image = CType(resources.GetObject("picCatalogo.Image"), System.Drawing.Image)
        Me.picCatalogo.Location = New System.Drawing.Point(14, 144)
        Me.picCatalogo.Name = "picCatalogo"
        Me.picCatalogo.Size = New System.Drawing.Size(61, 61)
        Me.picCatalogo.Visible = False
        '
        'picOrdini
        '
        Me.picOrdini.Image = CType(resources.GetObject("picOrdini.Image"), System.Drawing.Image)
        Me.picOrdini.Location = New System.Drawing.Point(166, 143)
        Me.picOrdini.Name = "picOrdini"
        Me.picOrdini.Size = New System.Drawing.Size(59, 57)
        Me.picOrdini.Visible = False
        '
        'btnCliente
        '
        Me.btnCliente.Location = New System.Drawing.Point(218, 117)
        Me.btnCliente.Name = "btnCliente"
        Me.btnCliente.Size = New System.Drawing.Size(21, 21)
        Me.btnCliente.TabIndex = 22
        Me.btnCliente.Text = "..."
        Me.btnCliente.Visible = False
        '
        'txtCliente
        '
        Me.txtCliente.Location = New System.Drawing.Point(51, 117)
        Me.txtCliente.Name = "txtCliente"
        Me.txtCliente.Size = New System.Drawing.Size(166, 21)
        Me.txtCliente.TabIndex = 23
        Me.txtCliente.Visible = False
        '
        'txtSito
        '
        Me.txtSito.Location = New System.Drawing.Point(33, 94)
        Me.txtSito.Name = "txtSito"
        Me.txtSito.Size = New System.Drawing.Size(127, 21)
        Me.txtSito.TabIndex = 26
        '
        'btnConnetti
        '
        Me.btnConnetti.Location = New System.Drawing.Point(159, 94)
        Me.btnConnetti.Name = "btnConnetti"
        Me.btnConnetti.Size = New System.Drawing.Size(80, 21)
        Me.btnConnetti.TabIndex = 25
        Me.btnConnetti.Text = "Connetti"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(2, 96)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 15)
        Me.Label2.Text = "Sito"
        '
        'picUtente
        '
        Me.picUtente.Image = CType(resources.GetObject("picUtente.Image"), System.Drawing.Image)
        Me.picUtente.Location = New System.Drawing.Point(89, 211)
        Me.picUtente.Name = "picUtente"
        Me.picUtente.Size = New System.Drawing.Size(61, 57)
        Me.picUtente.Visible = False
        '
        'picStato
        '
        Me.picStato.Image = CType(resources.GetObject("picStato.Image"), System.Drawing.Image)
        Me.picStato.Location = New System.Drawing.Point(3, 270)
        Me.picStato.Name = "picStato"
        Me.picStato.Size = New System.Drawing.Size(15, 19)
        '
        'lblStato
        '
        Me.lblStato.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblStato.ForeColor = System.Drawing.Color.Red
        Me.lblStato.Location = New System.Drawing.Point(24, 270)
        Me.lblStato.Name = "lblStato"
        Me.lblStato.Size = New System.Drawing.Size(213, 19)
        Me.lblStato.Text = "Disconnesso"
        '
        'picConnesso
        '
        Me.picConnesso.Image = CType(resources.GetObject("picConnesso.Image"), System.Drawing.Image)
        Me.picConnesso.Location = New System.Drawing.Point(3, 228)
        Me.picConnesso.Name = "picConnesso"
        Me.picConnesso.Size = New System.Drawing.Size(15, 19)
        Me.picConnesso.Visible = False
        '
        'picDisconnesso
        '
        Me.picDisconnesso.Image = CType(resources.GetObject("picDisconnesso.Image"), System.Drawing.Image)
        Me.picDisconnesso.Location = New System.Drawing.Point(3, 203)
        Me.picDisconnesso.Name = "picDisconnesso"
        Me.picDisconnesso.Size = New System.Drawing.Size(15, 19)
        Me.picDisconnesso.Visible = False
        '
        'picNuovoCliente
        '
        Me.picNuovoCliente.Image = CType(resources.GetObject("picNuovoCliente.Image"), System.Drawing.Image)
        Me.picNuovoCliente.Location = New System.Drawing.Point(14, 211)
        Me.picNuovoCliente.Name = "picNuovoCliente"
        Me.picNuovoCliente.Size = New System.Drawing.Size(61, 57)
        Me.picNuovoCliente.Visible = False
        '
        'picAggiornamenti
        '
        Me.picAggiornamenti.Image = CType(resources.GetObject("picAggiornamenti.Image"), System.Drawing.Image)
        Me.picAggiornamenti.Location = New System.Drawing.Point(159, 211)
        Me.picAggiornamenti.Name = "picAggiornamenti"
        Me.picAggiornamenti.Size = New System.Drawing.Size(74, 57)
        Me.picAggiornamenti.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.ForestGreen
        Me.Label3.Location = New System.Drawing.Point(3, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 15)
        Me.Label3.Text = "Versione"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.Color.ForestGreen
        Me.Label4.Location = New System.Drawing.Point(64, 74)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(19, 15)
        Me.Label4.Text = "1."
        '
        'lblVersione
        '
        Me.lblVersione.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblVersione.ForeColor = System.Drawing.Color.ForestGreen
        Me.lblVersione.Location = New System.Drawing.Point(78, 74)
        Me.lblVersione.Name = "lblVersione"
        Me.lblVersione.Size = New System.Drawing.Size(69, 15)
        Me.lblVersione.Text = "0"
        '
        'btnLicenza
        '
        Me.btnLicenza.Location = New System.Drawing.Point(159, 71)
        Me.btnLicenza.Name = "btnLicenza"
        Me.btnLicenza.Size = New System.Drawing.Size(81, 20)
        Me.btnLicenza.TabIndex = 33
        Me.btnLicenza.Text = "Licenza"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(241, 285)
        Me.Controls.Add(Me.btnLicenza)
        Me.Controls.Add(Me.lblVersione)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.picAggiornamenti)
        Me.Controls.Add(Me.picNuovoCliente)
        Me.Controls.Add(Me.picDisconnesso)
        Me.Controls.Add(Me.picConnesso)
        Me.Controls.Add(Me.lblStato)
        Me.Controls.Add(Me.picStato)
        Me.Controls.Add(Me.picUtente)
        Me.Controls.Add(Me.txtSito)
        Me.Controls.Add(Me.btnConnetti)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtCliente)
        Me.Controls.Add(Me.btnCliente)
        Me.Controls.Add(Me.picOrdini)
        Me.Controls.Add(Me.picCatalogo)
        Me.Controls.Add(Me.picCarrello)
        Me.Controls.Add(Me.lblCliente)
        Me.Controls.Add(Me.picLogo)
        Me.Menu = Me.mainMenu1
        Me.MinimizeBox = False
        Me.Name = "frmMain"
        Me.Text = "Pannello principale"
        Me.ResumeLayout(False)

    End Sub

    Private mainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents lblCliente As System.Windows.Forms.Label
    Friend WithEvents IL As System.Windows.Forms.ImageList
    Friend WithEvents picCarrello As System.Windows.Forms.PictureBox
    Friend WithEvents picCatalogo As System.Windows.Forms.PictureBox
    Friend WithEvents picOrdini As System.Windows.Forms.PictureBox
    Friend WithEvents btnCliente As System.Windows.Forms.Button
    Friend WithEvents txtCliente As System.Windows.Forms.TextBox
    Friend WithEvents txtSito As System.Windows.Forms.TextBox
    Friend WithEvents btnConnetti As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents picUtente As System.Windows.Forms.PictureBox
    Friend WithEvents picStato As System.Windows.Forms.PictureBox
    Friend WithEvents lblStato As System.Windows.Forms.Label
    Friend WithEvents picConnesso As System.Windows.Forms.PictureBox
    Friend WithEvents picDisconnesso As System.Windows.Forms.PictureBox
    Friend WithEvents picNuovoCliente As System.Windows.Forms.PictureBox
    Friend WithEvents picAggiornamenti As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblVersione As System.Windows.Forms.Label
    Friend WithEvents btnLicenza As System.Windows.Forms.Button
End Class
