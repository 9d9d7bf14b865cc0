Partial Class frmEsploraDichiarazioni
    Inherits LeggiRedditiForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEsploraDichiarazioni))
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.tabEsplora = New System.Windows.Forms.TabControl
        Me.tabRicerca = New System.Windows.Forms.TabPage
        Me.btnEsportaUnaRiga = New System.Windows.Forms.Button
        Me.btnStampa = New System.Windows.Forms.Button
        Me.btnEsportaReport = New System.Windows.Forms.Button
        Me.btnVisualizzaDichiarazione = New System.Windows.Forms.Button
        Me.btnChiudi = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblTotaliRedditi = New System.Windows.Forms.Label
        Me.pnlCaricamento = New System.Windows.Forms.Panel
        Me.Label52 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lblNumeroDichiarazioniFisiche = New System.Windows.Forms.Label
        Me.grdDichiarazioni = New System.Windows.Forms.DataGridView
        Me.ctxMenuSoggetti = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsitmSoggettiApriRicercaIncrociataGepra = New System.Windows.Forms.ToolStripMenuItem
        Me.Label1 = New System.Windows.Forms.Label
        Me.gbxRicerca = New System.Windows.Forms.GroupBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.txtFiltroIdentificativoTelematico = New System.Windows.Forms.TextBox
        Me.btnSvuotaFiltri = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.txtFiltroRedditoA = New System.Windows.Forms.MaskedTextBox
        Me.txtFiltroRedditoDa = New System.Windows.Forms.MaskedTextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmbFiltroTipoReddito = New System.Windows.Forms.ComboBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.txtFiltroAnno = New System.Windows.Forms.MaskedTextBox
        Me.cmbFiltroModello = New System.Windows.Forms.ComboBox
        Me.cmbTipoPersona = New System.Windows.Forms.ComboBox
        Me.txtFiltroIndirizzoDomicilio = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtFiltroComuneDomicilio = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtFiltroNome = New System.Windows.Forms.TextBox
        Me.txtFiltroCognome = New System.Windows.Forms.TextBox
        Me.txtFiltroCodiceFiscale = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnCerca = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.tabDettagliDichiarazione = New System.Windows.Forms.TabPage
        Me.btnTornaRicerca = New System.Windows.Forms.Button
        Me.btnChiudi2 = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lnkModello730VaiConiuge = New System.Windows.Forms.LinkLabel
        Me.Label11 = New System.Windows.Forms.Label
        Me.pnlPersonaGiuridica = New System.Windows.Forms.Panel
        Me.txtPGIva = New System.Windows.Forms.TextBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.txtPGAnnoDichiarazione = New System.Windows.Forms.TextBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.txtPGAttivitaRG = New System.Windows.Forms.TextBox
        Me.lblPGAttivitaRG = New System.Windows.Forms.Label
        Me.txtPGAttivitaRF = New System.Windows.Forms.TextBox
        Me.lblPGAttivitaRF = New System.Windows.Forms.Label
        Me.txtPGAttivitaRE = New System.Windows.Forms.TextBox
        Me.lblPGAttivitaRE = New System.Windows.Forms.Label
        Me.txtPGModello = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.txtPGAttivitaONLUS = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.txtPGONLUS = New System.Windows.Forms.TextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.txtPGStato = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.txtPGSituazione = New System.Windows.Forms.TextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.txtPGNaturaGiuridica = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.txtPGIndirizzo = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.txtCAPDomicilioAttuale = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.txtPGProvinciaDomicilioAttuale = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.txtPGComuneDomicilioAttuale = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.txtPGCAPDomicilio = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.txtPGProvinciaDomicilio = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.txtPGComuneDomicilio = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.txtPGDenominazione = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.txtPGIdentificativoTelematico = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtPFCapDomicilioAttuale = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtPFCapDomicilio = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtPFCapNascita = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtPFProvinciaDomicilioAttuale = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtPFComuneDomicilioAttuale = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtPFProvinciaDomicilio = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtPFComuneDomicilio = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtPFSesso = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtPFProvinciaNascita = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtPFComuneNascita = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtPFDataNascita = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtPFNome = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtPFCognome = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtPFCodiceFiscale = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtPFIdentificativoTelematico = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtPFTipo = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.txtPFAttivitaRG = New System.Windows.Forms.TextBox
        Me.lblPFAttivitaRG = New System.Windows.Forms.Label
        Me.txtPFAttivitaRF = New System.Windows.Forms.TextBox
        Me.lblPFAttivitaRF = New System.Windows.Forms.Label
        Me.lblPFAttivitaRE = New System.Windows.Forms.Label
        Me.txtPFModelloPresentato = New System.Windows.Forms.TextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.txtPFIndirizzo = New System.Windows.Forms.TextBox
        Me.txtPFCodiceFiscaleSostituto = New System.Windows.Forms.TextBox
        Me.lblPFCodiceFiscaleSostituto = New System.Windows.Forms.Label
        Me.txtPFAttivitaRE = New System.Windows.Forms.TextBox
        Me.lblStatoEstero = New System.Windows.Forms.Label
        Me.txtPFAnnoDichiarazione = New System.Windows.Forms.TextBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.grdQuadriValori = New System.Windows.Forms.DataGridView
        Me.tabEsplora.SuspendLayout()
        Me.tabRicerca.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlCaricamento.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdDichiarazioni, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctxMenuSoggetti.SuspendLayout()
        Me.gbxRicerca.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.tabDettagliDichiarazione.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.pnlPersonaGiuridica.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.grdQuadriValori, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabEsplora
        '
        Me.tabEsplora.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabEsplora.Controls.Add(Me.tabRicerca)
        Me.tabEsplora.Controls.Add(Me.tabDettagliDichiarazione)
        Me.tabEsplora.Location = New System.Drawing.Point(4, 1)
        Me.tabEsplora.Name = "tabEsplora"
        Me.tabEsplora.SelectedIndex = 0
        Me.tabEsplora.Size = New System.Drawing.Size(986, 619)
        Me.tabEsplora.TabIndex = 1
        '
        'tabRicerca
        '
        Me.tabRicerca.Controls.Add(Me.btnEsportaUnaRiga)
        Me.tabRicerca.Controls.Add(Me.btnStampa)
        Me.tabRicerca.Controls.Add(Me.btnEsportaReport)
        Me.tabRicerca.Controls.Add(Me.btnVisualizzaDichiarazione)
        Me.tabRicerca.Controls.Add(Me.btnChiudi)
        Me.tabRicerca.Controls.Add(Me.Panel1)
        Me.tabRicerca.Location = New System.Drawing.Point(4, 22)
        Me.tabRicerca.Name = "tabRicerca"
        Me.tabRicerca.Padding = New System.Windows.Forms.Padding(3)
        Me.tabRicerca.Size = New System.Drawing.Size(978, 593)
        Me.tabRicerca.TabIndex = 0
        Me.tabRicerca.Text = "RICERCA DICHIARAZIONE                                          "
        Me.tabRicerca.UseVisualStyleBackColor = True
        '
        'btnEsportaUnaRiga
        '
        Me.btnEsportaUnaRiga.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEsportaUnaRiga.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Bold)
        Me.btnEsportaUnaRiga.ForeColor = System.Drawing.Color.DarkGreen
        Me.btnEsportaUnaRiga.Location = New System.Drawing.Point(168, 557)
        Me.btnEsportaUnaRiga.Name = "btnEsportaUnaRiga"
        Me.btnEsportaUnaRiga.Size = New System.Drawing.Size(160, 30)
        Me.btnEsportaUnaRiga.TabIndex = 8
        Me.btnEsportaUnaRiga.Text = "ESPORTA su un riga"
        Me.btnEsportaUnaRiga.UseVisualStyleBackColor = True
        '
        'btnStampa
        '
        Me.btnStampa.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnStampa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStampa.ForeColor = System.Drawing.Color.DarkBlue
        Me.btnStampa.Location = New System.Drawing.Point(728, 556)
        Me.btnStampa.Name = "btnStampa"
        Me.btnStampa.Size = New System.Drawing.Size(149, 30)
        Me.btnStampa.TabIndex = 7
        Me.btnStampa.Text = "STAMPA"
        Me.btnStampa.UseVisualStyleBackColor = True
        '
        'btnEsportaReport
        '
        Me.btnEsportaReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEsportaReport.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Bold)
        Me.btnEsportaReport.ForeColor = System.Drawing.Color.DarkGreen
        Me.btnEsportaReport.Location = New System.Drawing.Point(5, 557)
        Me.btnEsportaReport.Name = "btnEsportaReport"
        Me.btnEsportaReport.Size = New System.Drawing.Size(160, 30)
        Me.btnEsportaReport.TabIndex = 5
        Me.btnEsportaReport.Text = "ESPORTA come Report"
        Me.btnEsportaReport.UseVisualStyleBackColor = True
        '
        'btnVisualizzaDichiarazione
        '
        Me.btnVisualizzaDichiarazione.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnVisualizzaDichiarazione.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVisualizzaDichiarazione.Location = New System.Drawing.Point(370, 556)
        Me.btnVisualizzaDichiarazione.Name = "btnVisualizzaDichiarazione"
        Me.btnVisualizzaDichiarazione.Size = New System.Drawing.Size(238, 30)
        Me.btnVisualizzaDichiarazione.TabIndex = 4
        Me.btnVisualizzaDichiarazione.Text = "VISUALIZZA DICHIARAZIONE>>"
        Me.btnVisualizzaDichiarazione.UseVisualStyleBackColor = True
        '
        'btnChiudi
        '
        Me.btnChiudi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnChiudi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChiudi.ForeColor = System.Drawing.Color.Red
        Me.btnChiudi.Location = New System.Drawing.Point(888, 556)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(84, 30)
        Me.btnChiudi.TabIndex = 3
        Me.btnChiudi.Text = "CHIUDI"
        Me.btnChiudi.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lblTotaliRedditi)
        Me.Panel1.Controls.Add(Me.pnlCaricamento)
        Me.Panel1.Controls.Add(Me.lblNumeroDichiarazioniFisiche)
        Me.Panel1.Controls.Add(Me.grdDichiarazioni)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.gbxRicerca)
        Me.Panel1.Location = New System.Drawing.Point(6, 6)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(966, 543)
        Me.Panel1.TabIndex = 0
        '
        'lblTotaliRedditi
        '
        Me.lblTotaliRedditi.AutoSize = True
        Me.lblTotaliRedditi.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotaliRedditi.Location = New System.Drawing.Point(567, 144)
        Me.lblTotaliRedditi.Name = "lblTotaliRedditi"
        Me.lblTotaliRedditi.Size = New System.Drawing.Size(119, 13)
        Me.lblTotaliRedditi.TabIndex = 30
        Me.lblTotaliRedditi.Text = "Totale redditi: 0€"
        '
        'pnlCaricamento
        '
        Me.pnlCaricamento.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pnlCaricamento.BackColor = System.Drawing.Color.White
        Me.pnlCaricamento.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlCaricamento.Controls.Add(Me.Label52)
        Me.pnlCaricamento.Controls.Add(Me.PictureBox1)
        Me.pnlCaricamento.Location = New System.Drawing.Point(265, 217)
        Me.pnlCaricamento.Name = "pnlCaricamento"
        Me.pnlCaricamento.Size = New System.Drawing.Size(434, 106)
        Me.pnlCaricamento.TabIndex = 29
        Me.pnlCaricamento.Visible = False
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(108, 32)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(215, 36)
        Me.Label52.TabIndex = 0
        Me.Label52.Text = "CARICAMENTO IN CORSO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ATTENDERE PREGO"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(313, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(119, 100)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 27
        Me.PictureBox1.TabStop = False
        '
        'lblNumeroDichiarazioniFisiche
        '
        Me.lblNumeroDichiarazioniFisiche.AutoSize = True
        Me.lblNumeroDichiarazioniFisiche.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumeroDichiarazioniFisiche.Location = New System.Drawing.Point(156, 144)
        Me.lblNumeroDichiarazioniFisiche.Name = "lblNumeroDichiarazioniFisiche"
        Me.lblNumeroDichiarazioniFisiche.Size = New System.Drawing.Size(190, 13)
        Me.lblNumeroDichiarazioniFisiche.TabIndex = 5
        Me.lblNumeroDichiarazioniFisiche.Text = "Dichiarazioni visualizzate: 0"
        '
        'grdDichiarazioni
        '
        Me.grdDichiarazioni.AllowUserToAddRows = False
        Me.grdDichiarazioni.AllowUserToDeleteRows = False
        Me.grdDichiarazioni.AllowUserToResizeRows = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.LightGreen
        Me.grdDichiarazioni.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdDichiarazioni.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdDichiarazioni.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdDichiarazioni.ContextMenuStrip = Me.ctxMenuSoggetti
        Me.grdDichiarazioni.Location = New System.Drawing.Point(3, 159)
        Me.grdDichiarazioni.MultiSelect = False
        Me.grdDichiarazioni.Name = "grdDichiarazioni"
        Me.grdDichiarazioni.ReadOnly = True
        Me.grdDichiarazioni.RowHeadersVisible = False
        Me.grdDichiarazioni.RowTemplate.Height = 18
        Me.grdDichiarazioni.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdDichiarazioni.Size = New System.Drawing.Size(958, 379)
        Me.grdDichiarazioni.TabIndex = 4
        '
        'ctxMenuSoggetti
        '
        Me.ctxMenuSoggetti.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsitmSoggettiApriRicercaIncrociataGepra})
        Me.ctxMenuSoggetti.Name = "ctxSoggettiMenu"
        Me.ctxMenuSoggetti.Size = New System.Drawing.Size(268, 26)
        '
        'tsitmSoggettiApriRicercaIncrociataGepra
        '
        Me.tsitmSoggettiApriRicercaIncrociataGepra.Image = My.Resources.Resources.gedat
        Me.tsitmSoggettiApriRicercaIncrociataGepra.Name = "tsitmSoggettiApriRicercaIncrociataGepra"
        Me.tsitmSoggettiApriRicercaIncrociataGepra.Size = New System.Drawing.Size(267, 22)
        Me.tsitmSoggettiApriRicercaIncrociataGepra.Text = "Apri ricerca codice fiscale in GE.DA.T"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(1, 142)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(148, 14)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "RISULTATI RICERCA:"
        '
        'gbxRicerca
        '
        Me.gbxRicerca.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbxRicerca.Controls.Add(Me.Label56)
        Me.gbxRicerca.Controls.Add(Me.txtFiltroIdentificativoTelematico)
        Me.gbxRicerca.Controls.Add(Me.btnSvuotaFiltri)
        Me.gbxRicerca.Controls.Add(Me.Panel2)
        Me.gbxRicerca.Controls.Add(Me.Label46)
        Me.gbxRicerca.Controls.Add(Me.txtFiltroAnno)
        Me.gbxRicerca.Controls.Add(Me.cmbFiltroModello)
        Me.gbxRicerca.Controls.Add(Me.cmbTipoPersona)
        Me.gbxRicerca.Controls.Add(Me.txtFiltroIndirizzoDomicilio)
        Me.gbxRicerca.Controls.Add(Me.Label7)
        Me.gbxRicerca.Controls.Add(Me.txtFiltroComuneDomicilio)
        Me.gbxRicerca.Controls.Add(Me.Label6)
        Me.gbxRicerca.Controls.Add(Me.Label5)
        Me.gbxRicerca.Controls.Add(Me.Label4)
        Me.gbxRicerca.Controls.Add(Me.txtFiltroNome)
        Me.gbxRicerca.Controls.Add(Me.txtFiltroCognome)
        Me.gbxRicerca.Controls.Add(Me.txtFiltroCodiceFiscale)
        Me.gbxRicerca.Controls.Add(Me.Label2)
        Me.gbxRicerca.Controls.Add(Me.btnCerca)
        Me.gbxRicerca.Controls.Add(Me.Label8)
        Me.gbxRicerca.Controls.Add(Me.Label9)
        Me.gbxRicerca.Controls.Add(Me.Label45)
        Me.gbxRicerca.Location = New System.Drawing.Point(4, 3)
        Me.gbxRicerca.Name = "gbxRicerca"
        Me.gbxRicerca.Size = New System.Drawing.Size(957, 136)
        Me.gbxRicerca.TabIndex = 2
        Me.gbxRicerca.TabStop = False
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(626, 11)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(168, 13)
        Me.Label56.TabIndex = 39
        Me.Label56.Text = "Identificativo telematico"
        '
        'txtFiltroIdentificativoTelematico
        '
        Me.txtFiltroIdentificativoTelematico.Location = New System.Drawing.Point(629, 25)
        Me.txtFiltroIdentificativoTelematico.Name = "txtFiltroIdentificativoTelematico"
        Me.txtFiltroIdentificativoTelematico.Size = New System.Drawing.Size(175, 20)
        Me.txtFiltroIdentificativoTelematico.TabIndex = 38
        '
        'btnSvuotaFiltri
        '
        Me.btnSvuotaFiltri.Image = My.Resources.Resources.erase1
        Me.btnSvuotaFiltri.Location = New System.Drawing.Point(915, 87)
        Me.btnSvuotaFiltri.Name = "btnSvuotaFiltri"
        Me.btnSvuotaFiltri.Size = New System.Drawing.Size(35, 40)
        Me.btnSvuotaFiltri.TabIndex = 37
        Me.btnSvuotaFiltri.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightGreen
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.txtFiltroRedditoA)
        Me.Panel2.Controls.Add(Me.txtFiltroRedditoDa)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.cmbFiltroTipoReddito)
        Me.Panel2.Controls.Add(Me.Label48)
        Me.Panel2.Controls.Add(Me.Label47)
        Me.Panel2.Controls.Add(Me.Label49)
        Me.Panel2.Controls.Add(Me.Label50)
        Me.Panel2.Controls.Add(Me.Label57)
        Me.Panel2.Location = New System.Drawing.Point(9, 87)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(802, 40)
        Me.Panel2.TabIndex = 29
        '
        'txtFiltroRedditoA
        '
        Me.txtFiltroRedditoA.Enabled = False
        Me.txtFiltroRedditoA.Location = New System.Drawing.Point(717, 14)
        Me.txtFiltroRedditoA.Mask = "000000000"
        Me.txtFiltroRedditoA.Name = "txtFiltroRedditoA"
        Me.txtFiltroRedditoA.Size = New System.Drawing.Size(59, 20)
        Me.txtFiltroRedditoA.TabIndex = 27
        '
        'txtFiltroRedditoDa
        '
        Me.txtFiltroRedditoDa.Enabled = False
        Me.txtFiltroRedditoDa.Location = New System.Drawing.Point(640, 14)
        Me.txtFiltroRedditoDa.Mask = "000000000"
        Me.txtFiltroRedditoDa.Name = "txtFiltroRedditoDa"
        Me.txtFiltroRedditoDa.Size = New System.Drawing.Size(59, 20)
        Me.txtFiltroRedditoDa.TabIndex = 25
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(0, -1)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(86, 13)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "Tipo reddito"
        '
        'cmbFiltroTipoReddito
        '
        Me.cmbFiltroTipoReddito.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFiltroTipoReddito.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFiltroTipoReddito.FormattingEnabled = True
        Me.cmbFiltroTipoReddito.Location = New System.Drawing.Point(4, 12)
        Me.cmbFiltroTipoReddito.Name = "cmbFiltroTipoReddito"
        Me.cmbFiltroTipoReddito.Size = New System.Drawing.Size(623, 20)
        Me.cmbFiltroTipoReddito.TabIndex = 21
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(715, 1)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(16, 13)
        Me.Label48.TabIndex = 28
        Me.Label48.Text = "A"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(638, 1)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(24, 13)
        Me.Label47.TabIndex = 26
        Me.Label47.Text = "Da"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(699, 20)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(13, 13)
        Me.Label49.TabIndex = 29
        Me.Label49.Text = "€"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(777, 21)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(13, 13)
        Me.Label50.TabIndex = 30
        Me.Label50.Text = "€"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(82, 0)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(302, 13)
        Me.Label57.TabIndex = 31
        Me.Label57.Text = "N.B.: E'necessario filtrare per anno(2006 a 2010) e per modello"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(8, 48)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(40, 13)
        Me.Label46.TabIndex = 24
        Me.Label46.Text = "Anno"
        '
        'txtFiltroAnno
        '
        Me.txtFiltroAnno.Location = New System.Drawing.Point(9, 61)
        Me.txtFiltroAnno.Mask = "0000"
        Me.txtFiltroAnno.Name = "txtFiltroAnno"
        Me.txtFiltroAnno.Size = New System.Drawing.Size(59, 20)
        Me.txtFiltroAnno.TabIndex = 23
        '
        'cmbFiltroModello
        '
        Me.cmbFiltroModello.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFiltroModello.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFiltroModello.FormattingEnabled = True
        Me.cmbFiltroModello.Location = New System.Drawing.Point(81, 60)
        Me.cmbFiltroModello.Name = "cmbFiltroModello"
        Me.cmbFiltroModello.Size = New System.Drawing.Size(264, 23)
        Me.cmbFiltroModello.TabIndex = 19
        '
        'cmbTipoPersona
        '
        Me.cmbTipoPersona.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoPersona.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipoPersona.FormattingEnabled = True
        Me.cmbTipoPersona.Items.AddRange(New Object() {"Tutte", "Persone fisiche", "Persone giuridiche"})
        Me.cmbTipoPersona.Location = New System.Drawing.Point(814, 23)
        Me.cmbTipoPersona.Name = "cmbTipoPersona"
        Me.cmbTipoPersona.Size = New System.Drawing.Size(136, 23)
        Me.cmbTipoPersona.TabIndex = 17
        '
        'txtFiltroIndirizzoDomicilio
        '
        Me.txtFiltroIndirizzoDomicilio.Location = New System.Drawing.Point(362, 62)
        Me.txtFiltroIndirizzoDomicilio.Name = "txtFiltroIndirizzoDomicilio"
        Me.txtFiltroIndirizzoDomicilio.Size = New System.Drawing.Size(347, 20)
        Me.txtFiltroIndirizzoDomicilio.TabIndex = 15
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(725, 49)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(122, 13)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Comune domicilio"
        '
        'txtFiltroComuneDomicilio
        '
        Me.txtFiltroComuneDomicilio.Location = New System.Drawing.Point(728, 62)
        Me.txtFiltroComuneDomicilio.Name = "txtFiltroComuneDomicilio"
        Me.txtFiltroComuneDomicilio.Size = New System.Drawing.Size(222, 20)
        Me.txtFiltroComuneDomicilio.TabIndex = 13
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(404, 11)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(44, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Nome"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(163, 11)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(183, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Cognome o Denominazione"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(7, 11)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(94, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Cod.fis/P.IVA"
        '
        'txtFiltroNome
        '
        Me.txtFiltroNome.Location = New System.Drawing.Point(407, 25)
        Me.txtFiltroNome.Name = "txtFiltroNome"
        Me.txtFiltroNome.Size = New System.Drawing.Size(209, 20)
        Me.txtFiltroNome.TabIndex = 8
        '
        'txtFiltroCognome
        '
        Me.txtFiltroCognome.Location = New System.Drawing.Point(166, 25)
        Me.txtFiltroCognome.Name = "txtFiltroCognome"
        Me.txtFiltroCognome.Size = New System.Drawing.Size(230, 20)
        Me.txtFiltroCognome.TabIndex = 7
        '
        'txtFiltroCodiceFiscale
        '
        Me.txtFiltroCodiceFiscale.Location = New System.Drawing.Point(9, 25)
        Me.txtFiltroCodiceFiscale.Name = "txtFiltroCodiceFiscale"
        Me.txtFiltroCodiceFiscale.Size = New System.Drawing.Size(146, 20)
        Me.txtFiltroCodiceFiscale.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(6, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 14)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "FILTRI RICERCA:"
        '
        'btnCerca
        '
        Me.btnCerca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCerca.Location = New System.Drawing.Point(817, 87)
        Me.btnCerca.Name = "btnCerca"
        Me.btnCerca.Size = New System.Drawing.Size(99, 40)
        Me.btnCerca.TabIndex = 0
        Me.btnCerca.Text = "CERCA"
        Me.btnCerca.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(360, 50)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(128, 13)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "Indirizzo domicilio"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(811, 10)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(92, 13)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "Tipo persona"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(78, 47)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(57, 13)
        Me.Label45.TabIndex = 20
        Me.Label45.Text = "Modello"
        '
        'tabDettagliDichiarazione
        '
        Me.tabDettagliDichiarazione.Controls.Add(Me.btnTornaRicerca)
        Me.tabDettagliDichiarazione.Controls.Add(Me.btnChiudi2)
        Me.tabDettagliDichiarazione.Controls.Add(Me.GroupBox2)
        Me.tabDettagliDichiarazione.Controls.Add(Me.GroupBox1)
        Me.tabDettagliDichiarazione.Location = New System.Drawing.Point(4, 22)
        Me.tabDettagliDichiarazione.Name = "tabDettagliDichiarazione"
        Me.tabDettagliDichiarazione.Size = New System.Drawing.Size(978, 593)
        Me.tabDettagliDichiarazione.TabIndex = 2
        Me.tabDettagliDichiarazione.Text = "DETTAGLI DICHIARAZIONE                                      "
        Me.tabDettagliDichiarazione.UseVisualStyleBackColor = True
        '
        'btnTornaRicerca
        '
        Me.btnTornaRicerca.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnTornaRicerca.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTornaRicerca.Location = New System.Drawing.Point(336, 475)
        Me.btnTornaRicerca.Name = "btnTornaRicerca"
        Me.btnTornaRicerca.Size = New System.Drawing.Size(238, 30)
        Me.btnTornaRicerca.TabIndex = 5
        Me.btnTornaRicerca.Text = "<<INDIETRO"
        Me.btnTornaRicerca.UseVisualStyleBackColor = True
        '
        'btnChiudi2
        '
        Me.btnChiudi2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnChiudi2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChiudi2.ForeColor = System.Drawing.Color.Red
        Me.btnChiudi2.Location = New System.Drawing.Point(880, 475)
        Me.btnChiudi2.Name = "btnChiudi2"
        Me.btnChiudi2.Size = New System.Drawing.Size(84, 30)
        Me.btnChiudi2.TabIndex = 4
        Me.btnChiudi2.Text = "CHIUDI"
        Me.btnChiudi2.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.lnkModello730VaiConiuge)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.pnlPersonaGiuridica)
        Me.GroupBox2.Controls.Add(Me.txtPFCapDomicilioAttuale)
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Controls.Add(Me.txtPFCapDomicilio)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Controls.Add(Me.txtPFCapNascita)
        Me.GroupBox2.Controls.Add(Me.Label27)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.txtPFProvinciaDomicilioAttuale)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.txtPFComuneDomicilioAttuale)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.txtPFProvinciaDomicilio)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.txtPFComuneDomicilio)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.txtPFSesso)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.txtPFProvinciaNascita)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.txtPFComuneNascita)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.txtPFDataNascita)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.txtPFNome)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.txtPFCognome)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.txtPFCodiceFiscale)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.txtPFIdentificativoTelematico)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.txtPFTipo)
        Me.GroupBox2.Controls.Add(Me.Label42)
        Me.GroupBox2.Controls.Add(Me.txtPFAttivitaRG)
        Me.GroupBox2.Controls.Add(Me.lblPFAttivitaRG)
        Me.GroupBox2.Controls.Add(Me.txtPFAttivitaRF)
        Me.GroupBox2.Controls.Add(Me.lblPFAttivitaRF)
        Me.GroupBox2.Controls.Add(Me.lblPFAttivitaRE)
        Me.GroupBox2.Controls.Add(Me.txtPFModelloPresentato)
        Me.GroupBox2.Controls.Add(Me.Label44)
        Me.GroupBox2.Controls.Add(Me.txtPFIndirizzo)
        Me.GroupBox2.Controls.Add(Me.txtPFCodiceFiscaleSostituto)
        Me.GroupBox2.Controls.Add(Me.lblPFCodiceFiscaleSostituto)
        Me.GroupBox2.Controls.Add(Me.txtPFAttivitaRE)
        Me.GroupBox2.Controls.Add(Me.lblStatoEstero)
        Me.GroupBox2.Controls.Add(Me.txtPFAnnoDichiarazione)
        Me.GroupBox2.Controls.Add(Me.Label54)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(959, 265)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'lnkModello730VaiConiuge
        '
        Me.lnkModello730VaiConiuge.AutoSize = True
        Me.lnkModello730VaiConiuge.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkModello730VaiConiuge.Location = New System.Drawing.Point(427, 172)
        Me.lnkModello730VaiConiuge.Name = "lnkModello730VaiConiuge"
        Me.lnkModello730VaiConiuge.Size = New System.Drawing.Size(99, 13)
        Me.lnkModello730VaiConiuge.TabIndex = 75
        Me.lnkModello730VaiConiuge.TabStop = True
        Me.lnkModello730VaiConiuge.Text = "VAI A CONIUGE"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.White
        Me.Label11.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(20, -2)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(177, 14)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "DETTAGLIO ANAGRAFICA"
        '
        'pnlPersonaGiuridica
        '
        Me.pnlPersonaGiuridica.Controls.Add(Me.txtPGIva)
        Me.pnlPersonaGiuridica.Controls.Add(Me.Label55)
        Me.pnlPersonaGiuridica.Controls.Add(Me.txtPGAnnoDichiarazione)
        Me.pnlPersonaGiuridica.Controls.Add(Me.Label53)
        Me.pnlPersonaGiuridica.Controls.Add(Me.txtPGAttivitaRG)
        Me.pnlPersonaGiuridica.Controls.Add(Me.lblPGAttivitaRG)
        Me.pnlPersonaGiuridica.Controls.Add(Me.txtPGAttivitaRF)
        Me.pnlPersonaGiuridica.Controls.Add(Me.lblPGAttivitaRF)
        Me.pnlPersonaGiuridica.Controls.Add(Me.txtPGAttivitaRE)
        Me.pnlPersonaGiuridica.Controls.Add(Me.lblPGAttivitaRE)
        Me.pnlPersonaGiuridica.Controls.Add(Me.txtPGModello)
        Me.pnlPersonaGiuridica.Controls.Add(Me.Label43)
        Me.pnlPersonaGiuridica.Controls.Add(Me.txtPGAttivitaONLUS)
        Me.pnlPersonaGiuridica.Controls.Add(Me.Label40)
        Me.pnlPersonaGiuridica.Controls.Add(Me.txtPGONLUS)
        Me.pnlPersonaGiuridica.Controls.Add(Me.Label41)
        Me.pnlPersonaGiuridica.Controls.Add(Me.txtPGStato)
        Me.pnlPersonaGiuridica.Controls.Add(Me.Label37)
        Me.pnlPersonaGiuridica.Controls.Add(Me.txtPGSituazione)
        Me.pnlPersonaGiuridica.Controls.Add(Me.Label38)
        Me.pnlPersonaGiuridica.Controls.Add(Me.txtPGNaturaGiuridica)
        Me.pnlPersonaGiuridica.Controls.Add(Me.Label39)
        Me.pnlPersonaGiuridica.Controls.Add(Me.txtPGIndirizzo)
        Me.pnlPersonaGiuridica.Controls.Add(Me.Label36)
        Me.pnlPersonaGiuridica.Controls.Add(Me.txtCAPDomicilioAttuale)
        Me.pnlPersonaGiuridica.Controls.Add(Me.Label33)
        Me.pnlPersonaGiuridica.Controls.Add(Me.txtPGProvinciaDomicilioAttuale)
        Me.pnlPersonaGiuridica.Controls.Add(Me.Label34)
        Me.pnlPersonaGiuridica.Controls.Add(Me.txtPGComuneDomicilioAttuale)
        Me.pnlPersonaGiuridica.Controls.Add(Me.Label35)
        Me.pnlPersonaGiuridica.Controls.Add(Me.txtPGCAPDomicilio)
        Me.pnlPersonaGiuridica.Controls.Add(Me.Label30)
        Me.pnlPersonaGiuridica.Controls.Add(Me.txtPGProvinciaDomicilio)
        Me.pnlPersonaGiuridica.Controls.Add(Me.Label31)
        Me.pnlPersonaGiuridica.Controls.Add(Me.txtPGComuneDomicilio)
        Me.pnlPersonaGiuridica.Controls.Add(Me.Label32)
        Me.pnlPersonaGiuridica.Controls.Add(Me.txtPGDenominazione)
        Me.pnlPersonaGiuridica.Controls.Add(Me.Label28)
        Me.pnlPersonaGiuridica.Controls.Add(Me.txtPGIdentificativoTelematico)
        Me.pnlPersonaGiuridica.Controls.Add(Me.Label29)
        Me.pnlPersonaGiuridica.Controls.Add(Me.Label10)
        Me.pnlPersonaGiuridica.Location = New System.Drawing.Point(73, 3)
        Me.pnlPersonaGiuridica.Name = "pnlPersonaGiuridica"
        Me.pnlPersonaGiuridica.Size = New System.Drawing.Size(812, 259)
        Me.pnlPersonaGiuridica.TabIndex = 2
        '
        'txtPGIva
        '
        Me.txtPGIva.Location = New System.Drawing.Point(481, 25)
        Me.txtPGIva.Name = "txtPGIva"
        Me.txtPGIva.ReadOnly = True
        Me.txtPGIva.Size = New System.Drawing.Size(308, 20)
        Me.txtPGIva.TabIndex = 67
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label55.Location = New System.Drawing.Point(478, 12)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(104, 13)
        Me.Label55.TabIndex = 66
        Me.Label55.Text = "Cod.Fisc/P.IVA"
        '
        'txtPGAnnoDichiarazione
        '
        Me.txtPGAnnoDichiarazione.Location = New System.Drawing.Point(254, 26)
        Me.txtPGAnnoDichiarazione.Name = "txtPGAnnoDichiarazione"
        Me.txtPGAnnoDichiarazione.ReadOnly = True
        Me.txtPGAnnoDichiarazione.Size = New System.Drawing.Size(87, 20)
        Me.txtPGAnnoDichiarazione.TabIndex = 65
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label53.Location = New System.Drawing.Point(251, 13)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(40, 13)
        Me.Label53.TabIndex = 64
        Me.Label53.Text = "Anno"
        '
        'txtPGAttivitaRG
        '
        Me.txtPGAttivitaRG.Location = New System.Drawing.Point(481, 209)
        Me.txtPGAttivitaRG.Name = "txtPGAttivitaRG"
        Me.txtPGAttivitaRG.ReadOnly = True
        Me.txtPGAttivitaRG.Size = New System.Drawing.Size(308, 20)
        Me.txtPGAttivitaRG.TabIndex = 63
        '
        'lblPGAttivitaRG
        '
        Me.lblPGAttivitaRG.AutoSize = True
        Me.lblPGAttivitaRG.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPGAttivitaRG.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblPGAttivitaRG.Location = New System.Drawing.Point(478, 196)
        Me.lblPGAttivitaRG.Name = "lblPGAttivitaRG"
        Me.lblPGAttivitaRG.Size = New System.Drawing.Size(90, 13)
        Me.lblPGAttivitaRG.TabIndex = 62
        Me.lblPGAttivitaRG.Text = "ATTIVITA RG"
        '
        'txtPGAttivitaRF
        '
        Me.txtPGAttivitaRF.Location = New System.Drawing.Point(481, 174)
        Me.txtPGAttivitaRF.Name = "txtPGAttivitaRF"
        Me.txtPGAttivitaRF.ReadOnly = True
        Me.txtPGAttivitaRF.Size = New System.Drawing.Size(308, 20)
        Me.txtPGAttivitaRF.TabIndex = 61
        '
        'lblPGAttivitaRF
        '
        Me.lblPGAttivitaRF.AutoSize = True
        Me.lblPGAttivitaRF.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPGAttivitaRF.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblPGAttivitaRF.Location = New System.Drawing.Point(478, 161)
        Me.lblPGAttivitaRF.Name = "lblPGAttivitaRF"
        Me.lblPGAttivitaRF.Size = New System.Drawing.Size(89, 13)
        Me.lblPGAttivitaRF.TabIndex = 60
        Me.lblPGAttivitaRF.Text = "ATTIVITA RF"
        '
        'txtPGAttivitaRE
        '
        Me.txtPGAttivitaRE.Location = New System.Drawing.Point(481, 141)
        Me.txtPGAttivitaRE.Name = "txtPGAttivitaRE"
        Me.txtPGAttivitaRE.ReadOnly = True
        Me.txtPGAttivitaRE.Size = New System.Drawing.Size(308, 20)
        Me.txtPGAttivitaRE.TabIndex = 59
        '
        'lblPGAttivitaRE
        '
        Me.lblPGAttivitaRE.AutoSize = True
        Me.lblPGAttivitaRE.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPGAttivitaRE.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblPGAttivitaRE.Location = New System.Drawing.Point(478, 128)
        Me.lblPGAttivitaRE.Name = "lblPGAttivitaRE"
        Me.lblPGAttivitaRE.Size = New System.Drawing.Size(89, 13)
        Me.lblPGAttivitaRE.TabIndex = 58
        Me.lblPGAttivitaRE.Text = "ATTIVITA RE"
        '
        'txtPGModello
        '
        Me.txtPGModello.Location = New System.Drawing.Point(481, 103)
        Me.txtPGModello.Name = "txtPGModello"
        Me.txtPGModello.ReadOnly = True
        Me.txtPGModello.Size = New System.Drawing.Size(308, 20)
        Me.txtPGModello.TabIndex = 57
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label43.Location = New System.Drawing.Point(478, 90)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(153, 13)
        Me.Label43.TabIndex = 56
        Me.Label43.Text = "MODELLO PRESENTATO"
        '
        'txtPGAttivitaONLUS
        '
        Me.txtPGAttivitaONLUS.Location = New System.Drawing.Point(643, 59)
        Me.txtPGAttivitaONLUS.Name = "txtPGAttivitaONLUS"
        Me.txtPGAttivitaONLUS.ReadOnly = True
        Me.txtPGAttivitaONLUS.Size = New System.Drawing.Size(146, 20)
        Me.txtPGAttivitaONLUS.TabIndex = 55
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label40.Location = New System.Drawing.Point(641, 46)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(152, 13)
        Me.Label40.TabIndex = 54
        Me.Label40.Text = "Settore attività ONLUS"
        '
        'txtPGONLUS
        '
        Me.txtPGONLUS.Location = New System.Drawing.Point(481, 59)
        Me.txtPGONLUS.Name = "txtPGONLUS"
        Me.txtPGONLUS.ReadOnly = True
        Me.txtPGONLUS.Size = New System.Drawing.Size(154, 20)
        Me.txtPGONLUS.TabIndex = 53
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label41.Location = New System.Drawing.Point(478, 46)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(49, 13)
        Me.Label41.TabIndex = 52
        Me.Label41.Text = "ONLUS"
        '
        'txtPGStato
        '
        Me.txtPGStato.Location = New System.Drawing.Point(273, 212)
        Me.txtPGStato.Name = "txtPGStato"
        Me.txtPGStato.ReadOnly = True
        Me.txtPGStato.Size = New System.Drawing.Size(68, 20)
        Me.txtPGStato.TabIndex = 51
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label37.Location = New System.Drawing.Point(269, 199)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(41, 13)
        Me.Label37.TabIndex = 50
        Me.Label37.Text = "Stato"
        '
        'txtPGSituazione
        '
        Me.txtPGSituazione.Location = New System.Drawing.Point(164, 212)
        Me.txtPGSituazione.Name = "txtPGSituazione"
        Me.txtPGSituazione.ReadOnly = True
        Me.txtPGSituazione.Size = New System.Drawing.Size(92, 20)
        Me.txtPGSituazione.TabIndex = 49
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label38.Location = New System.Drawing.Point(162, 199)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(75, 13)
        Me.Label38.TabIndex = 48
        Me.Label38.Text = "Situazione"
        '
        'txtPGNaturaGiuridica
        '
        Me.txtPGNaturaGiuridica.Location = New System.Drawing.Point(33, 212)
        Me.txtPGNaturaGiuridica.Name = "txtPGNaturaGiuridica"
        Me.txtPGNaturaGiuridica.ReadOnly = True
        Me.txtPGNaturaGiuridica.Size = New System.Drawing.Size(117, 20)
        Me.txtPGNaturaGiuridica.TabIndex = 47
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label39.Location = New System.Drawing.Point(30, 199)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(112, 13)
        Me.Label39.TabIndex = 46
        Me.Label39.Text = "Natura giuridica"
        '
        'txtPGIndirizzo
        '
        Me.txtPGIndirizzo.Location = New System.Drawing.Point(33, 174)
        Me.txtPGIndirizzo.Name = "txtPGIndirizzo"
        Me.txtPGIndirizzo.ReadOnly = True
        Me.txtPGIndirizzo.Size = New System.Drawing.Size(308, 20)
        Me.txtPGIndirizzo.TabIndex = 45
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label36.Location = New System.Drawing.Point(30, 161)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(65, 13)
        Me.Label36.TabIndex = 44
        Me.Label36.Text = "Indirizzo"
        '
        'txtCAPDomicilioAttuale
        '
        Me.txtCAPDomicilioAttuale.Location = New System.Drawing.Point(294, 137)
        Me.txtCAPDomicilioAttuale.Name = "txtCAPDomicilioAttuale"
        Me.txtCAPDomicilioAttuale.ReadOnly = True
        Me.txtCAPDomicilioAttuale.Size = New System.Drawing.Size(47, 20)
        Me.txtCAPDomicilioAttuale.TabIndex = 43
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label33.Location = New System.Drawing.Point(291, 124)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(32, 13)
        Me.Label33.TabIndex = 42
        Me.Label33.Text = "CAP"
        '
        'txtPGProvinciaDomicilioAttuale
        '
        Me.txtPGProvinciaDomicilioAttuale.Location = New System.Drawing.Point(238, 137)
        Me.txtPGProvinciaDomicilioAttuale.Name = "txtPGProvinciaDomicilioAttuale"
        Me.txtPGProvinciaDomicilioAttuale.ReadOnly = True
        Me.txtPGProvinciaDomicilioAttuale.Size = New System.Drawing.Size(47, 20)
        Me.txtPGProvinciaDomicilioAttuale.TabIndex = 41
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label34.Location = New System.Drawing.Point(235, 124)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(41, 13)
        Me.Label34.TabIndex = 40
        Me.Label34.Text = "Prov."
        '
        'txtPGComuneDomicilioAttuale
        '
        Me.txtPGComuneDomicilioAttuale.Location = New System.Drawing.Point(33, 137)
        Me.txtPGComuneDomicilioAttuale.Name = "txtPGComuneDomicilioAttuale"
        Me.txtPGComuneDomicilioAttuale.ReadOnly = True
        Me.txtPGComuneDomicilioAttuale.Size = New System.Drawing.Size(195, 20)
        Me.txtPGComuneDomicilioAttuale.TabIndex = 39
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label35.Location = New System.Drawing.Point(30, 124)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(172, 13)
        Me.Label35.TabIndex = 38
        Me.Label35.Text = "Comune domicilio attuale"
        '
        'txtPGCAPDomicilio
        '
        Me.txtPGCAPDomicilio.Location = New System.Drawing.Point(294, 100)
        Me.txtPGCAPDomicilio.Name = "txtPGCAPDomicilio"
        Me.txtPGCAPDomicilio.ReadOnly = True
        Me.txtPGCAPDomicilio.Size = New System.Drawing.Size(47, 20)
        Me.txtPGCAPDomicilio.TabIndex = 37
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label30.Location = New System.Drawing.Point(291, 87)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(32, 13)
        Me.Label30.TabIndex = 36
        Me.Label30.Text = "CAP"
        '
        'txtPGProvinciaDomicilio
        '
        Me.txtPGProvinciaDomicilio.Location = New System.Drawing.Point(238, 100)
        Me.txtPGProvinciaDomicilio.Name = "txtPGProvinciaDomicilio"
        Me.txtPGProvinciaDomicilio.ReadOnly = True
        Me.txtPGProvinciaDomicilio.Size = New System.Drawing.Size(47, 20)
        Me.txtPGProvinciaDomicilio.TabIndex = 35
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label31.Location = New System.Drawing.Point(235, 87)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(41, 13)
        Me.Label31.TabIndex = 34
        Me.Label31.Text = "Prov."
        '
        'txtPGComuneDomicilio
        '
        Me.txtPGComuneDomicilio.Location = New System.Drawing.Point(33, 100)
        Me.txtPGComuneDomicilio.Name = "txtPGComuneDomicilio"
        Me.txtPGComuneDomicilio.ReadOnly = True
        Me.txtPGComuneDomicilio.Size = New System.Drawing.Size(195, 20)
        Me.txtPGComuneDomicilio.TabIndex = 33
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label32.Location = New System.Drawing.Point(30, 87)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(122, 13)
        Me.Label32.TabIndex = 32
        Me.Label32.Text = "Comune domicilio"
        '
        'txtPGDenominazione
        '
        Me.txtPGDenominazione.Location = New System.Drawing.Point(33, 62)
        Me.txtPGDenominazione.Name = "txtPGDenominazione"
        Me.txtPGDenominazione.ReadOnly = True
        Me.txtPGDenominazione.Size = New System.Drawing.Size(308, 20)
        Me.txtPGDenominazione.TabIndex = 9
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label28.Location = New System.Drawing.Point(30, 49)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(107, 13)
        Me.Label28.TabIndex = 8
        Me.Label28.Text = "Denominazione"
        '
        'txtPGIdentificativoTelematico
        '
        Me.txtPGIdentificativoTelematico.Location = New System.Drawing.Point(33, 26)
        Me.txtPGIdentificativoTelematico.Name = "txtPGIdentificativoTelematico"
        Me.txtPGIdentificativoTelematico.ReadOnly = True
        Me.txtPGIdentificativoTelematico.Size = New System.Drawing.Size(215, 20)
        Me.txtPGIdentificativoTelematico.TabIndex = 7
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label29.Location = New System.Drawing.Point(30, 13)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(168, 13)
        Me.Label29.TabIndex = 6
        Me.Label29.Text = "Identificativo telematico"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(14, -16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(122, 14)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "QUADRI/VALORI"
        '
        'txtPFCapDomicilioAttuale
        '
        Me.txtPFCapDomicilioAttuale.Location = New System.Drawing.Point(798, 24)
        Me.txtPFCapDomicilioAttuale.Name = "txtPFCapDomicilioAttuale"
        Me.txtPFCapDomicilioAttuale.ReadOnly = True
        Me.txtPFCapDomicilioAttuale.Size = New System.Drawing.Size(47, 20)
        Me.txtPFCapDomicilioAttuale.TabIndex = 33
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label25.Location = New System.Drawing.Point(795, 11)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(32, 13)
        Me.Label25.TabIndex = 32
        Me.Label25.Text = "CAP"
        '
        'txtPFCapDomicilio
        '
        Me.txtPFCapDomicilio.Location = New System.Drawing.Point(378, 238)
        Me.txtPFCapDomicilio.Name = "txtPFCapDomicilio"
        Me.txtPFCapDomicilio.ReadOnly = True
        Me.txtPFCapDomicilio.Size = New System.Drawing.Size(47, 20)
        Me.txtPFCapDomicilio.TabIndex = 31
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label26.Location = New System.Drawing.Point(375, 225)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(32, 13)
        Me.Label26.TabIndex = 30
        Me.Label26.Text = "CAP"
        '
        'txtPFCapNascita
        '
        Me.txtPFCapNascita.Location = New System.Drawing.Point(378, 204)
        Me.txtPFCapNascita.Name = "txtPFCapNascita"
        Me.txtPFCapNascita.ReadOnly = True
        Me.txtPFCapNascita.Size = New System.Drawing.Size(47, 20)
        Me.txtPFCapNascita.TabIndex = 29
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label27.Location = New System.Drawing.Point(375, 191)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(32, 13)
        Me.Label27.TabIndex = 28
        Me.Label27.Text = "CAP"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label24.Location = New System.Drawing.Point(534, 47)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(65, 13)
        Me.Label24.TabIndex = 26
        Me.Label24.Text = "Indirizzo"
        '
        'txtPFProvinciaDomicilioAttuale
        '
        Me.txtPFProvinciaDomicilioAttuale.Location = New System.Drawing.Point(742, 24)
        Me.txtPFProvinciaDomicilioAttuale.Name = "txtPFProvinciaDomicilioAttuale"
        Me.txtPFProvinciaDomicilioAttuale.ReadOnly = True
        Me.txtPFProvinciaDomicilioAttuale.Size = New System.Drawing.Size(47, 20)
        Me.txtPFProvinciaDomicilioAttuale.TabIndex = 25
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label22.Location = New System.Drawing.Point(739, 11)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(41, 13)
        Me.Label22.TabIndex = 24
        Me.Label22.Text = "Prov."
        '
        'txtPFComuneDomicilioAttuale
        '
        Me.txtPFComuneDomicilioAttuale.Location = New System.Drawing.Point(537, 24)
        Me.txtPFComuneDomicilioAttuale.Name = "txtPFComuneDomicilioAttuale"
        Me.txtPFComuneDomicilioAttuale.ReadOnly = True
        Me.txtPFComuneDomicilioAttuale.Size = New System.Drawing.Size(195, 20)
        Me.txtPFComuneDomicilioAttuale.TabIndex = 23
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label23.Location = New System.Drawing.Point(534, 11)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(172, 13)
        Me.Label23.TabIndex = 22
        Me.Label23.Text = "Comune domicilio attuale"
        '
        'txtPFProvinciaDomicilio
        '
        Me.txtPFProvinciaDomicilio.Location = New System.Drawing.Point(322, 238)
        Me.txtPFProvinciaDomicilio.Name = "txtPFProvinciaDomicilio"
        Me.txtPFProvinciaDomicilio.ReadOnly = True
        Me.txtPFProvinciaDomicilio.Size = New System.Drawing.Size(47, 20)
        Me.txtPFProvinciaDomicilio.TabIndex = 21
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label20.Location = New System.Drawing.Point(319, 225)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(41, 13)
        Me.Label20.TabIndex = 20
        Me.Label20.Text = "Prov."
        '
        'txtPFComuneDomicilio
        '
        Me.txtPFComuneDomicilio.Location = New System.Drawing.Point(117, 238)
        Me.txtPFComuneDomicilio.Name = "txtPFComuneDomicilio"
        Me.txtPFComuneDomicilio.ReadOnly = True
        Me.txtPFComuneDomicilio.Size = New System.Drawing.Size(195, 20)
        Me.txtPFComuneDomicilio.TabIndex = 19
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label21.Location = New System.Drawing.Point(114, 225)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(122, 13)
        Me.Label21.TabIndex = 18
        Me.Label21.Text = "Comune domicilio"
        '
        'txtPFSesso
        '
        Me.txtPFSesso.Location = New System.Drawing.Point(231, 167)
        Me.txtPFSesso.Name = "txtPFSesso"
        Me.txtPFSesso.ReadOnly = True
        Me.txtPFSesso.Size = New System.Drawing.Size(89, 20)
        Me.txtPFSesso.TabIndex = 17
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label19.Location = New System.Drawing.Point(228, 154)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(45, 13)
        Me.Label19.TabIndex = 16
        Me.Label19.Text = "Sesso"
        '
        'txtPFProvinciaNascita
        '
        Me.txtPFProvinciaNascita.Location = New System.Drawing.Point(322, 204)
        Me.txtPFProvinciaNascita.Name = "txtPFProvinciaNascita"
        Me.txtPFProvinciaNascita.ReadOnly = True
        Me.txtPFProvinciaNascita.Size = New System.Drawing.Size(47, 20)
        Me.txtPFProvinciaNascita.TabIndex = 15
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label18.Location = New System.Drawing.Point(319, 191)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(41, 13)
        Me.Label18.TabIndex = 14
        Me.Label18.Text = "Prov."
        '
        'txtPFComuneNascita
        '
        Me.txtPFComuneNascita.Location = New System.Drawing.Point(117, 204)
        Me.txtPFComuneNascita.Name = "txtPFComuneNascita"
        Me.txtPFComuneNascita.ReadOnly = True
        Me.txtPFComuneNascita.Size = New System.Drawing.Size(195, 20)
        Me.txtPFComuneNascita.TabIndex = 13
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label17.Location = New System.Drawing.Point(114, 191)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(110, 13)
        Me.Label17.TabIndex = 12
        Me.Label17.Text = "Comune nascita"
        '
        'txtPFDataNascita
        '
        Me.txtPFDataNascita.Location = New System.Drawing.Point(117, 167)
        Me.txtPFDataNascita.Name = "txtPFDataNascita"
        Me.txtPFDataNascita.ReadOnly = True
        Me.txtPFDataNascita.Size = New System.Drawing.Size(96, 20)
        Me.txtPFDataNascita.TabIndex = 11
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label16.Location = New System.Drawing.Point(114, 154)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(88, 13)
        Me.Label16.TabIndex = 10
        Me.Label16.Text = "Data nascita"
        '
        'txtPFNome
        '
        Me.txtPFNome.Location = New System.Drawing.Point(117, 131)
        Me.txtPFNome.Name = "txtPFNome"
        Me.txtPFNome.ReadOnly = True
        Me.txtPFNome.Size = New System.Drawing.Size(308, 20)
        Me.txtPFNome.TabIndex = 9
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label15.Location = New System.Drawing.Point(114, 118)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(44, 13)
        Me.Label15.TabIndex = 8
        Me.Label15.Text = "Nome"
        '
        'txtPFCognome
        '
        Me.txtPFCognome.Location = New System.Drawing.Point(117, 96)
        Me.txtPFCognome.Name = "txtPFCognome"
        Me.txtPFCognome.ReadOnly = True
        Me.txtPFCognome.Size = New System.Drawing.Size(308, 20)
        Me.txtPFCognome.TabIndex = 7
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label14.Location = New System.Drawing.Point(114, 83)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(67, 13)
        Me.Label14.TabIndex = 6
        Me.Label14.Text = "Cognome"
        '
        'txtPFCodiceFiscale
        '
        Me.txtPFCodiceFiscale.Location = New System.Drawing.Point(117, 60)
        Me.txtPFCodiceFiscale.Name = "txtPFCodiceFiscale"
        Me.txtPFCodiceFiscale.ReadOnly = True
        Me.txtPFCodiceFiscale.Size = New System.Drawing.Size(308, 20)
        Me.txtPFCodiceFiscale.TabIndex = 5
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label13.Location = New System.Drawing.Point(114, 47)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(97, 13)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = "Codice fiscale"
        '
        'txtPFIdentificativoTelematico
        '
        Me.txtPFIdentificativoTelematico.Location = New System.Drawing.Point(117, 24)
        Me.txtPFIdentificativoTelematico.Name = "txtPFIdentificativoTelematico"
        Me.txtPFIdentificativoTelematico.ReadOnly = True
        Me.txtPFIdentificativoTelematico.Size = New System.Drawing.Size(215, 20)
        Me.txtPFIdentificativoTelematico.TabIndex = 3
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label12.Location = New System.Drawing.Point(114, 11)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(168, 13)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "Identificativo telematico"
        '
        'txtPFTipo
        '
        Me.txtPFTipo.Location = New System.Drawing.Point(333, 167)
        Me.txtPFTipo.Name = "txtPFTipo"
        Me.txtPFTipo.ReadOnly = True
        Me.txtPFTipo.Size = New System.Drawing.Size(92, 20)
        Me.txtPFTipo.TabIndex = 35
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label42.Location = New System.Drawing.Point(330, 154)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(95, 13)
        Me.Label42.TabIndex = 34
        Me.Label42.Text = "Dich.\Coniug."
        '
        'txtPFAttivitaRG
        '
        Me.txtPFAttivitaRG.Location = New System.Drawing.Point(537, 204)
        Me.txtPFAttivitaRG.Name = "txtPFAttivitaRG"
        Me.txtPFAttivitaRG.ReadOnly = True
        Me.txtPFAttivitaRG.Size = New System.Drawing.Size(308, 20)
        Me.txtPFAttivitaRG.TabIndex = 69
        '
        'lblPFAttivitaRG
        '
        Me.lblPFAttivitaRG.AutoSize = True
        Me.lblPFAttivitaRG.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPFAttivitaRG.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblPFAttivitaRG.Location = New System.Drawing.Point(534, 191)
        Me.lblPFAttivitaRG.Name = "lblPFAttivitaRG"
        Me.lblPFAttivitaRG.Size = New System.Drawing.Size(90, 13)
        Me.lblPFAttivitaRG.TabIndex = 68
        Me.lblPFAttivitaRG.Text = "ATTIVITA RG"
        '
        'txtPFAttivitaRF
        '
        Me.txtPFAttivitaRF.Location = New System.Drawing.Point(537, 169)
        Me.txtPFAttivitaRF.Name = "txtPFAttivitaRF"
        Me.txtPFAttivitaRF.ReadOnly = True
        Me.txtPFAttivitaRF.Size = New System.Drawing.Size(308, 20)
        Me.txtPFAttivitaRF.TabIndex = 67
        '
        'lblPFAttivitaRF
        '
        Me.lblPFAttivitaRF.AutoSize = True
        Me.lblPFAttivitaRF.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPFAttivitaRF.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblPFAttivitaRF.Location = New System.Drawing.Point(534, 156)
        Me.lblPFAttivitaRF.Name = "lblPFAttivitaRF"
        Me.lblPFAttivitaRF.Size = New System.Drawing.Size(89, 13)
        Me.lblPFAttivitaRF.TabIndex = 66
        Me.lblPFAttivitaRF.Text = "ATTIVITA RF"
        '
        'lblPFAttivitaRE
        '
        Me.lblPFAttivitaRE.AutoSize = True
        Me.lblPFAttivitaRE.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPFAttivitaRE.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblPFAttivitaRE.Location = New System.Drawing.Point(534, 123)
        Me.lblPFAttivitaRE.Name = "lblPFAttivitaRE"
        Me.lblPFAttivitaRE.Size = New System.Drawing.Size(89, 13)
        Me.lblPFAttivitaRE.TabIndex = 64
        Me.lblPFAttivitaRE.Text = "ATTIVITA RE"
        '
        'txtPFModelloPresentato
        '
        Me.txtPFModelloPresentato.Location = New System.Drawing.Point(537, 95)
        Me.txtPFModelloPresentato.Name = "txtPFModelloPresentato"
        Me.txtPFModelloPresentato.ReadOnly = True
        Me.txtPFModelloPresentato.Size = New System.Drawing.Size(308, 20)
        Me.txtPFModelloPresentato.TabIndex = 59
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label44.Location = New System.Drawing.Point(534, 82)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(153, 13)
        Me.Label44.TabIndex = 58
        Me.Label44.Text = "MODELLO PRESENTATO"
        '
        'txtPFIndirizzo
        '
        Me.txtPFIndirizzo.Location = New System.Drawing.Point(537, 60)
        Me.txtPFIndirizzo.Name = "txtPFIndirizzo"
        Me.txtPFIndirizzo.ReadOnly = True
        Me.txtPFIndirizzo.Size = New System.Drawing.Size(308, 20)
        Me.txtPFIndirizzo.TabIndex = 27
        '
        'txtPFCodiceFiscaleSostituto
        '
        Me.txtPFCodiceFiscaleSostituto.Location = New System.Drawing.Point(537, 136)
        Me.txtPFCodiceFiscaleSostituto.Name = "txtPFCodiceFiscaleSostituto"
        Me.txtPFCodiceFiscaleSostituto.ReadOnly = True
        Me.txtPFCodiceFiscaleSostituto.Size = New System.Drawing.Size(232, 20)
        Me.txtPFCodiceFiscaleSostituto.TabIndex = 71
        '
        'lblPFCodiceFiscaleSostituto
        '
        Me.lblPFCodiceFiscaleSostituto.AutoSize = True
        Me.lblPFCodiceFiscaleSostituto.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPFCodiceFiscaleSostituto.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblPFCodiceFiscaleSostituto.Location = New System.Drawing.Point(534, 123)
        Me.lblPFCodiceFiscaleSostituto.Name = "lblPFCodiceFiscaleSostituto"
        Me.lblPFCodiceFiscaleSostituto.Size = New System.Drawing.Size(190, 13)
        Me.lblPFCodiceFiscaleSostituto.TabIndex = 70
        Me.lblPFCodiceFiscaleSostituto.Text = "CODICE FISCALE SOSTITUTO"
        '
        'txtPFAttivitaRE
        '
        Me.txtPFAttivitaRE.Location = New System.Drawing.Point(537, 136)
        Me.txtPFAttivitaRE.Name = "txtPFAttivitaRE"
        Me.txtPFAttivitaRE.ReadOnly = True
        Me.txtPFAttivitaRE.Size = New System.Drawing.Size(308, 20)
        Me.txtPFAttivitaRE.TabIndex = 65
        '
        'lblStatoEstero
        '
        Me.lblStatoEstero.AutoSize = True
        Me.lblStatoEstero.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatoEstero.ForeColor = System.Drawing.Color.Red
        Me.lblStatoEstero.Location = New System.Drawing.Point(426, 213)
        Me.lblStatoEstero.Name = "lblStatoEstero"
        Me.lblStatoEstero.Size = New System.Drawing.Size(102, 13)
        Me.lblStatoEstero.TabIndex = 72
        Me.lblStatoEstero.Text = "STATO ESTERO"
        '
        'txtPFAnnoDichiarazione
        '
        Me.txtPFAnnoDichiarazione.Location = New System.Drawing.Point(338, 24)
        Me.txtPFAnnoDichiarazione.Name = "txtPFAnnoDichiarazione"
        Me.txtPFAnnoDichiarazione.ReadOnly = True
        Me.txtPFAnnoDichiarazione.Size = New System.Drawing.Size(87, 20)
        Me.txtPFAnnoDichiarazione.TabIndex = 74
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label54.Location = New System.Drawing.Point(335, 11)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(40, 13)
        Me.Label54.TabIndex = 73
        Me.Label54.Text = "Anno"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label51)
        Me.GroupBox1.Controls.Add(Me.grdQuadriValori)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 271)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(955, 198)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.BackColor = System.Drawing.Color.White
        Me.Label51.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(16, -3)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(146, 14)
        Me.Label51.TabIndex = 60
        Me.Label51.Text = "DETTAGLIO REDDITI"
        '
        'grdQuadriValori
        '
        Me.grdQuadriValori.AllowUserToAddRows = False
        Me.grdQuadriValori.AllowUserToDeleteRows = False
        Me.grdQuadriValori.AllowUserToResizeRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.LightBlue
        Me.grdQuadriValori.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.grdQuadriValori.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdQuadriValori.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdQuadriValori.Location = New System.Drawing.Point(8, 14)
        Me.grdQuadriValori.Name = "grdQuadriValori"
        Me.grdQuadriValori.ReadOnly = True
        Me.grdQuadriValori.RowHeadersVisible = False
        Me.grdQuadriValori.RowTemplate.Height = 18
        Me.grdQuadriValori.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdQuadriValori.Size = New System.Drawing.Size(941, 176)
        Me.grdQuadriValori.TabIndex = 1
        '
        'frmEsploraDichiarazioni
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(994, 622)
        Me.Controls.Add(Me.tabEsplora)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmEsploraDichiarazioni"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Esplora dichiarazioni"
        Me.tabEsplora.ResumeLayout(False)
        Me.tabRicerca.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlCaricamento.ResumeLayout(False)
        Me.pnlCaricamento.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdDichiarazioni, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctxMenuSoggetti.ResumeLayout(False)
        Me.gbxRicerca.ResumeLayout(False)
        Me.gbxRicerca.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.tabDettagliDichiarazione.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.pnlPersonaGiuridica.ResumeLayout(False)
        Me.pnlPersonaGiuridica.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.grdQuadriValori, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
