''' <summary>
''' On load, a background worker creates a DichiarazioniQuadri table and copies each Dichiarazioni
''' row into it as one row per filled CodiceQuadroN/ValoreContabileN pair, for N from 1 to 19,
''' storing N as NumeroOrdine. The worker reports progress through AggiornaProgress, which marshals
''' each update onto the UI thread. The form cancels every close attempt until RunWorkerCompleted
''' sets puoChiudere.
''' </summary>
Public Class frmIndicizzaQuadriValori
    Private puoChiudere As Boolean = False
    Private Sub frmIndicizzaQuadriValori_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BackgroundWorker1.RunWorkerAsync()
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Try
            Dim sqlCreazione As String = " CREATE TABLE `DichiarazioniQuadri` ( "
            sqlCreazione &= " `fIDDichiarazione` INTEGER ,"
            sqlCreazione &= " `CodiceQuadro` VARCHAR(20),"
            sqlCreazione &= " `ValoreContabile` VARCHAR(11), "
            sqlCreazione &= " `NumeroOrdine` INTEGER "
            sqlCreazione &= " ) "

            ' The table is created before any insert; any exception from here to the end of the
            ' loop goes to the catch, which shows the message, and the worker then completes and
            ' closes the form.
            DB.ExecQry(sqlCreazione)

            Dim dt As DataTable = Nothing
            Dim c As Integer = 1
            ' The count is read first so the progress bar knows its maximum before the reader
            ' starts; c starts at 1, so the first row shows "1 di max".
            DB.ExecQry("SELECT COUNT(*) FROM Dichiarazioni ", dt)
            Dim max As Integer = cnInt(dt.Rows(0).Item(0).ToString)
            ' The reader and every insert inside the loop are given this same connection, cn.
            Dim cn As Data.Common.DbConnection = DB.OttieniConnessione
            Dim dr As Data.Common.DbDataReader = DB.ExecDataReader("SELECT * FROM Dichiarazioni", cn, Nothing)
            While dr.Read
                AggiornaProgress(c, max)

                For i As Integer = 1 To 19
                    ' A pair is skipped when its code trims to empty or contains "000000"; for
                    ' example, CodiceQuadro3 "RE2" becomes the row (IDDichiarazione, 'RE2',
                    ' ValoreContabile3, 3).
                    If Not dr("CodiceQuadro" & i.ToString).ToString.Contains("000000") And dr("CodiceQuadro" & i.ToString).ToString.Trim <> "" Then
                        DB.ExecQry("INSERT INTO DichiarazioniQuadri(fIDDichiarazione" & _
                                   "                                               ,CodiceQuadro" & _
                                   "                                                 ,ValoreContabile" & _
                                   "                                                 ,NumeroOrdine)" & _
                                   "                         VALUES (" & DB.fNum(dr("IDDichiarazione").ToString) & "," & DB.fStr(dr("CodiceQuadro" & i.ToString).ToString) & "," & _
                                   DB.fStr(dr("ValoreContabile" & i.ToString).ToString) & "," & _
                                   DB.fNum(i.ToString) & ")  ", cn, Nothing)
                    End If

                Next

 
                c += 1

            End While
            dr.Close()
            cn.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    Delegate Sub AggiornaProgressDelegato(ByVal corrente As Integer, ByVal max As Integer)
    ''' <summary>
    ''' Calls from the worker thread re-enter through Invoke, so the progress bar and label are only
    ''' changed on the UI thread; Maximum is set before Value so that, for example, 5 of 10 is
    ''' accepted.
    ''' </summary>
    Public Sub AggiornaProgress(ByVal corrente As Integer, ByVal max As Integer)
        If Me.InvokeRequired Then
            Me.Invoke(New AggiornaProgressDelegato(AddressOf AggiornaProgress), corrente, max)
        Else

            pbarAvanzamento.Maximum = max
            pbarAvanzamento.Value = corrente
            lblStatoAvanzamento.Text = " Analisi dichiarazione " & corrente.ToString & " di " & max.ToString
        End If
    End Sub

    Private Sub frmIndicizzaQuadriValori_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not Me.puoChiudere Then
            e.Cancel = True
        End If
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ' The flag is set before Close so that FormClosing lets this close go through.
        Me.puoChiudere = True
        Me.Close()
    End Sub
End Class
