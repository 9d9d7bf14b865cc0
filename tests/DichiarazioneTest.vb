''' <summary>
''' Runs Dichiarazione's queries against the returns that Prepara imports. The tests cover search by
''' each filter and by income type with value bounds, the detail and frames of a person, company and
''' substitute return, the joint 730 lookup, the print and export tables, and the income-type
''' filters by year and model. Most counts rest on the seven returns of the 2013 flow.
''' </summary>
Public Class DichiarazioneTest

    Private ReadOnly mgr As New Dichiarazione

    Public Sub New()
        Prepara()
    End Sub

    ''' <summary>
    ''' Fills the two unnamed positional arguments after nome, and the one after anno, with empty
    ''' strings. The year defaults to 2013, so counts cover only that flow.
    ''' </summary>
    Private Function Ricerca(Optional cf As String = "", Optional cognome As String = "", Optional nome As String = "", Optional tipopers As Integer = 0, Optional anno As String = "2013", Optional modello As String = "", Optional tipoRed As String = "", Optional da As String = "", Optional a As String = "") As DataTable
        Return mgr.DichiarazioniRicerca(cf, cognome, nome, "", "", tipopers, anno, "", modello, tipoRed, da, a)
    End Function

    ''' <summary>
    ''' Limits the lookup to the 2013 flow, since the 2009 flow holds returns with the same tax
    ''' codes.
    ''' </summary>
    Private Function ID(ByVal cf As String) As String
        Return Valore("SELECT IDDichiarazione FROM Dichiarazioni WHERE CodiceFiscaleDichiarante='" & cf & "' AND fIDFlusso=" & IDFlusso).ToString
    End Function

    <Fact>
    Public Sub LaRicercaFiltraPerCodiceCognomeTipoPersonaEAnno()
        ' A partial code is enough to match, and Single fails if it matches more than one return.
        Dim rossi As DataRow = Ricerca(cf:="RSSMRA").Rows.Cast(Of DataRow).Single
        Assert.Equal("ROSSI", rossi("Denominazione"))
        Assert.Equal("01/01/1970", rossi("DataNascita"))
        Assert.Equal("ROMA", rossi("ComuneNascita"))
        Assert.Equal("Persona giuridica", Ricerca(cognome:="ALFA").Rows.Cast(Of DataRow).Single()("TipoPersona"))
        ' Type 1 gives the four personal returns (U, the two 730 spouses and S), and type 2 gives
        ' the three of models 5, 6 and 8.
        Assert.Equal(4, Ricerca(tipopers:=1).Rows.Count)
        Assert.Equal(3, Ricerca(tipopers:=2).Rows.Count)
        Assert.Equal(0, Ricerca(nome:="MARIO", tipopers:=2).Rows.Count)
        ' Model 3 matches only the two spouses of the joint 730.
        Assert.Equal(2, Ricerca(modello:="3").Rows.Count)
        Assert.Equal(7, Ricerca(anno:="2013").Rows.Count)
        Assert.Equal(0, Ricerca(anno:="2012").Rows.Count)
    End Sub

    <Fact>
    Public Sub LaRicercaPerTipoDiRedditoTieneIlValoreEIlRange()
        ' tipoRed is a comma-separated list of frame codes. ROSSI's RN004001 of 25000 lies inside
        ' 20000–50000, while the company's RN007001 of 100000 does not, so one row remains.
        Dim dt As DataTable = Ricerca(tipoRed:="RN004001, RN007001", da:="20000", a:="50000")
        Assert.Equal("ROSSI", dt.Rows.Cast(Of DataRow).Single()("Denominazione"))
        Assert.Equal(25000L, dt.Rows(0)("ValoreFiltro"))
        ' With both bounds empty, both codes' rows come back.
        Assert.Equal(2, Ricerca(tipoRed:="RN004001, RN007001", da:="", a:="").Rows.Count)
        ' Text and numbers in the same column, as Access variants.
        Dim misti = Ricerca(tipoRed:="DB001001, DB001003", da:="", a:="").Rows.Cast(Of DataRow).Select(Function(r) r("ValoreFiltro").ToString.Trim).OrderBy(Function(v) v)
        Assert.Equal({"12", "ABC"}, misti)
        ' A text value never passes a bound.
        Assert.Equal(1, Ricerca(tipoRed:="DB001001, DB001003", da:="1", a:="").Rows.Count)
    End Sub

    <Fact>
    Public Sub IlDettaglioDiPersonaESocietaHaDatiEQuadri()
        Dim persona As DataRow = mgr.OttieniInfoDichiarazione(ID("RSSMRA70A01H501U"), True)
        Assert.Equal("ROSSI", persona("Cognome"))
        Assert.Equal("ROMA", persona("ComuneNascita"))
        Assert.Equal("Produzione di software non connesso all'edizione", persona("DescrizioneRE"))
        Dim societa As DataRow = mgr.OttieniInfoDichiarazione(ID("01234567890"), False)
        Assert.Equal(DenominazioneSocieta, societa("Denominazione"))
        Assert.Equal("BOLOGNA", societa("ComuneDomicilio"))
        Assert.Equal("Demolizione", societa("DescrizioneRE"))
        ' An unknown ID gives Nothing rather than an error.
        Assert.Null(mgr.OttieniInfoDichiarazione("-1", True))

        ' The second argument is the model letter. The returned code drops the stored 'U-2012-'
        ' prefix, and the stored text "00000025000" comes back as the number 25000.
        Dim quadri As DataRow = mgr.OttieniQuadriValoriDichiarazione(ID("RSSMRA70A01H501U"), "U").Select("CodiceQuadro='RN004001'").Single
        Assert.Equal("Reddito imponibile", quadri("Descrizione"))
        Assert.Equal(25000L, quadri("ValoreContabile"))
        quadri = mgr.OttieniQuadriValoriDichiarazione(ID("01234567890"), "5").Rows.Cast(Of DataRow).Single
        Assert.Equal("Plusvalenze", quadri("Descrizione"))
        Assert.Equal(100000L, quadri("ValoreContabile"))
        ' The model S table has two rows and an extra column for the nature of income.
        Dim sostituto As DataTable = mgr.OttieniQuadriValoriDichiarazione(ID("NREGPP60A01L219Z"), "S")
        Assert.Equal(2, sostituto.Rows.Count)
        Assert.True(sostituto.Columns.Contains("DescrizioneNaturaReddito"))
        Assert.Equal("SSTTRR60A01L219X", mgr.OttieniInfoDichiarazione(ID("NREGPP60A01L219Z"), True)("CodiceFiscaleSostituto"))
    End Sub

    <Fact>
    Public Sub LaDichiarazioneCongiuntaTrovaIlConiuge()
        Dim cf As String = ""
        ' The two spouses share the telematic ID IDTEL730, and the lookup writes the other
        ' spouse's code into cf.
        Assert.True(mgr.DichiarazioneCongiunta("2013", "BNCLCU80A01F205X", "IDTEL730", cf))
        Assert.Equal("VRDANN82A41F205Y", cf)
        ' A model U return has no spouse, so the result is False.
        Assert.False(mgr.DichiarazioneCongiunta("2013", "RSSMRA70A01H501U", "IDTELU", cf))
    End Sub

    <Fact>
    Public Sub StampaEdEsportazioneHannoLeRigheDellaRicerca()
        Dim stampa As DataTable = mgr.DichiarazioniDatiStampa("RSSMRA", "", "", "", "", 0, "2013", "", "", "", "")
        ' Amounts are printed with a thousands dot and the euro sign, so 25000 becomes "25.000 €".
        Assert.Equal("25.000 €", stampa.Select("Codice='RN004001'").Single()("Valore"))
        Assert.Equal("Unico persone fisiche", stampa.Rows(0)("Modelli"))
        Dim sostituto As DataTable = mgr.DichiarazioniDatiStampa("NREGPP", "", "", "", "", 0, "2013", "", "", "", "")
        Assert.Equal("12", sostituto.Select("Codice='DB001003'").Single()("Valore"))
        ' The export has one row per 2013 return, seven in all, and carries the substitute's code.
        Dim export As DataTable = mgr.DichiarazioniRicercaExportModelli("", "", "", "", "", 0, "2013", "", "", "", "")
        Assert.Equal(7, export.Rows.Count)
        Assert.Equal("SSTTRR60A01L219X", export.Select("CodiceFiscaleDichiarante='NREGPP60A01L219Z'").Single()("CodiceFiscaleSostituto"))
    End Sub

    <Fact>
    Public Sub IFiltriDelTipoDiRedditoSonoQuelliDellAnnoEDelModello()
        Dim filtri As DataTable = mgr.FiltriTipiRedditiModello("2009", "3")
        Assert.NotEmpty(filtri.Rows)
        ' One filter value can name several codes in a single comma-separated string.
        Assert.Contains(filtri.Rows.Cast(Of DataRow), Function(r) r("ValoreFiltro").ToString = "PL001001, PL001002")
        Dim dovuta As String = filtri.Select("DescrizioneFiltro='ADDIZIONALE COMUNALE IRPEF DOVUTA'").Single()("ValoreFiltro")
        ' The filter's value is fed straight back as tipoRed for 2009, where one return holds 150
        ' for it.
        Assert.Equal(150L, Ricerca(anno:="2009", tipoRed:=dovuta).Rows.Cast(Of DataRow).Single()("ValoreFiltro"))
        Assert.Equal(dovuta, mgr.FiltriTipiRedditiModello("2010", "3").Select("DescrizioneFiltro='ADDIZIONALE COMUNALE IRPEF DOVUTA'").Single()("ValoreFiltro"))
        ' No filters exist for 2013, so this year's list is empty.
        Assert.Empty(mgr.FiltriTipiRedditiModello("2013", "3").Rows)
    End Sub

End Class
