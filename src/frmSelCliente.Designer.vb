<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSelCliente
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
    Friend WithEvents lstClienti As System.Windows.Forms.ListBox
    Friend WithEvents txtCodice As System.Windows.Forms.TextBox
    Friend WithEvents txtDesc As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnCerca As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.lstClienti = New System.Windows.Forms.ListBox
        Me.txtCodice = New System.Windows.Forms.TextBox
        Me.txtDesc = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnCerca = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lstClienti
        '
        Me.lstClienti.Location = New System.Drawing.Point(0, 45)
        Me.lstClienti.Name = "lstClienti"
        Me.lstClienti.Size = New System.Drawing.Size(240, 212)
        Me.lstClienti.TabIndex = 3
        '
        'txtCodice
        '
        Me.txtCodice.Location = New System.Drawing.Point(0, 18)
        Me.txtCodice.Name = "txtCodice"
        Me.txtCodice.Size = New System.Drawing.Size(65, 21)
        Me.txtCodice.TabIndex = 6
        '
        'txtDesc
        '
        Me.txtDesc.Location = New System.Drawing.Point(71, 18)
        Me.txtDesc.Name = "txtDesc"
        Me.txtDesc.Size = New System.Drawing.Size(145, 21)
        Me.txtDesc.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(0, 1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 15)
        Me.Label1.Text = "Codice"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(71, 1)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(166, 15)
        Me.Label2.Text = "Denominazione"
        '
        'btnCerca
        '
        Me.btnCerca.Location = New System.Drawing.Point(218, 18)
        Me.btnCerca.Name = "btnCerca"
        Me.btnCerca.Size = New System.Drawing.Size(22, 21)
        Me.btnCerca.TabIndex = 11
        Me.btnCerca.Text = ">"
        '
        'frmSelCliente
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.btnCerca)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtDesc)
        Me.Controls.Add(Me.txtCodice)
        Me.Controls.Add(Me.lstClienti)
        Me.Menu = Me.mainMenu1
        Me.MinimizeBox = False
        Me.Name = "frmSelCliente"
        Me.Text = "Seleziona cliente"
        Me.ResumeLayout(False)

    End Sub

End Class
