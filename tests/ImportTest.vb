''' <summary>
''' Checks the import of the crafted file. The tests cover the flow row, its returns and frame
''' values, recognising a file already imported by its flow ID, refusing a file with only a header
''' record, and listing and deleting a flow together with its returns and frames.
''' </summary>
Public Class ImportTest

    Public Sub New()
        Prepara()
    End Sub

    <Fact>
    Public Sub IlFileVieneImportatoInFlussiDichiarazioniEQuadri()
        Assert.Equal("2013", Valore("SELECT Anno FROM Flussi WHERE IDFlusso=" & IDFlusso))
        ' TotaleRecord counts all nine records, including the A header and the Z trailer, while
        ' the seven returns come from the B records.
        Assert.Equal(9L, Valore("SELECT TotaleRecord FROM Flussi WHERE IDFlusso=" & IDFlusso))
        Assert.Equal(7L, Valore("SELECT COUNT(*) FROM Dichiarazioni WHERE fIDFlusso=" & IDFlusso))
        Assert.Equal(DenominazioneSocieta, Valore("SELECT Denominazione FROM Dichiarazioni WHERE TipoModello='5' AND fIDFlusso=" & IDFlusso))
        ' The value is stored as raw text, under a code prefixed with the model and year.
        Assert.Equal("00000025000", Valore("SELECT ValoreContabile FROM DichiarazioniQuadri INNER JOIN Dichiarazioni ON fIDDichiarazione=IDDichiarazione WHERE CodiceQuadro='U-2012-RN004001' AND fIDFlusso=" & IDFlusso))
        ' Ten values come from the B records, counted 2+2+1+2+1+1+1 for ROSSI, BIANCHI, VERDI,
        ' NERI, ALFA, BETA and DELTA.
        Assert.Equal(10L, Valore("SELECT COUNT(*) FROM DichiarazioniQuadri INNER JOIN Dichiarazioni ON fIDDichiarazione=IDDichiarazione WHERE fIDFlusso=" & IDFlusso))
    End Sub

    <Fact>
    Public Sub LoStessoFileVieneRiconosciutoComeImportato()
        Dim imp As New Import
        ' Rewriting "0001" gives the same content Prepara imported, so CaricaFile reports it as
        ' imported under IDFlusso.
        Assert.True(imp.CaricaFile(FileDichiarazioni("0001")))
        Assert.True(imp.FlussoImportato)
        Assert.Equal(IDFlusso, imp.IDFlussoImportato)
    End Sub

    <Fact>
    Public Sub UnFileCheNonEDiDichiarazioniVieneRifiutato()
        IO.File.WriteAllText("nonvalido.txt", Riga(0, "A") & vbLf)
        ' A file with only a header record is not accepted.
        Assert.False(New Import().CaricaFile("nonvalido.txt"))
    End Sub

    <Fact>
    Public Sub IlFlussoVieneElencatoEdEliminatoConLeSueDichiarazioni()
        ' A new progressive number yields a separate flow, which can be deleted without touching
        ' the shared one.
        Dim id As String = Importa(FileDichiarazioni("0002"))
        Dim riga As DataRow = Import.OttieniRiepilogoFlussi.Select("IDFlusso=" & id).Single
        Assert.Equal("ROMA", riga("comune"))
        Assert.Equal("Unico persone fisiche", riga("Modello"))
        ' The summary's TotaleRecord shows 7 here, while Flussi stores 9 for the same file.
        Assert.Equal(7L, riga("TotaleRecord"))
        Import.EliminaFlusso(id)
        Assert.Empty(Import.OttieniRiepilogoFlussi.Select("IDFlusso=" & id))
        Assert.Equal(0L, Valore("SELECT COUNT(*) FROM Dichiarazioni WHERE fIDFlusso=" & id))
        ' Deleting the flow must leave no frame rows pointing at missing returns.
        Assert.Equal(0L, Valore("SELECT COUNT(*) FROM DichiarazioniQuadri WHERE fIDDichiarazione NOT IN (SELECT IDDichiarazione FROM Dichiarazioni)"))
    End Sub

End Class
