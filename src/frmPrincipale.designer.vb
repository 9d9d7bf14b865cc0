<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrincipale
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.grdFlussi = New System.Windows.Forms.DataGridView
        Me.btnImporta = New System.Windows.Forms.Button
        Me.btnElimina = New System.Windows.Forms.Button
        Me.btnEsplora = New System.Windows.Forms.Button
        Me.btnChiudi = New System.Windows.Forms.Button
        Me.pbarImportazione = New System.Windows.Forms.ProgressBar
        Me.lblStato = New System.Windows.Forms.Label
        Me.dlgApriFile = New System.Windows.Forms.OpenFileDialog
        CType(Me.grdFlussi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Flussi importati"
        '
        'grdFlussi
        '
        Me.grdFlussi.AllowUserToAddRows = False
        Me.grdFlussi.AllowUserToDeleteRows = False
        Me.grdFlussi.Location = New System.Drawing.Point(12, 32)
        Me.grdFlussi.MultiSelect = False
        Me.grdFlussi.Name = "grdFlussi"
        Me.grdFlussi.ReadOnly = True
        Me.grdFlussi.RowHeadersVisible = False
        Me.grdFlussi.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdFlussi.Size = New System.Drawing.Size(660, 300)
        Me.grdFlussi.TabIndex = 1
        '
        'btnImporta
        '
        Me.btnImporta.Location = New System.Drawing.Point(12, 340)
        Me.btnImporta.Name = "btnImporta"
        Me.btnImporta.Size = New System.Drawing.Size(100, 28)
        Me.btnImporta.TabIndex = 2
        Me.btnImporta.Text = "Importa"
        Me.btnImporta.UseVisualStyleBackColor = True
        '
        'btnElimina
        '
        Me.btnElimina.Location = New System.Drawing.Point(118, 340)
        Me.btnElimina.Name = "btnElimina"
        Me.btnElimina.Size = New System.Drawing.Size(100, 28)
        Me.btnElimina.TabIndex = 3
        Me.btnElimina.Text = "Elimina"
        Me.btnElimina.UseVisualStyleBackColor = True
        '
        'btnEsplora
        '
        Me.btnEsplora.Location = New System.Drawing.Point(224, 340)
        Me.btnEsplora.Name = "btnEsplora"
        Me.btnEsplora.Size = New System.Drawing.Size(160, 28)
        Me.btnEsplora.TabIndex = 4
        Me.btnEsplora.Text = "Esplora dichiarazioni"
        Me.btnEsplora.UseVisualStyleBackColor = True
        '
        'btnChiudi
        '
        Me.btnChiudi.Location = New System.Drawing.Point(572, 340)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(100, 28)
        Me.btnChiudi.TabIndex = 5
        Me.btnChiudi.Text = "Chiudi"
        Me.btnChiudi.UseVisualStyleBackColor = True
        '
        'pbarImportazione
        '
        Me.pbarImportazione.Location = New System.Drawing.Point(12, 378)
        Me.pbarImportazione.Name = "pbarImportazione"
        Me.pbarImportazione.Size = New System.Drawing.Size(660, 18)
        Me.pbarImportazione.TabIndex = 6
        '
        'lblStato
        '
        Me.lblStato.Location = New System.Drawing.Point(12, 400)
        Me.lblStato.Name = "lblStato"
        Me.lblStato.Size = New System.Drawing.Size(660, 16)
        Me.lblStato.TabIndex = 7
        '
        'dlgApriFile
        '
        Me.dlgApriFile.Title = "Scegliere il file delle dichiarazioni"
        '
        'frmPrincipale
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(684, 424)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.grdFlussi)
        Me.Controls.Add(Me.btnImporta)
        Me.Controls.Add(Me.btnElimina)
        Me.Controls.Add(Me.btnEsplora)
        Me.Controls.Add(Me.btnChiudi)
        Me.Controls.Add(Me.pbarImportazione)
        Me.Controls.Add(Me.lblStato)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmPrincipale"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "LeggiRedditi - Dichiarazioni dei redditi"
        CType(Me.grdFlussi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grdFlussi As System.Windows.Forms.DataGridView
    Friend WithEvents btnImporta As System.Windows.Forms.Button
    Friend WithEvents btnElimina As System.Windows.Forms.Button
    Friend WithEvents btnEsplora As System.Windows.Forms.Button
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
    Friend WithEvents pbarImportazione As System.Windows.Forms.ProgressBar
    Friend WithEvents lblStato As System.Windows.Forms.Label
    Friend WithEvents dlgApriFile As System.Windows.Forms.OpenFileDialog
End Class
