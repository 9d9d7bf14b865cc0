' Runs the declaration search for this form and lays out its result grids. ShowDialog fills the
' tax code, surname and name filters, selects the second tab and opens the form modally over its
' owner. DichiarazioniRicerca passes every filter control to mgrEsplora, fills grdDichiarazioni
' through Fn.GrigliaRiempi, then calls DichiarazioneSettaGriglie, which needs the grid's columns
' to exist first. CalcolaTotaliRedditi reads the grid as it stands, so it only reflects the last
' search when called after it.
Imports Microsoft.VisualBasic.FileIO
Imports System.Drawing.Printing

Imports CrystalDecisions.CrystalReports.Engine
Imports Modello730Dal2015
Imports Ascend

Partial Public Class frmEsploraDichiarazioni
    Inherits LeggiRedditi.LeggiRedditiForm

    'PUBLIC
    Overloads Function ShowDialog(own As Form, cfPiva As String, cognome As String, nome As String) As DialogResult

        'Setta i parametri nel filtro (che verra' subito eseguito)
        Me.txtFiltroCodiceFiscale.Text = cfPiva
        ' The parameters arrive as cfPiva, cognome, nome, but each is put in its own box, so name
        ' and surname are not swapped.
        Me.txtFiltroNome.Text = nome
        Me.txtFiltroCognome.Text = cognome

        'Setta il tab visibile
        Me.tabEsplora.SelectedIndex = 1

        'Apparizione: tira fuori il form "super-topmost"
        own.Activate()
        ' The owner is activated and raised before the dialog opens, so the modal form appears
        ' over an owner already in front.
        own.BringToFront()
        ' A call with one argument resolves to the inherited ShowDialog, which blocks until the
        ' form closes and returns its DialogResult.
        Return ShowDialog(own)

    End Function

#Region " *** Caricamento *** "

    'FORME
    Sub CaricamentoMostra()
        Me.pnlCaricamento.Visible = True
        ' Refresh and Update repaint the panel at once, so it is seen even if the caller then
        ' keeps the UI thread busy with a search.
        Me.pnlCaricamento.Refresh()
        Me.pnlCaricamento.Update()
    End Sub
    Sub CaricamentoNascondi()
        ' Only hides the panel; unlike CaricamentoMostra it forces no repaint.
        Me.pnlCaricamento.Visible = False
    End Sub
#End Region

