<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCatalogo
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer
    Private mainMenu1 As System.Windows.Forms.MainMenu

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.Label1 = New System.Windows.Forms.Label
        Me.cbCerca = New System.Windows.Forms.ComboBox
        Me.txtCerca = New System.Windows.Forms.TextBox
        Me.btnCerca = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.cbVisualizza = New System.Windows.Forms.ComboBox
        Me.Web = New System.Windows.Forms.WebBrowser
        Me.btnCat = New System.Windows.Forms.Button
        Me.lblNome = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(3, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 15)
        Me.Label1.Text = "Cliente:"
        '
        'cbCerca
        '
        Me.cbCerca.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.cbCerca.Items.Add("Descrizione")
        Me.cbCerca.Items.Add("Codice interno")
        Me.cbCerca.Items.Add("Codice fornitore")
        Me.cbCerca.Items.Add("Codice produttore")
        Me.cbCerca.Items.Add("Codice a barre")
        Me.cbCerca.Location = New System.Drawing.Point(0, 52)
        Me.cbCerca.Name = "cbCerca"
        Me.cbCerca.Size = New System.Drawing.Size(98, 22)
        Me.cbCerca.TabIndex = 32
        '
        'txtCerca
        '
        Me.txtCerca.Location = New System.Drawing.Point(99, 52)
        Me.txtCerca.Name = "txtCerca"
        Me.txtCerca.Size = New System.Drawing.Size(103, 21)
        Me.txtCerca.TabIndex = 33
        '
        'btnCerca
        '
        Me.btnCerca.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnCerca.Location = New System.Drawing.Point(205, 52)
        Me.btnCerca.Name = "btnCerca"
        Me.btnCerca.Size = New System.Drawing.Size(17, 21)
        Me.btnCerca.TabIndex = 34
        Me.btnCerca.Text = ">"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(4, 29)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 15)
        Me.Label2.Text = "Visualizza"
        '
        'cbVisualizza
        '
        Me.cbVisualizza.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.cbVisualizza.Items.Add("Elenco articoli con foto")
        Me.cbVisualizza.Items.Add("Elenco articoli senza foto")
        Me.cbVisualizza.Location = New System.Drawing.Point(67, 27)
        Me.cbVisualizza.Name = "cbVisualizza"
        Me.cbVisualizza.Size = New System.Drawing.Size(173, 22)
        Me.cbVisualizza.TabIndex = 37
        '
        'Web
        '
        Me.Web.Location = New System.Drawing.Point(0, 80)
        Me.Web.Name = "Web"
        Me.Web.Size = New System.Drawing.Size(240, 185)
        '
        'btnCat
        '
        Me.btnCat.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnCat.Location = New System.Drawing.Point(223, 52)
        Me.btnCat.Name = "btnCat"
        Me.btnCat.Size = New System.Drawing.Size(17, 21)
        Me.btnCat.TabIndex = 40
        Me.btnCat.Text = ".."
        '
        'lblNome
        '
        Me.lblNome.Location = New System.Drawing.Point(66, 5)
        Me.lblNome.Name = "lblNome"
        Me.lblNome.Size = New System.Drawing.Size(174, 15)
        '
        'frmCatalogo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.lblNome)
        Me.Controls.Add(Me.btnCat)
        Me.Controls.Add(Me.Web)
        Me.Controls.Add(Me.cbVisualizza)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnCerca)
        Me.Controls.Add(Me.txtCerca)
        Me.Controls.Add(Me.cbCerca)
        Me.Controls.Add(Me.Label1)
        Me.Menu = Me.mainMenu1
        Me.MinimizeBox = False
        Me.Name = "frmCatalogo"
        Me.Text = "Catalogo"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbCerca As System.Windows.Forms.ComboBox
    Friend WithEvents txtCerca As System.Windows.Forms.TextBox
    Friend WithEvents btnCerca As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cbVisualizza As System.Windows.Forms.ComboBox
    Friend WithEvents Web As System.Windows.Forms.WebBrowser
    Friend WithEvents btnCat As System.Windows.Forms.Button
    Friend WithEvents lblNome As System.Windows.Forms.Label
End Class
