''' <summary>
''' On load, a background worker replaces the contents of two lookup tables with data from
''' pipe-delimited text files, then rewrites the box codes of 2007 declarations. Quadri is emptied
''' and refilled from Quadri2007.txt with seven fields per line, and CodiciQuadriFiltriModello from
''' QuadriFiltri2007.txt with three fields per line. Each CodiceQuadro1 to CodiceQuadro19 value in
''' Dichiarazioni rows of 2007 flows is then prefixed with TipoModello and "-2007-". The form
''' cancels every close attempt until RunWorkerCompleted sets puoChiudere.
''' </summary>
Public Class frmQuadri2007
    Private puoChiudere As Boolean = False
    Private Sub frmQuadri2007_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not Me.puoChiudere Then
            e.Cancel = True
        End If

    End Sub

    Private Sub frmQuadri2007_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BackgroundWorker1.RunWorkerAsync()
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' The relative path is resolved against the process's current directory, and
        ' Encoding.Default reads the file in the system code page.
        Dim sr As New IO.StreamReader("Quadri2007.txt", System.Text.Encoding.Default)
        Dim valore As String
        Dim sql As String
        Dim dt As DataTable = Nothing
        sql = "DELETE FROM Quadri"
        DB.ExecQry(sql)


        Do While Not sr.EndOfStream
            Try
                valore = sr.ReadLine
                ' Blank lines are skipped; a line with fewer than seven fields, such as "A|B|C",
                ' throws on the Split index, and that exception is caught for this line only, so
                ' the message is shown and reading continues.
                If valore.Trim <> "" Then
                    sql = "INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES (" & DB.fStr(valore.Split("|"c)(0)) & "," & DB.fStr(valore.Split("|"c)(1)) & "," & DB.fStr(valore.Split("|"c)(2)) & "," & DB.fStr(valore.Split("|"c)(3)) & "," & DB.fStr(valore.Split("|"c)(4)) & "," & DB.fStr(valore.Split("|"c)(5)) & "," & DB.fStr(valore.Split("|"c)(6)) & ")"
                    DB.ExecQry(sql)
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Loop
        sr.Close()

        sr = New IO.StreamReader("QuadriFiltri2007.txt", System.Text.Encoding.Default)
        sql = "DELETE FROM CodiciQuadriFiltriModello"
        DB.ExecQry(sql)

        Do While Not sr.EndOfStream
            Try
                valore = sr.ReadLine
                If valore.Trim <> "" Then
                    sql = "INSERT INTO CodiciQuadriFiltriModello(fCodiceModello,fIDFiltro,fCodiceQuadro) VALUES (" & DB.fStr(valore.Split("|"c)(0)) & "," & DB.fNum(valore.Split("|"c)(1)) & "," & DB.fStr(valore.Split("|"c)(2)) & ")"
                    DB.ExecQry(sql)

                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Loop
        sr.Close()


        ' compongo il codice dei quadri
        sql = "SELECT IDFlusso FROM Flussi WHERE Anno='2007'"
        ' dt receives the IDFlusso values of flows whose Anno is '2007'; the loop below passes it
        ' to ElencaRisultati to build the IN list.
        DB.ExecQry(sql, dt)

        For i As Integer = 1 To 19
            ' The new value is built by the database's string concatenation; for example,
            ' TipoModello "730" and CodiceQuadro1 "RE2" give "730-2007-RE2".
            sql = " UPDATE Dichiarazioni SET CodiceQuadro" & i.ToString() & " = TipoModello & '-2007-' & CodiceQuadro" & i.ToString() & " WHERE fIDFlusso IN " & DB.ElencaRisultati(dt, False)
            DB.ExecQry(sql)

        Next

    End Sub

    ''' <summary>
    ''' An exception outside the per-line handlers ends DoWork; this handler shows its message,
    ''' then closes the form.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        If e.Error IsNot Nothing Then MessageBox.Show(e.Error.Message)
        Me.puoChiudere = True
        Me.Close()
    End Sub
End Class
