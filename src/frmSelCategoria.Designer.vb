<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSelCategoria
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
    Friend WithEvents lblPercorso As System.Windows.Forms.Label
    Friend WithEvents lstGruppi As System.Windows.Forms.ListBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.lblPercorso = New System.Windows.Forms.Label
        Me.lstGruppi = New System.Windows.Forms.ListBox
        Me.SuspendLayout()
        '
        'lblPercorso
        '
        Me.lblPercorso.Location = New System.Drawing.Point(0, 0)
        Me.lblPercorso.Name = "lblPercorso"
        Me.lblPercorso.Size = New System.Drawing.Size(240, 41)
        '
        'lstGruppi
        '
        Me.lstGruppi.Location = New System.Drawing.Point(0, 45)
        Me.lstGruppi.Name = "lstGruppi"
        Me.lstGruppi.Size = New System.Drawing.Size(240, 212)
        Me.lstGruppi.TabIndex = 1
        '
        'frmSelCategoria
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.lstGruppi)
        Me.Controls.Add(Me.lblPercorso)
        Me.Menu = Me.mainMenu1
        Me.MinimizeBox = False
        Me.Name = "frmSelCategoria"
        Me.Text = "Selezione categoria"
        Me.ResumeLayout(False)

    End Sub

End Class
