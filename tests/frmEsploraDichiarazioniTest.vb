Imports System.Reflection

Public Class frmEsploraDichiarazioniTest
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes a new instance per test, so each test gets a fresh shown form, which Dispose
    ''' closes.
    ''' </summary>
    Private ReadOnly frm As New frmEsploraDichiarazioni

    Public Sub New()
        Prepara()
        frm.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        frm.Close()
    End Sub

    Private Sub Gestore(ByVal nome As String, ByVal e As EventArgs)
        ' Invokes a private event handler by name, with the form as sender, for events no control
        ' call can raise.
        GetType(frmEsploraDichiarazioni).GetMethod(nome, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {frm, e})
    End Sub

    Private Function Cerca() As List(Of String)
        frm.btnCerca.PerformClick()
        ' Reads the tax codes from the grid in display order after the search.
        Return frm.grdDichiarazioni.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("CodiceFiscaleDichiarante").Value.ToString).ToList
    End Function

    ''' <summary>
    ''' Searches the 2009 flow and opens the first row's detail, so the code given must put the
    ''' wanted return first.
    ''' </summary>
    Private Sub Seleziona(ByVal cf As String)
        frm.txtFiltroAnno.Text = "2009"
        frm.txtFiltroCodiceFiscale.Text = cf
        Cerca()
        frm.grdDichiarazioni.Rows(0).Selected = True
        frm.btnVisualizzaDichiarazione.PerformClick()
    End Sub

    <Fact>
    Public Sub LaRicercaUsaOgniFiltroEContaLeDichiarazioni()
        frm.txtFiltroAnno.Text = "2009"
        ' All seven 2009 returns match, and with no income type chosen the totals label stays
        ' empty.
        Assert.Equal(7, Cerca.Count)
        Assert.Equal("Dichiarazioni visualizzate: 7", frm.lblNumeroDichiarazioniFisiche.Text)
        Assert.Equal("", frm.lblTotaliRedditi.Text)
        ' Each filter alone, on partial text, must narrow the search to ROSSI, with the filters
        ' cleared and the year set again before each one.
        For Each filtro As Action In {Sub() frm.txtFiltroCodiceFiscale.Text = "RSSMRA", Sub() frm.txtFiltroCognome.Text = "ROSS",
                                      Sub() frm.txtFiltroNome.Text = "MARIO", Sub() frm.txtFiltroComuneDomicilio.Text = "ROMA",
                                      Sub() frm.txtFiltroIndirizzoDomicilio.Text = "VIA ROMA", Sub() frm.txtFiltroIdentificativoTelematico.Text = "IDTELU"}
            frm.btnSvuotaFiltri.PerformClick()
            frm.txtFiltroAnno.Text = "2009"
            filtro()
            Assert.Equal({"RSSMRA70A01H501U"}, Cerca)
        Next
        frm.btnSvuotaFiltri.PerformClick()
        Assert.Equal("", frm.txtFiltroIdentificativoTelematico.Text & frm.txtFiltroAnno.Text.Trim)
        frm.txtFiltroAnno.Text = "2009"
        ' Index 2 lists the three company returns. Index 1 combined with Modello 730 keeps the two
        ' spouses.
        frm.cmbTipoPersona.SelectedIndex = 2
        Assert.Equal({"01234567890", "09876543210", "97012345678"}, Cerca.OrderBy(Function(cf) cf))
        frm.cmbTipoPersona.SelectedIndex = 1
        frm.cmbFiltroModello.SelectedIndex = frm.cmbFiltroModello.FindStringExact("Modello 730")
        Assert.Equal(2, Cerca.Count)
    End Sub

    <Fact>
    Public Sub IlTipoDiRedditoFiltraPerValoreETotalizza()
        frm.txtFiltroAnno.Text = "2013"
        frm.cmbFiltroModello.SelectedIndex = frm.cmbFiltroModello.FindStringExact("Modello 730")
        ' For 2013 the 730 has no income-type filters to offer.
        Assert.Equal(0, frm.cmbFiltroTipoReddito.Items.Count)
        frm.txtFiltroAnno.Text = "2009"
        ' Picking index 0 first makes the 730 choice a real change, so the list is reloaded for
        ' 2009.
        frm.cmbFiltroModello.SelectedIndex = 0
        frm.cmbFiltroModello.SelectedIndex = frm.cmbFiltroModello.FindStringExact("Modello 730")
        ' The value bounds stay disabled until an income type is chosen.
        Assert.False(frm.txtFiltroRedditoDa.Enabled)
        frm.cmbFiltroTipoReddito.SelectedIndex = frm.cmbFiltroTipoReddito.FindStringExact("REDDITO IMPONIBILE IRPEF")
        Assert.True(frm.txtFiltroRedditoDa.Enabled)
        Assert.Equal(2, Cerca.Count)
        ' The spouses' 18000 and 12000 add up to 30000, shown as "30.000 €".
        Assert.Equal("Totale redditi: 30.000 €", frm.lblTotaliRedditi.Text)

        ' Clicking the header of the value column sorts it ascending, putting 12000 before 18000.
        Gestore("grdDichiarazioni_ColumnHeaderMouseClick", New DataGridViewCellMouseEventArgs(frm.grdDichiarazioni.Columns("ValoreFiltro").Index, -1, 0, 0, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)))
        Assert.Equal({12000L, 18000L}, From r As DataRow In CType(frm.grdDichiarazioni.DataSource, DataTable).Rows Select CLng(r("ValoreFiltro")))
        ' Decimals a fraction apart, text and empty values, as an Access variant column holds them.
        Dim misti As New DataTable
        misti.Columns.Add("ValoreFiltro", GetType(Object))
        For Each v As Object In {"ABC", 0.4D, 12L, "", 0.1D}
            misti.Rows.Add(v)
        Next
        ' Numbers come first by value, with 0.1 before 0.4 before 12, then the empty string, then
        ' text.
        Assert.Equal({0.1D, 0.4D, 12L, "", "ABC"}, From r As DataRow In CType(frm.OrdinaRigheValoreFiltro(misti), DataTable).Rows Select r(0))

        frm.txtFiltroRedditoDa.Text = "15000"
        frm.txtFiltroRedditoA.Text = "20000"
        ' Only BIANCHI's 18000 lies within 15000–20000, so the total drops to that one value.
        Assert.Equal({"BNCLCU80A01F205X"}, Cerca)
        Assert.Equal("Totale redditi: 18.000 €", frm.lblTotaliRedditi.Text)
    End Sub

    <Fact>
    Public Sub IlDettaglioMostraPersonaSocietaSostitutoEConiuge()
        Seleziona("RSSMRA")
        Assert.Equal("ROSSI", frm.txtPFCognome.Text)
        Assert.Equal("01/01/1970", frm.txtPFDataNascita.Text)
        Assert.Contains("620100", frm.txtPFAttivitaRE.Text)
        Assert.False(frm.pnlPersonaGiuridica.Visible)

        ' Goes back to the search tab before the next selection.
        frm.tabEsplora.SelectedIndex = 0
        Seleziona("01234567890")
        Assert.True(frm.pnlPersonaGiuridica.Visible)
        Assert.Equal(DenominazioneSocieta, frm.txtPGDenominazione.Text)

        frm.tabEsplora.SelectedIndex = 0
        Seleziona("NREGPP")
        Assert.True(frm.txtPFCodiceFiscaleSostituto.Visible)
        Assert.Equal("SSTTRR60A01L219X", frm.txtPFCodiceFiscaleSostituto.Text)

        frm.tabEsplora.SelectedIndex = 0
        frm.btnSvuotaFiltri.PerformClick()
        Seleziona("BNCLCU")
        Assert.True(frm.lnkModello730VaiConiuge.Visible)
        ' The link returns to the search tab with only the spouse's return listed.
        Gestore("lnkModello730VaiConiuge_LinkClicked", New LinkLabelLinkClickedEventArgs(Nothing))
        Assert.Equal(0, frm.tabEsplora.SelectedIndex)
        Assert.Equal({"VRDANN82A41F205Y"}, frm.grdDichiarazioni.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("CodiceFiscaleDichiarante").Value.ToString))
    End Sub

    <Fact>
    Public Sub LeEsportazioniScrivonoLeRigheDellaRicerca()
        frm.txtFiltroAnno.Text = "2009"
        ' Both buttons open frmEsportUnaRiga, and the hook writes the file through it: a header
        ' line plus seven returns gives eight lines.
        For Each pulsante As Button In {frm.btnEsportaReport, frm.btnEsportaUnaRiga}
            Dim file As String = IO.Path.GetFullPath(pulsante.Name & ".csv")
            AlProssimoDialogo(Of frmEsportUnaRiga)(frm, Sub(f) f.Esporta(file))
            pulsante.PerformClick()
            Dim righe As String() = IO.File.ReadAllLines(file)
            Assert.Equal(8, righe.Length)
            Assert.Contains("CodiceFiscaleDichiarante", righe(0).Split(";"c))
            Assert.Contains(righe, Function(r) r.Split(";"c).Contains("RSSMRA70A01H501U"))
            Assert.Contains(righe, Function(r) r.Split(";"c).Contains(DenominazioneSocieta))
        Next
    End Sub

    <Fact>
    Public Sub LaStampaMostraLeRigheDellaRicerca()
        frm.txtFiltroAnno.Text = "2009"
        Dim valori As New List(Of String)
        ' Reads every row of the print form's grid before the hook closes it. Ten rows match the
        ' ten frame values of a flow.
        AlProssimoDialogo(Of frmStampa)(frm, Sub(f) valori.AddRange(From r As DataGridViewRow In f.rptvVisualizzatore.Rows Select CStr(r.Cells("Denominazione").Value & " " & r.Cells("Codice").Value & " " & r.Cells("Valore").Value)))
        frm.btnStampa.PerformClick()
        Assert.Contains("ROSSI RN004001 25.000 €", valori)
        Assert.Contains(DenominazioneSocieta & " RN007001 100.000 €", valori)
        Assert.Equal(10, valori.Count)
    End Sub

    <Fact>
    Public Sub LaRicercaIncrociataInviaIlCodiceDellaRigaCliccata()
        frm.txtFiltroAnno.Text = "2009"
        Dim righe As List(Of String) = Cerca()
        ' The cursor is set over row index 2 so that the menu records that row in its Tag.
        Dim cella As Rectangle = frm.grdDichiarazioni.GetCellDisplayRectangle(frm.grdDichiarazioni.Columns("Anno").Index, 2, False)
        Cursor.Position = frm.grdDichiarazioni.PointToScreen(New Point(cella.X + 5, cella.Y + 5))
        Dim uscita As New IO.StringWriter
        Dim standard As IO.TextWriter = Console.Out
        ' SendAction writes its line to standard output, so redirecting it captures the product,
        ' the command and the code.
        Console.SetOut(uscita)
        Try
            frm.ctxMenuSoggetti.Show(frm.grdDichiarazioni, New Point(cella.X + 5, cella.Y + 5))
            Assert.Equal(2, frm.ctxMenuSoggetti.Tag.Index)
            Gestore("ctxMenuSoggetti_ItemClicked", New ToolStripItemClickedEventArgs(frm.tsitmSoggettiApriRicercaIncrociataGepra))
        Finally
            Console.SetOut(standard)
        End Try
        Assert.Equal("Gepra RicercaIncrociata_CF " & righe(2), uscita.ToString.Trim)
    End Sub

    <Fact>
    Public Sub ApertoConIFiltriLiMostra()
        Dim filtri As String = ""
        Dim proprietario As New Form
        proprietario.Show()
        Using esplora As New frmEsploraDichiarazioni
            AlProssimoDialogo(Of frmEsploraDichiarazioni)(frm, Sub(f) filtri = f.txtFiltroCodiceFiscale.Text & "|" & f.txtFiltroCognome.Text & "|" & f.txtFiltroNome.Text)
            ' The three values passed to ShowDialog fill the filter boxes, and closing the dialog
            ' from the hook gives Cancel.
            Assert.Equal(DialogResult.Cancel, esplora.ShowDialog(proprietario, "RSSMRA70A01H501U", "ROSSI", "MARIO"))
        End Using
        proprietario.Close()
        Assert.Equal("RSSMRA70A01H501U|ROSSI|MARIO", filtri)
    End Sub

End Class
