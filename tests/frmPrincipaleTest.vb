''' <summary>
''' xUnit tests that drive the main form directly; each test gets a fresh form, shown in the
''' constructor and closed in Dispose. The form's message callback is replaced, so every prompt text
''' is recorded in messaggi and answered with risposta. This lets a test pick Yes or No before
''' triggering an import or a delete, then check both the grid and the prompts.
''' </summary>
Public Class frmPrincipaleTest
    Implements IDisposable

    Private ReadOnly frm As New frmPrincipale
    Private ReadOnly messaggi As New List(Of String)
    ''' <summary>
    ''' Answer given to every prompt; Yes unless a test changes it before the action that prompts.
    ''' </summary>
    Private risposta As DialogResult = DialogResult.Yes

    Public Sub New()
        Prepara()
        frm.Messaggio = Function(testo, pulsanti)
                            messaggi.Add(testo)
                            Return risposta
                        End Function
        frm.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        frm.Close()
    End Sub

    Private Function Flussi() As List(Of String)
        ' Reads the IDFlusso cell of every grid row as text, so tests can compare the listed flows
        ' before and after an action.
        Return frm.grdFlussi.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("IDFlusso").Value.ToString).ToList
    End Function

    <Fact>
    Public Sub ImportaUnFileEloElencaPoiLoElimina()
        Dim prima As List(Of String) = Flussi()
        frm.ImportaFile(FileDichiarazioni("0005"))
        ' Single fails the test unless the import added exactly one new flow.
        Dim nuovo As String = Flussi.Except(prima).Single
        Assert.Equal(9, frm.pbarImportazione.Value)
        Assert.Empty(messaggi)

        frm.grdFlussi.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells("IDFlusso").Value.ToString = nuovo).Selected = True
        ' Answering No must leave the flow listed; the second click answers Yes and restores the
        ' original list, for two prompts in total.
        risposta = DialogResult.No
        frm.btnElimina.PerformClick()
        Assert.Contains(nuovo, Flussi)
        risposta = DialogResult.Yes
        frm.btnElimina.PerformClick()
        Assert.Equal(prima, Flussi)
        Assert.Equal(2, messaggi.Count)
    End Sub

    <Fact>
    Public Sub UnFileGiaImportatoVieneSostituitoSeSiConferma()
        Dim file As String = FileDichiarazioni("0006")
        frm.ImportaFile(file)
        Dim primo As List(Of String) = Flussi()
        Try
            risposta = DialogResult.No
            frm.ImportaFile(file)
            Assert.Equal(primo, Flussi)
            risposta = DialogResult.Yes
            frm.ImportaFile(file)
            Assert.Equal(primo, Flussi)
            ' After replacement the flow keeps its ID and holds seven declarations.
            Assert.Equal(7L, Valore("SELECT COUNT(*) FROM Dichiarazioni WHERE fIDFlusso=" & primo.Last))
            Assert.All(messaggi, Sub(m) Assert.Contains("già stato importato", m))
            Assert.Equal(2, messaggi.Count)
        Finally
            ' Deletes the imported flow even when an assertion fails, so other tests start from
            ' the same list.
            Import.EliminaFlusso(primo.Last)
        End Try
    End Sub

    <Fact>
    Public Sub UnFileCheNonEDiDichiarazioniVieneSegnalato()
        Dim prima As List(Of String) = Flussi()
        ' A one-line text file in the working directory, which the import must reject without
        ' adding a flow.
        IO.File.WriteAllText("nonvalido.txt", "riga" & vbCrLf)
        frm.ImportaFile("nonvalido.txt")
        Assert.Equal(prima, Flussi)
        Assert.Contains("non è un file di dichiarazioni", messaggi.Single)
    End Sub

End Class
