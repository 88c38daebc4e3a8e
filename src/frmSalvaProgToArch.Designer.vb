<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSalvaProgToArch
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla usando l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblSalva = New System.Windows.Forms.Label()
        Me.btnSovrascrivi = New System.Windows.Forms.Button()
        Me.btnSovrascriviTutti = New System.Windows.Forms.Button()
        Me.btnSalta = New System.Windows.Forms.Button()
        Me.btnInterrompi = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblSalva
        '
        Me.lblSalva.Location = New System.Drawing.Point(12, 15)
        Me.lblSalva.Name = "lblSalva"
        Me.lblSalva.Size = New System.Drawing.Size(420, 45)
        Me.lblSalva.TabIndex = 0
        Me.lblSalva.Text = "Elemento già presente. Sovrascrivere?"
        '
        'btnSovrascrivi
        '
        Me.btnSovrascrivi.Location = New System.Drawing.Point(12, 70)
        Me.btnSovrascrivi.Name = "btnSovrascrivi"
        Me.btnSovrascrivi.Size = New System.Drawing.Size(100, 30)
        Me.btnSovrascrivi.TabIndex = 1
        Me.btnSovrascrivi.Tag = "1"
        Me.btnSovrascrivi.Text = "Sovrascrivi"
        Me.btnSovrascrivi.UseVisualStyleBackColor = True
        '
        'btnSovrascriviTutti
        '
        Me.btnSovrascriviTutti.Location = New System.Drawing.Point(118, 70)
        Me.btnSovrascriviTutti.Name = "btnSovrascriviTutti"
        Me.btnSovrascriviTutti.Size = New System.Drawing.Size(100, 30)
        Me.btnSovrascriviTutti.TabIndex = 2
        Me.btnSovrascriviTutti.Tag = "2"
        Me.btnSovrascriviTutti.Text = "Sovrascrivi tutti"
        Me.btnSovrascriviTutti.UseVisualStyleBackColor = True
        '
        'btnSalta
        '
        Me.btnSalta.Location = New System.Drawing.Point(224, 70)
        Me.btnSalta.Name = "btnSalta"
        Me.btnSalta.Size = New System.Drawing.Size(100, 30)
        Me.btnSalta.TabIndex = 3
        Me.btnSalta.Tag = "-1"
        Me.btnSalta.Text = "Salta"
        Me.btnSalta.UseVisualStyleBackColor = True
        '
        'btnInterrompi
        '
        Me.btnInterrompi.Location = New System.Drawing.Point(330, 70)
        Me.btnInterrompi.Name = "btnInterrompi"
        Me.btnInterrompi.Size = New System.Drawing.Size(100, 30)
        Me.btnInterrompi.TabIndex = 4
        Me.btnInterrompi.Tag = "-2"
        Me.btnInterrompi.Text = "Interrompi"
        Me.btnInterrompi.UseVisualStyleBackColor = True
        '
        'frmSalvaProgToArch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnSalta
        Me.ClientSize = New System.Drawing.Size(444, 112)
        Me.Controls.Add(Me.btnInterrompi)
        Me.Controls.Add(Me.btnSalta)
        Me.Controls.Add(Me.btnSovrascriviTutti)
        Me.Controls.Add(Me.btnSovrascrivi)
        Me.Controls.Add(Me.lblSalva)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSalvaProgToArch"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Salva in archivio"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblSalva As System.Windows.Forms.Label
    Friend WithEvents btnSovrascrivi As System.Windows.Forms.Button
    Friend WithEvents btnSovrascriviTutti As System.Windows.Forms.Button
    Friend WithEvents btnSalta As System.Windows.Forms.Button
    Friend WithEvents btnInterrompi As System.Windows.Forms.Button
End Class
