''' <summary>
''' Checks the version updates on a new database. The tests confirm that it reaches version 46 with
''' the data the update forms load, and that running both update steps again leaves every table
''' count unchanged. They also check that an update form whose source file and table are missing
''' shows a message, and that a NULL version makes reading the version info throw. Each test calls
''' Prepara, which builds the shared database only once, so a test that alters it restores it in a
''' Finally block.
''' </summary>
Public Class AggiornamentiVersioneTest

    Public Sub New()
        Prepara()
    End Sub

    <Fact>
    Public Sub UnDatabaseNuovoVieneAggiornatoConLeSueMaschere()
        ' Prepara has already run ApplicaPrimaLogin and then Applica, so both version columns must
        ' stand at the last step, 46.
        Assert.Equal(46L, Valore("SELECT Versione FROM DatabaseInfo"))
        Assert.Equal(46L, Valore("SELECT VersionePrimaLogin FROM DatabaseInfo"))
        Assert.Equal(1L, Valore("SELECT COUNT(*) FROM WriteTest"))
        ' frmAttivitaEconomiche2007, frmQuadri2007, frmIndicizzaQuadriValori and frmQuadri2009
        Assert.Equal("Demolizione", Valore("SELECT Descrizione FROM Ateco WHERE CodiceAttivita='431100'"))
        ' Exactly four 2007 frame codes are loaded, while for 2009 and 2012 any positive count
        ' passes.
        Assert.Equal(4L, Valore("SELECT COUNT(*) FROM Quadri WHERE CodiceQuadro LIKE '%-2007-%'"))
        Assert.True(Valore("SELECT COUNT(*) FROM Quadri WHERE CodiceQuadro LIKE '%-2009-%'") > 0)
        Assert.True(Valore("SELECT COUNT(*) FROM Quadri WHERE CodiceQuadro LIKE '%-2012-%'") > 0)
        ' The 2010 income-type filters are loaded (36 rows), but none exist for 2011.
        Assert.Equal(36L, Valore("SELECT COUNT(*) FROM FiltriTipoReddito WHERE Anno=2010"))
        Assert.Equal(0L, Valore("SELECT COUNT(*) FROM FiltriTipoReddito WHERE Anno=2011"))
        Assert.True(Valore("SELECT COUNT(*) FROM DichiarazioniQuadri") > 0)
    End Sub

    <Fact>
    Public Sub UnSecondoAvvioNonCambiaNulla()
        ' Joins the row counts of six tables into one comma-separated string, so a single
        ' comparison covers them all.
        Dim conta As Func(Of String) = Function() String.Join(",", From t In {"Quadri", "FiltriTipoReddito", "Ateco", "DatabaseInfo", "WriteTest", "DichiarazioniQuadri"} Select n = Valore("SELECT COUNT(*) FROM " & t).ToString)
        Dim prima As String = conta()
        ' This is the second run of both steps, since Prepara ran them once already, so each step
        ' must skip work it has done.
        AggiornamentiVersione.ApplicaPrimaLogin()
        AggiornamentiVersione.Applica()
        Assert.Equal(prima, conta())
    End Sub

    <Fact>
    Public Sub UnErroreDelleMaschereDiAggiornamentoVieneMostrato()
        ' Hiding the 2007 source file and renaming Quadri makes both forms fail, and the Finally
        ' block puts both back for the other tests that share the database.
        IO.File.Move("Quadri2007.txt", "Quadri2007.bak")
        DB.ExecQry("ALTER TABLE Quadri RENAME TO QuadriAssente")
        Try
            For Each maschera As Form In {New frmQuadri2007, New frmQuadri2009}
                Dim messaggio As Form = Nothing
                ' The hook takes the first form other than the update form itself as the error
                ' message and closes it. Using disposes the timer once ShowDialog returns.
                Using AlProssimoDialogo(Of Form)(maschera, Sub(f) messaggio = f)
                    maschera.ShowDialog()
                End Using
                Assert.NotNull(messaggio)
            Next
        Finally
            IO.File.Move("Quadri2007.bak", "Quadri2007.txt")
            DB.ExecQry("ALTER TABLE QuadriAssente RENAME TO Quadri")
        End Try
    End Sub

    <Fact>
    Public Sub UnaVersioneNullaSollevaErrore()
        DB.ExecQry("UPDATE DatabaseInfo SET Versione=NULL")
        Try
            ' Reading fails on the NULL, and creating DatabaseInfo again fails on the table there.
            Assert.ThrowsAny(Of Exception)(Sub() AggiornamentiVersione.GetDatabaseVersionInfo())
        Finally
            ' Restores version 46 so that later tests and a second Prepara-free run still see an
            ' up-to-date database.
            DB.ExecQry("UPDATE DatabaseInfo SET Versione=46")
        End Try
    End Sub

End Class
