''' <summary>
''' L'esportazione dei dati di una ricerca (DatiExport) nel file scelto dall'utente: testo separato
''' da ';' con la riga dei nomi delle colonne, che si apre con un foglio di calcolo.
''' </summary>
Public Class frmEsportUnaRiga

    Public Property DatiExport As DataTable

    Private Sub frmEsportUnaRiga_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblRighe.Text = "Righe da esportare: " & DatiExport.Rows.Count.ToString
    End Sub

    Private Sub btnEsporta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEsporta.Click
        If dlgSalvaFile.ShowDialog(Me) = DialogResult.OK Then
            Esporta(dlgSalvaFile.FileName)
            Me.Close()
        End If
    End Sub

    Public Sub Esporta(ByVal nomeFile As String)
        Dim righe As New List(Of String)
        righe.Add(String.Join(";", From c As DataColumn In DatiExport.Columns Select c.ColumnName))
        For Each r As DataRow In DatiExport.Rows
            righe.Add(String.Join(";", From v In r.ItemArray Select v.ToString.Trim))
        Next
        IO.File.WriteAllLines(nomeFile, righe, System.Text.Encoding.Default)
    End Sub

    Private Sub btnChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChiudi.Click
        Me.Close()
    End Sub
End Class
