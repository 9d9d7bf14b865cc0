''' <summary>
''' La maschera principale: l'elenco dei flussi importati, l'importazione di un file di
''' dichiarazioni e l'eliminazione di un flusso.
''' </summary>
Public Class frmPrincipale

    ''' <summary>
    ''' Mostra un messaggio e ne restituisce la risposta.
    ''' </summary>
    Public Messaggio As Func(Of String, MessageBoxButtons, DialogResult) = _
        Function(testo, pulsanti) MessageBox.Show(Me, testo, Me.Text, pulsanti, If(pulsanti = MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxIcon.Warning))

    ''' <summary>
    ''' Fills the flow list when the form opens.
    ''' </summary>
    Private Sub frmPrincipale_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CaricaFlussi()
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from the summary query and renames its headers. It runs again after each
    ''' completed import or deletion so the list matches the database. Columns are looked up by
    ''' name, so a summary lacking any of these names throws here.
    ''' </summary>
    Sub CaricaFlussi()
        Fn.GrigliaRiempi(grdFlussi, Import.OttieniRiepilogoFlussi)
        grdFlussi.Columns("IDFlusso").Visible = False
        grdFlussi.Columns("DataFornitura").HeaderText = "Data fornitura"
        grdFlussi.Columns("comune").HeaderText = "Comune"
        grdFlussi.Columns("provincia").HeaderText = "Provincia"
        grdFlussi.Columns("TotaleRecord").HeaderText = "Dichiarazioni"
    End Sub

    Private Sub btnImporta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImporta.Click
        If dlgApriFile.ShowDialog(Me) = DialogResult.OK Then ImportaFile(dlgApriFile.FileName)
    End Sub

    ''' <summary>
    ''' Importa il file; un file già importato viene sostituito se l'utente lo conferma.
    ''' </summary>
    Public Sub ImportaFile(ByVal nomeFile As String)
        Dim imp As New Import
        ' A file that CaricaFile rejects stops here, before any flow is deleted or imported.
        If Not imp.CaricaFile(nomeFile) Then
            Messaggio("Il file scelto non è un file di dichiarazioni dei redditi.", MessageBoxButtons.OK)
            Exit Sub
        End If
        If imp.FlussoImportato Then
            ' Declining keeps the earlier import untouched. Confirming deletes that flow by its id
            ' before ImportaDati runs.
            If Messaggio("Il file è già stato importato. Sostituire il flusso importato?", MessageBoxButtons.YesNo) <> DialogResult.Yes Then Exit Sub
            Import.EliminaFlusso(imp.IDFlussoImportato)
        End If

        ' Maximum is set before progress events start, because a ProgressBar throws when Value
        ' goes above Maximum.
        pbarImportazione.Maximum = imp.NumeroRighe
        AddHandler imp.NumeroRigaCambiato, AddressOf NumeroRigaCambiato
        imp.ImportaDati()
        lblStato.Text = "Importazione completata: " & IO.Path.GetFileName(nomeFile)
        CaricaFlussi()
    End Sub

    ''' <summary>
    ''' The import runs on the UI thread, so both controls are refreshed by hand. Otherwise they
    ''' would only repaint once it ends.
    ''' </summary>
    Private Sub NumeroRigaCambiato(ByVal numriga As Integer, ByVal path As String)
        pbarImportazione.Value = numriga
        lblStato.Text = "Importazione riga " & numriga.ToString & " di " & pbarImportazione.Maximum.ToString
        lblStato.Refresh()
        pbarImportazione.Refresh()
    End Sub

    Private Sub btnElimina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnElimina.Click
        ' With nothing selected, nothing is deleted. With several rows selected, only
        ' SelectedRows(0) is removed.
        If grdFlussi.SelectedRows.Count = 0 Then
            Messaggio("Selezionare un flusso dall'elenco.", MessageBoxButtons.OK)
        ElseIf Messaggio("Eliminare il flusso selezionato e le sue dichiarazioni?", MessageBoxButtons.YesNo) = DialogResult.Yes Then
            Import.EliminaFlusso(grdFlussi.SelectedRows(0).Cells("IDFlusso").Value.ToString)
            CaricaFlussi()
        End If
    End Sub

    Private Sub btnEsplora_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEsplora.Click
        ' Using disposes the dialog after it closes, since a form shown with ShowDialog is not
        ' disposed on closing. This overload fills no search filters.
        Using frm As New frmEsploraDichiarazioni
            frm.ShowDialog(Me)
        End Using
    End Sub

    Private Sub btnChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChiudi.Click
        Me.Close()
    End Sub
End Class
