' Event handlers and public methods of a form for searching tax declarations and viewing one of
' them in detail. The first tab holds the filter controls, and every search, export and print
' handler reads its arguments from them. The second tab shows the declaration whose row is
' selected in grdDichiarazioni: switching to it calls CaricaDichiarazione, which fills either the
' natural-person fields or the legal-entity panel. Some values pass between events through control
' state. ctxMenuSoggetti.Tag carries the right-clicked row, lnkModello730VaiConiuge.Tag carries
' the spouse's tax code, and RigheValoreFiltroOrdinamentoCrescente holds the sort direction of the
' ValoreFiltro column.
Partial Public Class frmEsploraDichiarazioni
    Inherits LeggiRedditi.LeggiRedditiForm

#Region "Metodi pubblici"

    ''' <summary>
    ''' Fills the detail tab for one declaration. flagPersonaFisica picks which set of controls is
    ''' cleared and refilled from the row returned by mgrEsplora.OttieniInfoDichiarazione, and
    ''' modello is passed only to the query for the sections grid.
    ''' </summary>
    Public Sub CaricaDichiarazione(ByVal IDDichiaraz As String, ByVal flagPersonaFisica As Boolean, ByVal modello As String)

        ' The sections grid is refilled before the info row is read and in both branches, so it is
        ' updated even when no info row is found.
        Fn.GrigliaRiempi(grdQuadriValori, mgrEsplora.OttieniQuadriValoriDichiarazione(IDDichiaraz, modello))

        ' If this returns Nothing, the fields are only cleared below and stay empty.
        Dim riga As DataRow = mgrEsplora.OttieniInfoDichiarazione(IDDichiaraz, flagPersonaFisica)
        If flagPersonaFisica Then
            'pannello persona giuridica invisibile
            pnlPersonaGiuridica.Visible = False

            ' Clearing has to come before filling, because it also hides the spouse link and the
            ' substitute tax-code controls; the Select Case on TipoModello can show them again
            ' only if it runs afterwards.
            SvuotaInterfacciaPersonaFisica()

            ' All values go through ToString, so a DBNull column shows as an empty text box
            ' instead of raising an error.
            If Not riga Is Nothing Then
                txtPFAnnoDichiarazione.Text = riga("Anno").ToString
                txtPFCapDomicilio.Text = riga("CAPDomicilio").ToString
                txtPFCapDomicilioAttuale.Text = riga("CAPDomicilioAttuale").ToString
                txtPFCapNascita.Text = riga("CAPNascita").ToString
                txtPFCodiceFiscale.Text = riga("CodiceFiscaleDichiarante").ToString
                txtPFCognome.Text = riga("Cognome").ToString
                txtPFComuneDomicilio.Text = riga("ComuneDomicilio").ToString
                txtPFComuneDomicilioAttuale.Text = riga("ComuneDomicilioAttuale").ToString
                txtPFComuneNascita.Text = riga("ComuneNascita").ToString
                txtPFDataNascita.Text = riga("DataNascita").ToString
                txtPFIdentificativoTelematico.Text = riga("IdentificativoTelematico").ToString
                txtPFIndirizzo.Text = riga("IndirizzoAttuale").ToString
                txtPFNome.Text = riga("Nome").ToString
                txtPFProvinciaDomicilio.Text = riga("ProvinciaDomicilio").ToString
                txtPFProvinciaDomicilioAttuale.Text = riga("ProvinciaDomicilioAttuale").ToString
                txtPFProvinciaNascita.Text = riga("ProvinciaNascita").ToString
                txtPFSesso.Text = riga("Sesso").ToString
                ' Each activity box joins code and description with one space, e.g. code "12345"
                ' and description "Commercio" give "12345 Commercio"; when both are empty the box
                ' holds a single space.
                txtPFAttivitaRE.Text = riga("CodiceAttivitaRe").ToString() & " " & riga("DescrizioneRE").ToString()
                txtPFAttivitaRF.Text = riga("CodiceAttivitaRf").ToString() & " " & riga("DescrizioneRF").ToString()
                txtPFAttivitaRG.Text = riga("CodiceAttivitaRg").ToString() & " " & riga("DescrizioneRG").ToString()
                txtPFCodiceFiscaleSostituto.Text = riga("CodiceFiscaleSostituto").ToString

                ' Only "D" and "C" are mapped to a label; any other flag, including an empty one,
                ' leaves the type box blank.
                Select Case riga("FlagDichiaranteConiuge").ToString
                    Case "D"
                        txtPFTipo.Text = "Dichiarante"
                    Case "C"
                        txtPFTipo.Text = "Coniuge"
                    Case Else
                        txtPFTipo.Text = ""
                End Select
                txtPFModelloPresentato.Text = riga("DescrizioneModello").ToString

                ' Model types other than "S" and "3" add nothing, so the spouse link and
                ' substitute fields stay hidden as SvuotaInterfacciaPersonaFisica left them.
                Select Case riga("TipoModello").ToString
                    Case "S"
                        MostraCodiceFiscaleSostituto()
                    Case "3"
                        ' This call reads the year, tax code and telematic identifier from the
                        ' text boxes, so it must stay after those boxes are filled above.
                        MostraLinkVaiDichiarazioneConiuge()
                End Select

                ' The foreign-state label shows only when the birth cadastral code begins with an
                ' uppercase "Z"; an empty code gives False.
                lblStatoEstero.Visible = riga("CodiceCatastaleNascita").ToString.StartsWith("Z")

            End If
        Else
            'pannello persona giuridica visibile
            pnlPersonaGiuridica.Visible = True
            ' This branch clears and fills only the legal-entity controls, and the natural-person
            ' boxes keep whatever they held before.
            SvuotaInterfacciaPersonaGiuridica()

            If Not riga Is Nothing Then
                txtPGAnnoDichiarazione.Text = riga("Anno").ToString
                txtPGCAPDomicilio.Text = riga("CAPDomicilio").ToString
                txtPGComuneDomicilio.Text = riga("ComuneDomicilio").ToString
                txtPGComuneDomicilioAttuale.Text = riga("ComuneDomicilioAttuale").ToString
                txtPGDenominazione.Text = riga("Denominazione").ToString
                ' The VAT box is filled from the same declarant tax-code column that the
                ' natural-person branch uses.
                txtPGIva.Text = riga("CodiceFiscaleDichiarante").ToString
                txtPGIndirizzo.Text = riga("IndirizzoAttuale").ToString
                txtPGIdentificativoTelematico.Text = riga("IdentificativoTelematico").ToString
                txtPGProvinciaDomicilio.Text = riga("ProvinciaDomicilio").ToString
                txtPGProvinciaDomicilioAttuale.Text = riga("ProvinciaDomicilioAttuale").ToString
                txtPGNaturaGiuridica.Text = riga("NaturaGiuridica").ToString
                txtPGSituazione.Text = riga("Situazione").ToString
                txtPGStato.Text = riga("Stato").ToString
                txtPGONLUS.Text = riga("Onlus").ToString
                txtPGAttivitaONLUS.Text = riga("SettoreOnlus").ToString
                txtPGModello.Text = riga("DescrizioneModello").ToString

                ' Same code-space-description joining as in the natural-person branch.
                txtPGAttivitaRE.Text = riga("CodiceAttivitaRe").ToString() & " " & riga("DescrizioneRE").ToString()
                txtPGAttivitaRF.Text = riga("CodiceAttivitaRf").ToString() & " " & riga("DescrizioneRF").ToString()
                txtPGAttivitaRG.Text = riga("CodiceAttivitaRg").ToString() & " " & riga("DescrizioneRG").ToString()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Ricerca e mostra il link al modello 730 del coniuge (se esiste)
    ''' ove esiste il link, viene reso visibile il controllo lnkModello730VaiConiuge
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub MostraLinkVaiDichiarazioneConiuge()
        ' Whatever codFisConiuge holds after the DichiarazioneCongiunta call is what gets stored
        ' in the link's Tag.
        Dim codFisConiuge As String = String.Empty
        ' The lookup uses the year, tax code and telematic identifier of the declaration now
        ' shown, so it depends on CaricaDichiarazione having filled those boxes.
        If mgrEsplora.DichiarazioneCongiunta(txtPFAnnoDichiarazione.Text, txtPFCodiceFiscale.Text, txtPFIdentificativoTelematico.Text, codFisConiuge) Then
            ' The tax code is kept in Tag because lnkModello730VaiConiuge_LinkClicked later reads
            ' it back as the search filter.
            lnkModello730VaiConiuge.Tag = codFisConiuge
            lnkModello730VaiConiuge.Visible = True
        Else
            ' Hiding the link on a failed lookup stops a Tag left over from an earlier declaration
            ' from being offered.
            lnkModello730VaiConiuge.Visible = False
        End If
    End Sub


    ''' <summary>
    ''' Resets the natural-person controls to their default state before a declaration is loaded:
    ''' boxes empty, optional elements hidden, activity rows shown.
    ''' </summary>
    Public Sub SvuotaInterfacciaPersonaFisica()
        txtPFCapDomicilio.Clear()
        txtPFCapDomicilioAttuale.Clear()
        txtPFCapNascita.Clear()
        txtPFCodiceFiscale.Clear()
        txtPFCognome.Clear()
        txtPFComuneDomicilio.Clear()
        txtPFComuneDomicilioAttuale.Clear()
        txtPFComuneNascita.Clear()
        txtPFDataNascita.Clear()
        txtPFIdentificativoTelematico.Clear()
        txtPFIndirizzo.Clear()
        txtPFNome.Clear()
        txtPFProvinciaDomicilio.Clear()
        txtPFProvinciaDomicilioAttuale.Clear()
        txtPFProvinciaNascita.Clear()
        txtPFSesso.Clear()
        txtPFTipo.Clear()
        txtPFAttivitaRE.Clear()
        txtPFAttivitaRF.Clear()
        txtPFAttivitaRG.Clear()

        ' The spouse link starts hidden and is shown again only by
        ' MostraLinkVaiDichiarazioneConiuge.
        lnkModello730VaiConiuge.Visible = False
        'solo per dichiarazione sostituto, visualizza in maschera,Codice fiscale del dichiarante 
        'nel modello ST e Redditi sostituto
        lblPFCodiceFiscaleSostituto.Visible = False
        txtPFCodiceFiscaleSostituto.Visible = False

        ' The activity labels and boxes are made visible again here, so any load starts with all
        ' three rows shown.
        lblPFAttivitaRE.Visible = True
        txtPFAttivitaRE.Visible = True
        lblPFAttivitaRF.Visible = True
        txtPFAttivitaRF.Visible = True
        lblPFAttivitaRG.Visible = True
        txtPFAttivitaRG.Visible = True

    End Sub


    ''' <summary>
    ''' Resets the legal-entity controls. It also hides the spouse link, which is relevant only to
    ''' natural persons.
    ''' </summary>
    Public Sub SvuotaInterfacciaPersonaGiuridica()
        txtPGCAPDomicilio.Clear()
        txtPGComuneDomicilio.Clear()
        txtPGComuneDomicilioAttuale.Clear()
        txtPGDenominazione.Clear()
        txtPGIva.Clear()
        txtPGIndirizzo.Clear()
        txtPGIdentificativoTelematico.Clear()
        txtPGProvinciaDomicilio.Clear()
        txtPGProvinciaDomicilioAttuale.Clear()
        txtPGNaturaGiuridica.Clear()
        txtPGSituazione.Clear()
        txtPGStato.Clear()
        txtPGONLUS.Clear()
        txtPGAttivitaONLUS.Clear()
        txtPGAttivitaRE.Clear()
        txtPGAttivitaRF.Clear()
        txtPGAttivitaRG.Clear()

        lnkModello730VaiConiuge.Visible = False
    End Sub


    ''' <summary>
    ''' Verifica la correttezza dei filtri immessi
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ControllaFiltri() As Boolean

        ' The result is set to True unconditionally, so btnCerca_Click always goes on to run the
        ' search.
        ControllaFiltri = True
    End Function

