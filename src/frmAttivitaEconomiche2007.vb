''' <summary>
''' Maschera di aggiornamento: carica in Ateco i codici delle attività economiche ATECO 2007 dal
''' file AttivitaEconomiche2007.txt (righe codice|descrizione). Non si chiude finché il
''' caricamento non è finito, poi si chiude da sola.
''' </summary>
Public Class frmAttivitaEconomiche2007
    Private puoChiudere As Boolean = False

    ''' <summary>
    ''' Every close request is cancelled until the load finishes, so the form cannot close while
    ''' Ateco is half filled.
    ''' </summary>
    Private Sub frmAttivitaEconomiche2007_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not Me.puoChiudere Then e.Cancel = True
    End Sub

    Private Sub frmAttivitaEconomiche2007_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BackgroundWorker1.RunWorkerAsync()
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim cn As Data.Common.DbConnection = DB.OttieniConnessione
        Try
            ' Ateco is emptied first, so each run replaces the codes instead of adding duplicates.
            DB.ExecQry("DELETE FROM Ateco", cn, Nothing)
            For Each riga As String In IO.File.ReadAllLines("AttivitaEconomiche2007.txt", System.Text.Encoding.Default)
                Dim campi() As String = riga.Split("|"c)
                ' A line with no "|" is skipped, and fields after the second are ignored: "A|B|C"
                ' inserts A and B, trimmed.
                If campi.Length >= 2 Then
                    Using cmd As Data.Common.DbCommand = cn.CreateCommand
                        cmd.CommandText = "INSERT INTO Ateco(CodiceAttivita,Descrizione) VALUES (?,?)"
                        For i As Integer = 0 To 1
                            ' The parameters are positional: the first fills the first ?
                            ' (CodiceAttivita), the second the description.
                            Dim p As Data.Common.DbParameter = cmd.CreateParameter
                            p.Value = campi(i).Trim
                            cmd.Parameters.Add(p)
                        Next
                        cmd.ExecuteNonQuery()
                    End Using
                End If
            Next
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ' The flag must be set before Close so FormClosing lets it through. This runs even when
        ' DoWork throws, because the worker reports the exception in e.Error.
        Me.puoChiudere = True
        Me.Close()
    End Sub
End Class
