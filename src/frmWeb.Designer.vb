<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmWeb
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata utilizzando Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    Private mainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents Web As System.Windows.Forms.WebBrowser
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
    Friend WithEvents lblNome As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.Web = New System.Windows.Forms.WebBrowser
        Me.btnChiudi = New System.Windows.Forms.Button
        Me.lblNome = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Web
        '
        Me.Web.Location = New System.Drawing.Point(0, 22)
        Me.Web.Name = "Web"
        Me.Web.Size = New System.Drawing.Size(240, 217)
        '
        'btnChiudi
        '
        Me.btnChiudi.Location = New System.Drawing.Point(0, 245)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(240, 20)
        Me.btnChiudi.TabIndex = 3
        Me.btnChiudi.Text = "Chiudi"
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
        Me.Label1.Location = New System.Drawing.Point(3, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 15)
        Me.Label1.Text = "Cliente:"
        '
        'frmWeb
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.lblNome)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnChiudi)
        Me.Controls.Add(Me.Web)
        Me.Menu = Me.mainMenu1
        Me.MinimizeBox = False
        Me.Name = "frmWeb"
        Me.Text = "frmWeb"
        Me.ResumeLayout(False)

    End Sub

End Class