#Region " Cose della griglia che non vanno mai toccate "

    'FUZIONI

    'Esegui ricerca
    Sub DichiarazioniRicerca()

        'Esegui la ricerca
        Dim dt As DataTable = mgrEsplora.DichiarazioniRicerca( _
            Me.txtFiltroCodiceFiscale.Text, _
            Me.txtFiltroCognome.Text, _
            Me.txtFiltroNome.Text, _
            Me.txtFiltroComuneDomicilio.Text, _
            Me.txtFiltroIndirizzoDomicilio.Text, _
            Me.cmbTipoPersona.SelectedIndex, _
            Me.txtFiltroAnno.Text, _
            Me.txtFiltroIdentificativoTelematico.Text, _
            Fn.ComboOttieniValore(Me.cmbFiltroModello), _
            Fn.ComboOttieniValore(Me.cmbFiltroTipoReddito), _
            Me.txtFiltroRedditoDa.Text, _
            Me.txtFiltroRedditoA.Text)

        'Griglia popola
        Fn.GrigliaRiempi(Me.grdDichiarazioni, dt)

        'Setta griglia: visibilita', titoli, larghezze
        DichiarazioneSettaGriglie()

        'Setta label
        lblNumeroDichiarazioniFisiche.Text = "Dichiarazioni visualizzate: " & Me.grdDichiarazioni.Rows.Count.ToString
    End Sub
    ''' <summary>
    ''' A missing column name gives Nothing from Columns(name), so setting a property on it throws.
    ''' Only ValoreFiltro is checked, so every other column named here must be in the search result.
    ''' </summary>
    Sub DichiarazioneSettaGriglie()

        'Nasconde colonne
        grdDichiarazioni.Columns("IDDichiarazione").Visible = False
        ' Hidden columns remain in the grid, so their values can still be read from the row cells.
        grdDichiarazioni.Columns("fIDFlusso").Visible = False
        grdDichiarazioni.Columns("TipoModello").Visible = False
        grdDichiarazioni.Columns("IdentificativoTelematico").Visible = False '*** aggiunto 30/04/2018

        'Larghezza
        grdDichiarazioni.Columns("DescrizioneModello").Width = 178
        grdDichiarazioni.Columns("DescrizioneModello").HeaderText = "Modello"
        grdDichiarazioni.Columns("Anno").Width = 40
        grdDichiarazioni.Columns("Anno").HeaderText = "Anno"
        grdDichiarazioni.Columns("TipoPersona").Width = 95
        grdDichiarazioni.Columns("TipoPersona").HeaderText = "Tipo persona"
        grdDichiarazioni.Columns("CodiceFiscaleDichiarante").Width = 120
        grdDichiarazioni.Columns("CodiceFiscaleDichiarante").HeaderText = "Codice fiscale"
        grdDichiarazioni.Columns("Denominazione").Width = 165
        grdDichiarazioni.Columns("Denominazione").HeaderText = "Cognome o Denominazione"
        grdDichiarazioni.Columns("Nome").Width = 100
        ' No HeaderText is set here, so the header stays the column name.
        grdDichiarazioni.Columns("DataNascita").Width = 90
        grdDichiarazioni.Columns("DataNascita").HeaderText = "Data nascita"
        grdDichiarazioni.Columns("ComuneNascita").Width = 95
        grdDichiarazioni.Columns("ComuneNascita").HeaderText = "Com.Nascita"
        grdDichiarazioni.Columns("ProvinciaNascita").Width = 65
        grdDichiarazioni.Columns("ProvinciaNascita").HeaderText = "Pr.Nascita"
        grdDichiarazioni.Columns("IndirizzoAttuale").Width = 121
        grdDichiarazioni.Columns("IndirizzoAttuale").HeaderText = "Indirizzo domicilio"
        grdDichiarazioni.Columns("ComuneDomicilio").Width = 95
        grdDichiarazioni.Columns("ComuneDomicilio").HeaderText = "Com.Domicilio"
        grdDichiarazioni.Columns("ProvinciaDomicilio").Width = 65
        grdDichiarazioni.Columns("ProvinciaDomicilio").HeaderText = "Pr.Domicilio"
        ' ValoreFiltro is checked before use, so a result without it leaves the other columns set
        ' and skips only this block.
        If grdDichiarazioni.Columns("ValoreFiltro") IsNot Nothing Then
            grdDichiarazioni.Columns("ValoreFiltro").Width = 100
            grdDichiarazioni.Columns("ValoreFiltro").HeaderText = "Valore reddito"
            ' Amounts are right-aligned so their digits line up.
            grdDichiarazioni.Columns("ValoreFiltro").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End If


    End Sub

    ''' <summary>
    ''' Same layout rules for the detail grid: Campo is hidden, and only DescrizioneNaturaReddito is
    ''' checked for presence.
    ''' </summary>
    Sub DettaglioSettaGriglieRedditi()
        'Colonne
        grdQuadriValori.Columns("Campo").Visible = False
        grdQuadriValori.Columns("Quadro").HeaderText = "Quadro"
        grdQuadriValori.Columns("Quadro").Width = 60
        grdQuadriValori.Columns("DescrizioneQuadro").HeaderText = "Nome quadro"
        grdQuadriValori.Columns("DescrizioneQuadro").Width = 288
        grdQuadriValori.Columns("CodiceQuadro").HeaderText = "Codice"
        grdQuadriValori.Columns("CodiceQuadro").Width = 80
        grdQuadriValori.Columns("Descrizione").HeaderText = "Descrizione"
        grdQuadriValori.Columns("Descrizione").Width = 337
        grdQuadriValori.Columns("ValoreContabile").HeaderText = "Valore"
        grdQuadriValori.Columns("ValoreContabile").Width = 90
        grdQuadriValori.Columns("ValoreContabile").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        If Me.grdQuadriValori.Columns("DescrizioneNaturaReddito") IsNot Nothing Then
            Me.grdQuadriValori.Columns("DescrizioneNaturaReddito").HeaderText = "Natura reddito"
            Me.grdQuadriValori.Columns("DescrizioneNaturaReddito").Width = 200
        End If
    End Sub

    'Cod fisc sost
    Sub MostraCodiceFiscaleSostituto()

        'Codice Fiscale Sostituto
        Me.lblPFCodiceFiscaleSostituto.Visible = True
        ' Shows the substitute tax code pair and hides the RE, RF and RG activity pairs, so only
        ' this field of the group is visible.
        Me.txtPFCodiceFiscaleSostituto.Visible = True

        Me.lblPFAttivitaRE.Visible = False
        Me.txtPFAttivitaRE.Visible = False

        Me.lblPFAttivitaRF.Visible = False
        Me.txtPFAttivitaRF.Visible = False

        Me.lblPFAttivitaRG.Visible = False
        Me.txtPFAttivitaRG.Visible = False
    End Sub

    '*** Totali redditi  ***
    Sub CalcolaTotaliRedditi()

        ' The total is computed only when the result carries a ValoreFiltro column; otherwise the
        ' label is cleared.
        If grdDichiarazioni.Columns("ValoreFiltro") IsNot Nothing Then

            'Controlla che la cosa sia visualizzata
            'Conta righe
            If (grdDichiarazioni.Rows.Count = 0) Then
                Me.lblTotaliRedditi.Text = "Totale redditi: 0€"
            Else
                'Cerca ogni riga ad annotare
                Dim TotaliLong As Long = 0
                Dim r As DataGridViewRow
                ' Each row's amount is parsed from its displayed text, not from the source table.
                For Each r In grdDichiarazioni.Rows
                    Try
                        ' Euro signs and dots are removed before parsing, e.g. "1.234€" becomes
                        ' "1234" and adds 1234. A cell whose text does not parse, or a Nothing
                        ' value, throws, and the empty Catch skips that row.
                        Dim Importo As Long = Long.Parse(r.Cells("ValoreFiltro").Value.ToString.Replace("€", "").Replace(".", ""))
                        ' An overflowing sum throws inside the Try, so that row is dropped and the
                        ' total goes on without it.
                        TotaliLong += Importo
                    Catch excp As Exception
                    End Try
                Next

                'Scrive risultato
                Me.lblTotaliRedditi.Text = "Totale redditi: " + Fn.FormattaImporto(CStr(TotaliLong))
            End If
        Else
            ' An empty label shows no total when the grid has no ValoreFiltro column.
            Me.lblTotaliRedditi.Text = "" ' mettevo scritta Totale redditi: 0€, non visibile !!
        End If

    End Sub
#End Region

End Class
