<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEsportUnaRiga
    Inherits LeggiRedditi.LeggiRedditiForm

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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblRighe = New System.Windows.Forms.Label
        Me.btnEsporta = New System.Windows.Forms.Button
        Me.btnChiudi = New System.Windows.Forms.Button
        Me.dlgSalvaFile = New System.Windows.Forms.SaveFileDialog
        Me.SuspendLayout()
        '
        'lblRighe
        '
        Me.lblRighe.Location = New System.Drawing.Point(12, 15)
        Me.lblRighe.Name = "lblRighe"
        Me.lblRighe.Size = New System.Drawing.Size(300, 20)
        Me.lblRighe.TabIndex = 0
        '
        'btnEsporta
        '
        Me.btnEsporta.Location = New System.Drawing.Point(12, 45)
        Me.btnEsporta.Name = "btnEsporta"
        Me.btnEsporta.Size = New System.Drawing.Size(140, 28)
        Me.btnEsporta.TabIndex = 1
        Me.btnEsporta.Text = "Esporta su file..."
        Me.btnEsporta.UseVisualStyleBackColor = True
        '
        'btnChiudi
        '
        Me.btnChiudi.Location = New System.Drawing.Point(172, 45)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(140, 28)
        Me.btnChiudi.TabIndex = 2
        Me.btnChiudi.Text = "Chiudi"
        Me.btnChiudi.UseVisualStyleBackColor = True
        '
        'dlgSalvaFile
        '
        Me.dlgSalvaFile.DefaultExt = "csv"
        Me.dlgSalvaFile.Filter = "File CSV (*.csv)|*.csv|Tutti i file (*.*)|*.*"
        Me.dlgSalvaFile.Title = "Esporta dichiarazioni"
        '
        'frmEsportUnaRiga
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(326, 86)
        Me.Controls.Add(Me.lblRighe)
        Me.Controls.Add(Me.btnEsporta)
        Me.Controls.Add(Me.btnChiudi)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmEsportUnaRiga"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Esportazione dati"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblRighe As System.Windows.Forms.Label
    Friend WithEvents btnEsporta As System.Windows.Forms.Button
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
    Friend WithEvents dlgSalvaFile As System.Windows.Forms.SaveFileDialog
End Class