#End Region



    Private Sub btnChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChiudi.Click
        ' Closes the form from the search tab; btnChiudi2 does the same from the detail tab.
        Me.Close()
    End Sub

    Private Sub frmEsploraDichiarazioni_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' The form opens on the search tab with the first person type selected and no totals text.
        tabEsplora.SelectedIndex = 0

        cmbTipoPersona.SelectedIndex = 0

        lblTotaliRedditi.Text = ""

        ' Setting SelectedIndex on the model combo can raise its SelectedIndexChanged, which runs
        ' the combined handler below and rebuilds the income-type list for the current year text.
        Fn.ComboRiempi(cmbFiltroModello, mgrEsplora.ModelliLista(), "Descrizione", "CodiceModello", True, True)
        cmbFiltroModello.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Runs the search and then the income totals, showing the loading indicator for the whole
    ''' operation.
    ''' </summary>
    Private Sub btnCerca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCerca.Click
        Try
            ' Every path through the handler hides the loading indicator again, in the normal flow
            ' and in the Catch, so an error cannot leave it on screen.
            CaricamentoMostra()

            If ControllaFiltri() Then
                DichiarazioniRicerca()
                ' The totals are computed only after the search has run.
                CalcolaTotaliRedditi()
            End If

            CaricamentoNascondi()

        Catch ex As Exception
            CaricamentoNascondi()
            MessageBox.Show("Si è verificato un errore:" & ControlChars.CrLf & ex.Message, _
                            "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnVisualizzaDichiarazione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVisualizzaDichiarazione.Click
        ' Switching tabs raises tabEsplora_Selecting, which does the check and the loading.
        tabEsplora.SelectedIndex = 1
    End Sub

    ''' <summary>
    ''' Guards entry to the detail tab and loads the declaration selected in the grid before the tab
    ''' is shown.
    ''' </summary>
    Private Sub tabEsplora_Selecting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles tabEsplora.Selecting
        ' With no selected row the switch is cancelled, so the code below can always read
        ' SelectedRows(0).
        If e.TabPageIndex = 1 And grdDichiarazioni.SelectedRows.Count = 0 Then
            e.Cancel = True
            MessageBox.Show("Selezionare una dichiarazione dalla lista", "Attenzione", _
                            MessageBoxButtons.OK, MessageBoxIcon.Information)
        ElseIf e.TabPageIndex = 1 Then
            'carica dichiarazione in visualizzazione
            'sta andando sulla tab dichiarazione 
            CaricaDichiarazione(grdDichiarazioni.SelectedRows(0).Cells("IDDichiarazione").Value.ToString, _
                                (grdDichiarazioni.SelectedRows(0).Cells("TipoPersona").Value.ToString = "Persona fisica"), _
                                grdDichiarazioni.SelectedRows(0).Cells("TipoModello").Value.ToString)

            ' Runs after CaricaDichiarazione, so it works on the freshly loaded declaration.
            DettaglioSettaGriglieRedditi()
        End If

    End Sub

    ''' <summary>
    ''' quando cambio anno o cambio modello
    ''' metto tutto il contenuto in tipo reddito(lo svuoto)
    ''' quando lo anno è un intero e rientra in un range di valori
    ''' le tipologia di reddito varia a seconda del modello (740 o Unico)
    ''' all'interno di modello anche dell'anno corrente
    ''' facendo vedere i tipi di reddito
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmbModello_SelectedIndexChanged__txtFiltroAnno_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFiltroModello.SelectedIndexChanged, txtFiltroAnno.LostFocus
        ' The income-type list is cleared first, so a year that is not an integer or is outside
        ' the range leaves the list empty.
        cmbFiltroTipoReddito.Items.Clear()

        If Fn.IsInt(txtFiltroAnno.Text) Then

            ' Only years 2006 through 2010 inclusive load income types; for example 2005 or 2011
            ' exits with the list still empty.
            If Fn.cnInt(txtFiltroAnno.Text) < 2006 Or Fn.cnInt(txtFiltroAnno.Text) > 2010 Then
                Exit Sub
            End If
            ' The income types depend on both the year and the selected model code.
            Fn.ComboRiempi(cmbFiltroTipoReddito, mgrEsplora.FiltriTipiRedditiModello(txtFiltroAnno.Text, Fn.ComboOttieniValore(cmbFiltroModello)), "DescrizioneFiltro", "ValoreFiltro", True, True)
        End If
    End Sub

    ''' <summary>
    ''' Runs on every change to the year text. The income-type list is detached at once and rebuilt
    ''' only when the year box loses focus.
    ''' </summary>
    Private Sub txtFiltroAnno_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFiltroAnno.TextChanged
        'nel tipo reddito mette la select vuota
        cmbFiltroTipoReddito.DataSource = Nothing
    End Sub

    ''' <summary>
    ''' Enables the income range only when an income type with a non-empty value is chosen.
    ''' </summary>
    Private Sub cmbFiltroTipoReddito_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFiltroTipoReddito.SelectedIndexChanged
        If Fn.ComboOttieniValore(cmbFiltroTipoReddito) = "" Then
            ' Clearing the boxes as well as disabling them leaves no stale range, since the
            ' search, export and print handlers read the range boxes whether or not they are
            ' enabled.
            txtFiltroRedditoA.Clear()
            txtFiltroRedditoDa.Clear()
            txtFiltroRedditoA.Enabled = False
            txtFiltroRedditoDa.Enabled = False
        Else
            txtFiltroRedditoA.Enabled = True
            txtFiltroRedditoDa.Enabled = True
        End If
    End Sub

    Private Sub btnChiudi2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChiudi2.Click
        Me.Close()
    End Sub

    Private Sub btnTornaRicerca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTornaRicerca.Click
        ' Going back to the search tab needs no check; only tab 1 is guarded in
        ' tabEsplora_Selecting.
        tabEsplora.SelectedIndex = 0
    End Sub

#Region "Report"

    ''' <summary>
    ''' esportazione dati
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnEsportaReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEsportaReport.Click
        ' The export reruns the search with the current filters, instead of reading the grid. This
        ' export passes the telematic identifier filter; the print and one-row exports do not.
        Dim tabExport As System.Data.DataTable = mgrEsplora.DichiarazioniRicerca( _
                                                                    txtFiltroCodiceFiscale.Text, _
                                                                    txtFiltroCognome.Text, _
                                                                    txtFiltroNome.Text, _
                                                                    txtFiltroComuneDomicilio.Text, _
                                                                    txtFiltroIndirizzoDomicilio.Text, _
                                                                    cmbTipoPersona.SelectedIndex, _
                                                                    txtFiltroAnno.Text, _
                                                                    txtFiltroIdentificativoTelematico.Text, _
                                                                    Fn.ComboOttieniValore(cmbFiltroModello), _
                                                                    Fn.ComboOttieniValore(cmbFiltroTipoReddito), _
                                                                    txtFiltroRedditoDa.Text, _
                                                                    txtFiltroRedditoA.Text)

        ' The window is modal, so the handler returns only after the export window is closed.
        Dim fEx As New LeggiRedditi.frmEsportUnaRiga
        fEx.DatiExport = tabExport
        fEx.ShowDialog()

    End Sub


    ''' <summary>
    ''' stampa
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnStampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStampa.Click

        ' The indicator is shown before the Try, and the Try hides it both on success and in the
        ' Catch.
        CaricamentoMostra()

        Try
            Dim tabStampa As System.Data.DataTable = mgrEsplora.DichiarazioniDatiStampa(txtFiltroCodiceFiscale.Text, _
                                                                                          txtFiltroCognome.Text, _
                                                                                          txtFiltroNome.Text, _
                                                                                          txtFiltroComuneDomicilio.Text, _
                                                                                          txtFiltroIndirizzoDomicilio.Text, _
                                                                                          cmbTipoPersona.SelectedIndex, _
                                                                                          txtFiltroAnno.Text, _
                                                                                          Fn.ComboOttieniValore(cmbFiltroModello), _
                                                                                          Fn.ComboOttieniValore(cmbFiltroTipoReddito), _
                                                                                          txtFiltroRedditoDa.Text, _
                                                                                          txtFiltroRedditoA.Text)

            Dim rptStampa As New rptDichiarazioni
            Dim fStamp As New LeggiRedditi.frmStampa

            'ordinamento
            Dim _dv As DataView

            ' Sorting through a DataView orders the report rows by Denominazione without changing
            ' tabStampa.
            _dv = New DataView(tabStampa)
            _dv.Sort = "Denominazione"

            rptStampa.SetDataSource(_dv)
            fStamp.rptvVisualizzatore.ReportSource = rptStampa
            ' The indicator is hidden before ShowDialog because the modal print window blocks
            ' until it is closed.
            CaricamentoNascondi()
            fStamp.ShowDialog()

        Catch ex As Exception
            CaricamentoNascondi()
            MsgBox(ex.Message)
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' ValoreFiltro can be missing from the grid, so its existence is checked before its index is
    ''' compared. Only numeric values are reformatted as amounts.
    ''' </summary>
    Private Sub grdDichiarazioni_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles grdDichiarazioni.CellFormatting
        If grdDichiarazioni.Columns("ValoreFiltro") IsNot Nothing AndAlso _
            e.ColumnIndex = grdDichiarazioni.Columns.IndexOf(grdDichiarazioni.Columns("ValoreFiltro")) AndAlso _
            IsNumeric(e.Value) Then
            e.Value = Fn.FormattaImporto(e.Value)
        End If
    End Sub

    Private Sub grdQuadriValori_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles grdQuadriValori.CellFormatting
        ' And, unlike AndAlso, evaluates both sides, so the section-code lookup runs even for
        ' non-numeric values. Amounts are formatted only when the row's CodiceQuadro is absent
        ' from ListaQuadriNonValuta, which LastIndexOf reports as -1.
        If e.ColumnIndex = grdQuadriValori.Columns.IndexOf(grdQuadriValori.Columns("ValoreContabile")) AndAlso _
             (IsNumeric(e.Value) And Dichiarazione.ListaQuadriNonValuta.LastIndexOf(grdQuadriValori.Rows(e.RowIndex).Cells("CodiceQuadro").Value.ToString) = -1) Then
            e.Value = Fn.FormattaImporto(e.Value)
        End If
    End Sub

    ''' <summary>
    ''' reperisce i dati della ricerca in formato una riga
    ''' e li passa alla maschera di esportazione
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btnEsportaUnaRiga_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEsportaUnaRiga.Click

        ' Builds the one-row-per-declaration dataset from the current filters and hands it to the
        ' same export window used by btnEsportaReport_Click.
        Dim tabExport As System.Data.DataTable = mgrEsplora.DichiarazioniRicercaExportModelli( _
                                                                    txtFiltroCodiceFiscale.Text, _
                                                                    txtFiltroCognome.Text, _
                                                                    txtFiltroNome.Text, _
                                                                    txtFiltroComuneDomicilio.Text, _
                                                                    txtFiltroIndirizzoDomicilio.Text, _
                                                                    cmbTipoPersona.SelectedIndex, _
                                                                    txtFiltroAnno.Text, _
                                                                    Fn.ComboOttieniValore(cmbFiltroModello), _
                                                                    Fn.ComboOttieniValore(cmbFiltroTipoReddito), _
                                                                    txtFiltroRedditoDa.Text, _
                                                                    txtFiltroRedditoA.Text)

        Dim fExp As New LeggiRedditi.frmEsportUnaRiga
        fExp.DatiExport = tabExport
        fExp.ShowDialog()
    End Sub

    Private Sub btnSvuotaFiltri_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSvuotaFiltri.Click
        ' Kept separate from SvuotaFiltri so that lnkModello730VaiConiuge_LinkClicked can call
        ' this handler.
        SvuotaFiltri()
    End Sub

    ''' <summary>
    ''' svuota i filrti dell'archivio soggetti
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SvuotaFiltri()
        ' The year is cleared before the model combo is reset, so the combined handler triggered
        ' by that reset sees an empty year and leaves the income-type list empty.
        txtFiltroCodiceFiscale.Clear()
        txtFiltroCognome.Clear()
        txtFiltroNome.Clear()
        txtFiltroComuneDomicilio.Clear()
        txtFiltroIndirizzoDomicilio.Clear()
        txtFiltroAnno.Clear()
        txtFiltroIdentificativoTelematico.Clear()

        ' Resetting these combos to index 0 can raise their change events, with the same effects
        ' as a user selection.
        cmbTipoPersona.SelectedIndex = 0
        cmbFiltroModello.SelectedIndex = 0
        txtFiltroRedditoDa.Clear()
        txtFiltroRedditoA.Clear()
    End Sub


    ''' <summary>
    ''' Cancels the context menu unless the pointer is over a data cell and remembers the clicked
    ''' row for ItemClicked.
    ''' </summary>
    Private Sub ctxMenuSoggetti_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ctxMenuSoggetti.Opening
        Dim pt As Point = grdDichiarazioni.PointToClient(Control.MousePosition)
        Dim oHitTest As DataGridView.HitTestInfo = grdDichiarazioni.HitTest(pt.X, pt.Y)

        ' HitTest gives -1 for a row or column outside the cells, e.g. a click on a header or on
        ' empty grid space, and then no menu is shown.
        If oHitTest.ColumnIndex = -1 Or oHitTest.RowIndex = -1 Then
            e.Cancel = True
            Exit Sub
        End If

        ' The row is kept in the menu's Tag because ItemClicked has no direct way to know which
        ' row was clicked.
        ctxMenuSoggetti.Tag = grdDichiarazioni.Rows(oHitTest.RowIndex)

    End Sub

    ''' <summary>
    ''' Sends an action with the remembered row's declarant tax code to another product through
    ''' LicenseManager.ProductLink, passing the current Sicurezza credentials.
    ''' </summary>
    Private Sub ctxMenuSoggetti_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ctxMenuSoggetti.ItemClicked
        Try
            Dim A As New LicenseManager.ProductLink.Azione

            ' Items are matched by control name, so the command is chosen by
            ' tsitmSoggettiApriRicercaIncrociataGepra's Name.
            Select Case e.ClickedItem.Name
                Case tsitmSoggettiApriRicercaIncrociataGepra.Name
                    A.Comando = "RicercaIncrociata_CF"
                    A.Parametri.Add(ctxMenuSoggetti.Tag.Cells("CodiceFiscaleDichiarante").Value.ToString)

            End Select

            LicenseManager.ProductLink.SendAction(LicenseManager.ProductInfo.ProductType.Gepra, A, Sicurezza.Username, Sicurezza.Password)

        Catch ex As System.Exception
            ' The menu is hidden before the message box so it does not stay open behind the error.
            ctxMenuSoggetti.Hide()
            System.Windows.Forms.MessageBox.Show(ex.Message, "Attenzione", _
            System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Warning)

        End Try

    End Sub


    ''' <summary>
    ''' Goes from a joint declaration to the spouse's one by running a search on the search tab.
    ''' </summary>
    Private Sub lnkModello730VaiConiuge_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkModello730VaiConiuge.LinkClicked

        ' Filters are cleared first so that only the three values set below restrict the search.
        btnSvuotaFiltri_Click(sender, e)

        txtFiltroIdentificativoTelematico.Text = txtPFIdentificativoTelematico.Text
        ' Setting the year text raises TextChanged, which detaches the income-type list, so the
        ' search runs with no income-type filter.
        txtFiltroAnno.Text = txtPFAnnoDichiarazione.Text
        ' The spouse tax code comes from the Tag set by MostraLinkVaiDichiarazioneConiuge.
        txtFiltroCodiceFiscale.Text = lnkModello730VaiConiuge.Tag

        btnCerca_Click(sender, e)
        ' Selecting tab 0 needs no check in tabEsplora_Selecting, so the results are shown
        ' straight away.
        tabEsplora.SelectedIndex = 0
    End Sub

#Region "ORDINAMENTO grdDichiarazioni COLONNA VALORE FILTRO"
    Private Sub cmbFiltroTipoReddito_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFiltroTipoReddito.Click
    End Sub


    ''' <summary>
    ''' Only the ValoreFiltro header sorts by this code. The direction flips before sorting, so each
    ''' click reverses the previous order.
    ''' </summary>
    Private Sub grdDichiarazioni_ColumnHeaderMouseClick(ByVal sender As System.Object, _
        ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdDichiarazioni.ColumnHeaderMouseClick

        If grdDichiarazioni.Columns(e.ColumnIndex).Name = "ValoreFiltro" Then
            ' RigheValoreFiltroOrdinamentoCrescente keeps its value between clicks and is read by
            ' OrdinaRigheValoreFiltro.
            RigheValoreFiltroOrdinamentoCrescente = Not (RigheValoreFiltroOrdinamentoCrescente)

            ' Binding a new table replaces the grid's rows, so the current selection and scroll
            ' position follow the new rows.
            grdDichiarazioni.DataSource = OrdinaRigheValoreFiltro(grdDichiarazioni.DataSource)
        End If
    End Sub


    ''' <summary>
    ''' Returns a new table with the same schema as tbl, its rows ordered by ValoreFiltro in the
    ''' direction set by RigheValoreFiltroOrdinamentoCrescente; tbl itself is not reordered.
    ''' </summary>
    Public Function OrdinaRigheValoreFiltro(ByVal tbl As DataTable)
        ' Clone copies only the schema, so the sorted rows can be added as new rows without moving
        ' the originals.
        Dim tt As DataTable = tbl.Clone()
        Dim rList As List(Of DataRow) = New List(Of DataRow)

        Dim rOriginale As DataRow
        For Each rOriginale In tbl.Rows
            rList.Add(rOriginale)
        Next

        ' List.Sort is not stable, so rows with equal ValoreFiltro values may change their
        ' relative order on each click.
        rList.Sort(New OrdinaRigheValoreFiltroIComparer(RigheValoreFiltroOrdinamentoCrescente))

        Dim rOrdinale As DataRow
        For Each rOrdinale In rList
            ' ItemArray copies the field values into a new row of tt, because a DataRow cannot
            ' belong to two tables.
            tt.Rows.Add(rOrdinale.ItemArray)
        Next

        Return tt
    End Function

    ''' <summary>
    ''' Orders DataRows by their ValoreFiltro column. The direction is fixed when the comparer is
    ''' built.
    ''' </summary>
    Public Class OrdinaRigheValoreFiltroIComparer
        Implements IComparer(Of DataRow)

        ''' <summary>
        ''' True gives ascending order; the field is set only in the constructor.
        ''' </summary>
        Public ordinamentoCrescente As Boolean

        Public Sub New(ByVal ordCresc As Boolean)
            Me.ordinamentoCrescente = ordCresc
        End Sub

        Public Function Compare(ByVal x As DataRow, ByVal y As DataRow) As Integer Implements System.Collections.Generic.IComparer(Of System.Data.DataRow).Compare
            If Me.ordinamentoCrescente Then
                ' Swapping the operands in the other branch gives descending order from the same
                ' comparison.
                Return ConfrontaValori(x("ValoreFiltro"), y("ValoreFiltro"))
            Else
                ' Swapping also reverses the group order, so in descending order text and empty
                ' values come before numbers.
                Return ConfrontaValori(y("ValoreFiltro"), x("ValoreFiltro"))
            End If
        End Function

        ''' <summary>
        ''' Numbers by their value, before the values that are text or empty, which go in text order.
        ''' </summary>
        Private Shared Function ConfrontaValori(ByVal a As Object, ByVal b As Object) As Integer
            ' Both numeric values are compared as Decimal, e.g. "10" and "9" give 1, so 10 sorts
            ' after 9 instead of before it as text would.
            If IsNumeric(a) AndAlso IsNumeric(b) Then Return Decimal.Compare(CDec(a), CDec(b))
            ' A mixed pair returns -1 when a is the number, e.g. a = 5 and b = "n.d." gives -1.
            If IsNumeric(a) OrElse IsNumeric(b) Then Return If(IsNumeric(a), -1, 1)
            ' Neither value is numeric here; String.Compare is culture-sensitive, and an empty
            ' value, including DBNull, sorts before any non-empty text.
            Return String.Compare(a.ToString, b.ToString)
        End Function
    End Class
#End Region

End Class
