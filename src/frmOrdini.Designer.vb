<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOrdini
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
    'È possibile modificarla con Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.lblNome = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Web = New System.Windows.Forms.WebBrowser
        Me.Label2 = New System.Windows.Forms.Label
        Me.pkDataDal = New System.Windows.Forms.DateTimePicker
        Me.pkDataAl = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtCliente = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnCliente = New System.Windows.Forms.Button
        Me.btnAggiorna = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblNome
        '
        Me.lblNome.Location = New System.Drawing.Point(66, 4)
        Me.lblNome.Name = "lblNome"
        Me.lblNome.Size = New System.Drawing.Size(174, 15)
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(0, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 15)
        Me.Label1.Text = "Cliente:"
        '
        'Web
        '
        Me.Web.Location = New System.Drawing.Point(0, 69)
        Me.Web.Name = "Web"
        Me.Web.Size = New System.Drawing.Size(240, 196)
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(0, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(27, 15)
        Me.Label2.Text = "Dal"
        '
        'pkDataDal
        '
        Me.pkDataDal.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.pkDataDal.Location = New System.Drawing.Point(23, 18)
        Me.pkDataDal.Name = "pkDataDal"
        Me.pkDataDal.Size = New System.Drawing.Size(85, 22)
        Me.pkDataDal.TabIndex = 11
        '
        'pkDataAl
        '
        Me.pkDataAl.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.pkDataAl.Location = New System.Drawing.Point(133, 18)
        Me.pkDataAl.Name = "pkDataAl"
        Me.pkDataAl.Size = New System.Drawing.Size(85, 22)
        Me.pkDataAl.TabIndex = 12
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(114, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(17, 15)
        Me.Label3.Text = "al"
        '
        'txtCliente
        '
        Me.txtCliente.Location = New System.Drawing.Point(60, 43)
        Me.txtCliente.Name = "txtCliente"
        Me.txtCliente.Size = New System.Drawing.Size(158, 21)
        Me.txtCliente.TabIndex = 17
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(0, 44)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(62, 15)
        Me.Label4.Text = "Ordini di:"
        '
        'btnCliente
        '
        Me.btnCliente.Location = New System.Drawing.Point(220, 43)
        Me.btnCliente.Name = "btnCliente"
        Me.btnCliente.Size = New System.Drawing.Size(20, 21)
        Me.btnCliente.TabIndex = 20
        Me.btnCliente.Text = "..."
        '
        'btnAggiorna
        '
        Me.btnAggiorna.Location = New System.Drawing.Point(220, 18)
        Me.btnAggiorna.Name = "btnAggiorna"
        Me.btnAggiorna.Size = New System.Drawing.Size(20, 22)
        Me.btnAggiorna.TabIndex = 27
        Me.btnAggiorna.Text = ">"
        '
        'frmOrdini
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.btnAggiorna)
        Me.Controls.Add(Me.btnCliente)
        Me.Controls.Add(Me.txtCliente)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.pkDataAl)
        Me.Controls.Add(Me.pkDataDal)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblNome)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Web)
        Me.Menu = Me.mainMenu1
        Me.MinimizeBox = False
        Me.Name = "frmOrdini"
        Me.Text = "Ordini"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblNome As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Web As System.Windows.Forms.WebBrowser
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents pkDataDal As System.Windows.Forms.DateTimePicker
    Friend WithEvents pkDataAl As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCliente As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnCliente As System.Windows.Forms.Button
    Friend WithEvents btnAggiorna As System.Windows.Forms.Button
End Class
