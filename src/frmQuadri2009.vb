Imports System.ComponentModel
Imports System.Data.OleDb

''' <summary>
''' One-time update form. Loading it starts the database update in the background. Every close is
''' refused until the update has finished, and then the form closes itself.
''' </summary>
Public Class frmQuadri2009

    ''' <summary>
    ''' Starts False, so the form cannot be closed until the background work has finished. Only
    ''' RunWorkerCompleted sets it to True.
    ''' </summary>
    Dim puoChiudere As Boolean = False
    ''' <summary>
    ''' Handles Me.FormClosing and never reads e.CloseReason, so every close request on this form
    ''' passes through here. That includes a request raised when the application asks its open forms
    ''' to close. While puoChiudere is False the request is simply dropped. The user gets no message
    ''' and no sign the click was seen, and only the marquee keeps moving. Once RunWorkerCompleted
    ''' has set the flag, this handler cancels nothing, and from then on the form closes like any
    ''' other.
    ''' </summary>
    Private Sub frmQuadri2009_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Cancelling here blocks every close attempt, whatever its reason, until puoChiudere is
        ' True. That includes the user's close button and the Close call in RunWorkerCompleted. It
        ' keeps the form on screen while the worker is still writing to the database.
        If Not puoChiudere Then e.Cancel = True
    End Sub

    ''' <summary>
    ''' This is the only place that starts the worker. It passes no argument, so e.Argument in
    ''' DoWork is Nothing, which DoWork never reads. The whole sequence hangs off this call. DoWork
    ''' runs InserisciNuoviQuadriFiltri and then the DichiarazioniQuadri update on a thread-pool
    ''' thread. When DoWork returns or throws, RunWorkerCompleted runs back on the UI thread,
    ''' reports any error and closes the form. Nothing in the form waits on the worker, so the UI
    ''' thread stays free to repaint and to refuse closes in the meantime.
    ''' </summary>
    Private Sub frmQuadri2009_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Starting the work in Load lets the form appear while the database work runs off the UI
        ' thread. No progress is reported, so the marquee bar just animates until the work ends.
        ' RunWorkerAsync throws if the worker is already busy; Load runs once per form instance,
        ' so it is called only once here.
        BackgroundWorker1.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Adds the 2009 section codes to Quadri, widens Filtri.Descrizione, relabels filters 1, 2, 3,
    ''' 7 and 9 and adds filters 10 to 21. It then links filters to section codes in
    ''' CodiciQuadriFiltriModello. The links come last, after the section codes and filters they
    ''' point at have been written. It is called from DoWork, so it runs on the worker thread.
    ''' </summary>
    Sub InserisciNuoviQuadriFiltri()
        ' One row per section code. The seven columns, in order, fill Quadro, DescrizioneQuadro,
        ' CodiceQuadro, Descrizione, Modello, Altro and DescrizioneModello in the INSERT below, so
        ' a column moved here lands in the wrong field. Every row must hold exactly seven values,
        ' or the array literal does not compile. The first character of CodiceQuadro goes with the
        ' model: U with UPF, 5 with U50, 6 with U60, 8 with U61, 3 with Modello 730 and S with
        ' Modello 770/S. The same characters serve as the model codes in Relazioni below. In the
        ' Modello 730 rows the last three digits follow Altro: 001 with Dichiarante and 002 with
        ' Coniuge.
        Dim dati(,) As Object = {{"RA", "TERRENI", "U-2009-RA011009", "Totale reddito dominicale imponibile", "UPF", "", "Modelli Unico"} _
                            , {"RA", "TERRENI", "5-2009-RA052009", "Totale reddito dominicale imponibile", "U50", "", "Modelli Unico"} _
                            , {"RA", "TERRENI", "8-2009-RA052009", "Totale reddito dominicale imponibile", "U61", "", "Modelli Unico"} _
                            , {"RA", "TERRENI", "U-2009-RA011010", "Totale reddito agrario imponibile", "UPF", "", "Modelli Unico"} _
                            , {"RA", "TERRENI", "5-2009-RA052010", "Totale reddito agrario imponibile", "U50", "", "Modelli Unico"} _
                            , {"RA", "TERRENI", "8-2009-RA052010", "Totale reddito agrario imponibile", "U61", "", "Modelli Unico"} _
                            , {"RB", "FABBRICATI", "U-2009-RB011008", "Totale imponibile fabbricati", "UPF", "", "Modelli Unico"} _
                            , {"RB", "FABBRICATI", "5-2009-RB035008", "Totale imponibile fabbricati", "U50", "", "Modelli Unico"} _
                            , {"RB", "FABBRICATI", "8-2009-RB035009", "Totale imponibile fabbricati", "U61", "", "Modelli Unico"} _
                            , {"RC", "LAVORO DIPENDENTE", "U-2009-RC005002", "Totale redditi lavoro dipendente assimilati", "UPF", "", "Modelli Unico"} _
                            , {"RC", "LAVORO DIPENDENTE", "U-2009-RC009001", "Totale redditi assimilati al lavoro dipendente per i quali non spettano le deduzioni", "UPF", "", "Modelli Unico"} _
                            , {"RD", "ALLEVAMENTO", "U-2009-RD017001", "Reddito d'impresa di allevamento di spettanza dell'imprenditore", "UPF", "", "Modelli Unico"} _
                            , {"RD", "ALLEVAMENTO", "5-2009-RD016001", "Reddito d'impresa di allevamento di spettanza dell'imprenditore", "U50", "", "Modelli Unico"} _
                            , {"RD", "ALLEVAMENTO", "8-2009-RD016001", "Reddito d'impresa di allevamento di spettanza dell'imprenditore", "U61", "", "Modelli Unico"} _
                            , {"RE", "LAVORO AUTONOMO", "U-2009-RE023001", "Reddito (o perdita)", "UPF", "", "Modelli Unico"} _
                            , {"RE", "LAVORO AUTONOMO", "5-2009-RE021001", "Reddito (o perdita)", "U50", "", "Modelli Unico"} _
                            , {"RE", "LAVORO AUTONOMO", "8-2009-RE023001", "Reddito (o perdita)", "U61", "", "Modelli Unico"} _
                            , {"RE", "LAVORO AUTONOMO", "U-2009-RE025001", "Totale reddito di lavoro autonomo", "UPF", "", "Modelli Unico"} _
                            , {"RF", "REDDITO DI IMPRESA CONTABILITA' ORDINARIA", "U-2009-RF051001", "Reddito d'impresa di di spettanza dell'imprenditore", "UPF", "", "Modelli Unico"} _
                            , {"RF", "REDDITO DI IMPRESA CONTABILITA' ORDINARIA", "5-2009-RF055002", "Reddito d'impresa di di spettanza dell'imprenditore", "U50", "", "Modelli Unico"} _
                            , {"RF", "REDDITO DI IMPRESA CONTABILITA' ORDINARIA", "8-2009-RF051001", "Reddito d'impresa di di spettanza dell'imprenditore", "U61", "", "Modelli Unico"} _
                            , {"RF", "REDDITO DI IMPRESA CONTABILITA' ORDINARIA", "6-2009-RF061001", "Reddito d'impresa di di spettanza dell'imprenditore", "U60", "Reddito", "Modelli Unico"} _
                            , {"RF", "REDDITO DI IMPRESA CONTABILITA' ORDINARIA", "6-2009-RF062001", "Reddito d'impresa di di spettanza dell'imprenditore", "U60", "Perdita", "Modelli Unico"} _
                            , {"RF", "REDDITO DI IMPRESA CONTABILITA' ORDINARIA", "6-2009-RF063003", "Reddito d'impresa di di spettanza dell'imprenditore", "U60", "Reddito o Perdita del trust misto", "Modelli Unico"} _
                            , {"RF", "REDDITO DI IMPRESA CONTABILITA' ORDINARIA", "6-2009-RF073002", "Reddito d'impresa di di spettanza dell'imprenditore", "U60", "Reddito delle società sportive dilettantistiche", "Modelli Unico"} _
                            , {"RF", "REDDITO DI IMPRESA CONTABILITA' ORDINARIA", "8-2009-RF010001", "Reddito d'impresa di di spettanza dell'imprenditore", "U61", "Enti a contabilità pubblica", "Modelli Unico"} _
                            , {"RG", "REDDITO DI IMPRESA CONTABILITA' SEMPLIFICATA", "U-2009-RG034001", "Reddito d'impresa (o perdita) di spettanza dell'imprenditore", "UPF", "", "Modelli Unico"} _
                            , {"RG", "REDDITO DI IMPRESA CONTABILITA' SEMPLIFICATA", "5-2009-RG030002", "Reddito d'impresa (o perdita) di spettanza dell'imprenditore", "U50", "", "Modelli Unico"} _
                            , {"RG", "REDDITO DI IMPRESA CONTABILITA' SEMPLIFICATA", "8-2009-RG032001", "Reddito d'impresa (o perdita) di spettanza dell'imprenditore", "U61", "", "Modelli Unico"} _
                            , {"RH", "PARTECIPAZIONE", "U-2009-RH014002", "Totale reddito (o perdita) di partecipazione in società esercenti attività d'impresa", "UPF", "", "Modelli Unico"} _
                            , {"RH", "PARTECIPAZIONE", "5-2009-RH014002", "Totale reddito (o perdita) di partecipazione in società esercenti attività d'impresa", "U50", "", "Modelli Unico"} _
                            , {"RH", "PARTECIPAZIONE", "U-2009-RH017001", "Totale reddito (o perdita) di partecipazione in associazioni tra artisti e professionisti", "UPF", "", "Modelli Unico"} _
                            , {"RH", "PARTECIPAZIONE", "5-2009-RH015001", "Totale reddito (o perdita) di partecipazione in associazioni tra artisti e professionisti", "U50", "", "Modelli Unico"} _
                            , {"RH", "PARTECIPAZIONE", "U-2009-RH018001", "Totale reddito di partecipazione in società semplici", "UPF", "", "Modelli Unico"} _
                            , {"RH", "PARTECIPAZIONE", "5-2009-RH016001", "Totale reddito di partecipazione in società semplici", "U50", "", "Modelli Unico"} _
                            , {"RH", "PARTECIPAZIONE", "8-2009-RH016001", "Totale reddito (o perdita) di partecipazione", "U61", "", "Modelli Unico"} _
                            , {"RL", "DIVERSI", "U-2009-RL003002", "Redditi di capitale - totale", "UPF", "", "Modelli Unico"} _
                            , {"RL", "DIVERSI", "5-2009-RL003002", "Redditi di capitale - totale", "U50", "", "Modelli Unico"} _
                            , {"RL", "DIVERSI", "8-2009-RL003002", "Redditi di capitale - totale", "U61", "", "Modelli Unico"} _
                            , {"RL", "DIVERSI", "U-2009-RL019001", "Redditi diversi - reddito netto", "UPF", "", "Modelli Unico"} _
                            , {"RL", "DIVERSI", "5-2009-RL012001", "Redditi diversi - reddito netto", "U50", "", "Modelli Unico"} _
                            , {"RL", "DIVERSI", "8-2009-RL021001", "Redditi diversi - reddito netto", "U61", "", "Modelli Unico"} _
                            , {"RL", "DIVERSI", "U-2009-RL022002", "Attività sportive dilettantistiche - reddito imponibile", "UPF", "", "Modelli Unico"} _
                            , {"RL", "DIVERSI", "U-2009-RL030001", "Altri redditi di lavoro autonomo - totale netto compensi, proventi e redditi", "UPF", "", "Modelli Unico"} _
                            , {"RM", "TASSAZIONE SEPARATA", "U-2009-RM015001", "Redditi a tassazione separata - tassazione ordinaria", "UPF", "", "Modelli Unico"} _
                            , {"CM", "REDDITO DEI SOGGETTI CON REGIME DEI MINIMI (Legge finanziaria 2008)", "U-2009-CM006001", "Reddito lordo o perdita", "UPF", "", "Modelli Unico"} _
                            , {"CM", "REDDITO DEI SOGGETTI CON REGIME DEI MINIMI (Legge finanziaria 2008)", "U-2009-CM008001", "Reddito netto", "UPF", "", "Modelli Unico"} _
                            , {"CM", "REDDITO DEI SOGGETTI CON REGIME DEI MINIMI (Legge finanziaria 2008)", "U-2009-CM010001", "Reddito al netto delle perdite soggetto ad imposta sostitutiva", "UPF", "", "Modelli Unico"} _
                            , {"RN", "", "U-2009-RN004001", "Reddito imponiile", "UPF", "", "Modelli Unico"} _
                            , {"RN", "", "6-2009-RN006002", "Reddito imponiile", "U60", "", "Modelli Unico"} _
                            , {"RN", "", "8-2009-RN016001", "Reddito imponiile", "U61", "", "Modelli Unico"} _
                            , {"RN", "", "U-2009-RN027001", "Imposta netta", "UPF", "", "Modelli Unico"} _
                            , {"RN", "", "6-2009-RN011001", "Imposta netta", "U60", "", "Modelli Unico"} _
                            , {"RN", "", "8-2009-RN021001", "Imposta netta", "U61", "", "Modelli Unico"} _
                            , {"RN", "", "5-2009-RN007001", "Plusvalenze", "U50", "", "Modelli Unico"} _
                            , {"RN", "", "5-2009-RN010001", "Riserve costituite prima della trasformazione (art.170, comma 4)", "U50", "", "Modelli Unico"} _
                            , {"RN", "", "5-2009-RN011001", "Redditi soggetti a tassazione separata", "U50", "", "Modelli Unico"} _
                            , {"RN", "", "8-2009-RN011001", "Redditi derivanti dalla cessione di partecipazione", "U61", "", "Modelli Unico"} _
                            , {"RN", "", "8-2009-RN012001", "Rimborso di oneri dedotti in precedenti esercizi", "U61", "", "Modelli Unico"} _
                            , {"RV", "ADDIZIONALE COMUNALE ALL'IRPEF", "U-2009-RV001001", "Reddito imponibile", "UPF", "", "Modelli Unico"} _
                            , {"RV", "ADDIZIONALE COMUNALE ALL'IRPEF", "U-2009-RV010001", "Addizionale comunale all'Irpef dovuta - casella esenzione", "UPF", "", "Modelli Unico"} _
                            , {"RV", "ADDIZIONALE COMUNALE ALL'IRPEF", "U-2009-RV010002", "Addizionale comunale all'Irpef dovuta - importo", "UPF", "", "Modelli Unico"} _
                            , {"TN", "IMPUTAZIONE DEL REDDITO E DELLE PERDITE PER TRASPARENZA", "6-2009-TN004002", "Reddito imponibile", "U60", "", "Modelli Unico"} _
                            , {"GN", "DETERMINAZIONE DEL REDDITO COMPLESSIVO AI FINI DEL CONSOLIDATO", "6-2009-GN006002", "Reddito complessivo netto", "U60", "", "Modelli Unico"} _
                            , {"GC", "DETERMINAZIONE DEL REDDITO COMPLESSIVO IN PRESENZA DI OPERAZIONI STRAORDINARIE", "6-2009-GC006002", "Reddito complessivo netto", "U60", "", "Modelli Unico"} _
                            , {"PN", "IMPUTAZIONE DEL REDDITO DEL TRUST", "6-2009-PN001002", "Reddito da imputare", "U60", "", "Modelli Unico"} _
                            , {"PN", "IMPUTAZIONE DEL REDDITO DEL TRUST", "6-2009-PN002001", "Perdita da imputare", "U60", "", "Modelli Unico"} _
                            , {"PN", "IMPUTAZIONE DEL REDDITO DEL TRUST", "6-2009-PN031001", "Redditi derivanti da imprese estere", "U60", "", "Modelli Unico"} _
                            , {"PN", "IMPUTAZIONE DEL REDDITO DEL TRUST", "8-2009-PN003001", "Reddito da imputare", "U61", "", "Modelli Unico"} _
                            , {"PN", "IMPUTAZIONE DEL REDDITO DEL TRUST", "8-2009-PN004001", "Perdita da imputare", "U61", "", "Modelli Unico"} _
                            , {"PN", "IMPUTAZIONE DEL REDDITO DEL TRUST", "8-2009-PN031001", "Redditi derivanti da imprese estere", "U61", "", "Modelli Unico"} _
                            , {"A", "TOTALE REDDITI DEI TERRENI", "3-2009-PL001001", "Totale reddito dominicale", "", "Dichiarante", "Modello 730"} _
                            , {"A", "TOTALE REDDITI DEI TERRENI", "3-2009-PL001002", "Totale reddito dominicale", "", "Coniuge", "Modello 730"} _
                            , {"A", "TOTALE REDDITI DEI TERRENI", "3-2009-PL002001", "Totale reddito agrario", "", "Dichiarante", "Modello 730"} _
                            , {"A", "TOTALE REDDITI DEI TERRENI", "3-2009-PL002002", "Totale reddito agrario", "", "Coniuge", "Modello 730"} _
                            , {"B", "TOTALE REDDITI DEI FABBRICATI", "3-2009-PL003001", "Totale reddito fabbricati", "", "Dichiarante", "Modello 730"} _
                            , {"B", "TOTALE REDDITI DEI FABBRICATI", "3-2009-PL003002", "Totale reddito fabbricati", "", "Coniuge", "Modello 730"} _
                            , {"C", "TOTALE REDDITI DA LAVORO DIPENDENTE E ASSIMILATI", "3-2009-PL004001", "Totale reddito di lavoro dipendente e assimilati", "", "Dichiarante", "Modello 730"} _
                            , {"C", "TOTALE REDDITI DA LAVORO DIPENDENTE E ASSIMILATI", "3-2009-PL004002", "Totale reddito di lavoro dipendente e assimilati", "", "Coniuge", "Modello 730"} _
                            , {"D", "ALTRI REDDITI", "3-2009-PL005001", "Totale altri redditi (utili, altri redditi di capitale, compensi di lavoro autonomo e redditi diversi)", "", "Dichiarante", "Modello 730"} _
                            , {"D", "ALTRI REDDITI", "3-2009-PL005002", "Totale altri redditi (utili, altri redditi di capitale, compensi di lavoro autonomo e redditi diversi)", "", "Coniuge", "Modello 730"} _
                            , {"F", "SEZ. VI - SOGLIA DI ESENZIONE ADDIZIONALE COMUNALE", "3-2009-FD007001", "Soglia esenzione addizionale comunale 2009", "", "Dichiarante", "Modello 730"} _
                            , {"F", "SEZ. VI - SOGLIA DI ESENZIONE ADDIZIONALE COMUNALE", "3-2009-FC007002", "Soglia esenzione addizionale comunale 2009", "", "Coniuge", "Modello 730"} _
                            , {"F", "SEZ. VI - SOGLIA DI ESENZIONE ADDIZIONALE COMUNALE", "3-2009-FD008001", "Soglia esenzione addizionale comunale 2010", "", "Dichiarante", "Modello 730"} _
                            , {"F", "SEZ. VI - SOGLIA DI ESENZIONE ADDIZIONALE COMUNALE", "3-2009-FC008002", "Soglia esenzione addizionale comunale 2010", "", "Coniuge", "Modello 730"} _
                            , {"", "CALCOLO DELL'IRPEF", "3-2009-PL014001", "Reddito imponibile", "", "Dichiarante", "Modello 730"} _
                            , {"", "CALCOLO DELL'IRPEF", "3-2009-PL014002", "Reddito imponibile", "", "Coniuge", "Modello 730"} _
                            , {"", "CALCOLO DELL'IRPEF", "3-2009-PL051001", "Imposta netta", "", "Dichiarante", "Modello 730"} _
                            , {"", "CALCOLO DELL'IRPEF", "3-2009-PL051002", "Imposta netta", "", "Coniuge", "Modello 730"} _
                            , {"", "CALCOLO DELL'ADDIZIONALE COMUNALE ALL'IRPEF", "3-2009-PL071001", "Reddito imponibile", "", "Dichiarante", "Modello 730"} _
                            , {"", "CALCOLO DELL'ADDIZIONALE COMUNALE ALL'IRPEF", "3-2009-PL071002", "Reddito imponibile", "", "Coniuge", "Modello 730"} _
                            , {"", "CALCOLO DELL'ADDIZIONALE COMUNALE ALL'IRPEF", "3-2009-PL075001", "Addizionale comunale all'IRPEF dovuta", "", "Dichiarante", "Modello 730"} _
                            , {"", "CALCOLO DELL'ADDIZIONALE COMUNALE ALL'IRPEF", "3-2009-PL075002", "Addizionale comunale all'IRPEF dovuta", "", "Coniuge", "Modello 730"} _
                            , {"", "CALCOLO DELL'ADDIZIONALE COMUNALE ALL'IRPEF", "3-2009-PL076001", "Addizionale comunale all'IRPEF risultante dalla certificante", "", "Dichiarante", "Modello 730"} _
                            , {"", "CALCOLO DELL'ADDIZIONALE COMUNALE ALL'IRPEF", "3-2009-PL076002", "Addizionale comunale all'IRPEF risultante dalla certificante", "", "Coniuge", "Modello 730"} _
                            , {"", "CALCOLO DELL'ADDIZIONALE COMUNALE ALL'IRPEF", "3-2009-PL077001", "Eccedenza dell'addizionale comunale all'IRPEF risultante dalla precedente dichiarazione", "", "Dichiarante", "Modello 730"} _
                            , {"", "CALCOLO DELL'ADDIZIONALE COMUNALE ALL'IRPEF", "3-2009-PL077002", "Eccedenza dell'addizionale comunale all'IRPEF risultante dalla precedente dichiarazione", "", "Coniuge", "Modello 730"} _
                            , {"", "CALCOLO DELL'ADDIZIONALE COMUNALE ALL'IRPEF", "3-2009-PL078001", "Acconto addizionale comunale all'IRPEF per il 2010", "", "Dichiarante", "Modello 730"} _
                            , {"", "CALCOLO DELL'ADDIZIONALE COMUNALE ALL'IRPEF", "3-2009-PL078002", "Acconto addizionale comunale all'IRPEF per il 2010", "", "Coniuge", "Modello 730"} _
                            , {"", "CALCOLO DELL'ADDIZIONALE COMUNALE ALL'IRPEF", "3-2009-PL079001", "Acconto per l'addizionale comunale 2010 risultante dalla certificazione", "", "Dichiarante", "Modello 730"} _
                            , {"", "CALCOLO DELL'ADDIZIONALE COMUNALE ALL'IRPEF", "3-2009-PL079002", "Acconto per l'addizionale comunale 2010 risultante dalla certificazione", "", "Coniuge", "Modello 730"} _
                            , {"", "DESCRIZIONE DEI REDDITI DICHIARATI", "S-2009-DA000000", "Progressivo comunicazione (individua il percettore delle somme nella dichiarazione) ", "", "convenzionale", "Modello 770/S"} _
                            , {"", "DESCRIZIONE DEI REDDITI DICHIARATI", "S-2009-DA001010", "Categorie particolari", "", "", "Modello 770/S"} _
                            , {"", "DESCRIZIONE DEI REDDITI DICHIARATI", "S-2009-DA001011", "Eventi eccezionali", "", "", "Modello 770/S"} _
                            , {"", "DATI FISCALI", "S-2009-DB001001", "Redditi per i quali è possibile fruire della deduzione di cui all'art.13 c.1,2,3,4 del TUIR", "", "", "Modello 770/S"} _
                            , {"", "DATI FISCALI", "S-2009-DB001002", "Redditi per i quali è possibile fruire della sola deduzione di cui all'art.13 c.5 del TUIR", "", "", "Modello 770/S"} _
                            , {"", "DATI FISCALI", "S-2009-DB001003", "Giorni per i quali spettano le deduzioni - lavoro dipendente", "", "", "Modello 770/S"} _
                            , {"", "DATI FISCALI", "S-2009-DB001004", "Giorni per i quali spettano le deduzioni - pensione", "", "", "Modello 770/S"} _
                            , {"", "DATI FISCALI", "S-2009-DB001005", "Ritenute IRPEF", "", "", "Modello 770/S"} _
                            , {"", "DATI FISCALI", "S-2009-DB001009", "Addizionale comunale all'IRPEF - saldo 2008", "", "", "Modello 770/S"} _
                            , {"", "DATI FISCALI", "S-2009-DB001010", "Addizionale comunale all'IRPEF - acconto 2009", "", "", "Modello 770/S"} _
                            , {"", "DATI FISCALI", "S-2009-DB001011", "Addizionale comunale all'IRPEF - saldo 2009", "", "", "Modello 770/S"} _
                            , {"", "DATI FISCALI", "S-2009-DB001012", "Addizionale comunale all'IRPEF - rapporti cessati 2009", "", "", "Modello 770/S"} _
                            , {"", "DATI FISCALI", "S-2009-DB001013", "Addizionale comunale all'IRPEF - acconto 2010", "", "", "Modello 770/S"} _
                            , {"", "DATI FISCALI", "S-2009-DB001017", "Addizionale comunale all'IRPEF sospesa - acconto 2010", "", "", "Modello 770/S"} _
                            , {"", "DATI FISCALI", "S-2009-DB001018", "Addizionale comunale all'IRPEF sospesa - saldo 2010", "", "", "Modello 770/S"} _
                            , {"", "DATI FISCALI", "S-2009-DB001019", "Addizionale comunale all'IRPEF sospesa - su trattenute 2009 a saldo", "", "", "Modello 770/S"} _
                            , {"", "DATI FISCALI", "S-2009-DB001020", "Addizionale comunale all'IRPEF sospesa - su trattenute 2009 in acconto", "", "", "Modello 770/S"} _
                            , {"", "DATI FISCALI", "S-2009-DB001024", "Acconto addizionale comunale all'IRPEF", "", "", "Modello 770/S"} _
                            , {"", "DATI FISCALI", "S-2009-DB001025", "Acconto addizionale comunale all'IRPEF sospeso", "", "", "Modello 770/S"} _
                            , {"", "DATI FISCALI", "S-2009-DB001030", "Credito di addizionale comunale all'IRPEF non rimborsato", "", "", "Modello 770/S"} _
                            , {"", "DATI FISCALI", "S-2009-DB001040", "Detrazioni per oneri", "", "", "Modello 770/S"} _
                            , {"", "DATI FISCALI", "S-2009-DB001058", "Totali oneri sostenuti esclusi dai redditi indicati nei punti 1 e 2", "", "", "Modello 770/S"} _
                            , {"", "DATI FISCALI", "S-2009-DB001059", "Totali oneri per i quali è prevista la detrazione d'imposta", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB001078", "Reddito conguagliato 1", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB002078", "Reddito conguagliato 2", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB003078", "Reddito conguagliato 3", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB004078", "Reddito conguagliato 4", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB005078", "Reddito conguagliato 5", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB006078", "Reddito conguagliato 6", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB007078", "Reddito conguagliato 7", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB008078", "Reddito conguagliato 8", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB009078", "Reddito conguagliato 9", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB010078", "Reddito conguagliato 10", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB011078", "Reddito conguagliato 11", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB012078", "Reddito conguagliato 12", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB013078", "Reddito conguagliato 13", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB014078", "Reddito conguagliato 14", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB015078", "Reddito conguagliato 15 ", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB016078", "Reddito conguagliato 16", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB017078", "Reddito conguagliato 17", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB018078", "Reddito conguagliato 18", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB019078", "Reddito conguagliato 19", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB001079", "Straordinario conguagliato 1", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB002079", "Straordinario conguagliato 2", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB003079", "Straordinario conguagliato 3", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB004079", "Straordinario conguagliato 4", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB005079", "Straordinario conguagliato 5", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB006079", "Straordinario conguagliato 6", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB007079", "Straordinario conguagliato 7", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB008079", "Straordinario conguagliato 8", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB009079", "Straordinario conguagliato 9", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB010079", "Straordinario conguagliato 10", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB011079", "Straordinario conguagliato 11", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB012079", "Straordinario conguagliato 12", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB013079", "Straordinario conguagliato 13", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB014079", "Straordinario conguagliato 14", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB015079", "Straordinario conguagliato 15 ", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB016079", "Straordinario conguagliato 16", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB017079", "Straordinario conguagliato 17", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB018079", "Straordinario conguagliato 18", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB019079", "Straordinario conguagliato 19", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB001080", "Ritenute 1", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB002080", "Ritenute 2", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB003080", "Ritenute 3", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB004080", "Ritenute 4", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB005080", "Ritenute 5", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB006080", "Ritenute 6", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB007080", "Ritenute 7", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB008080", "Ritenute 8", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB009080", "Ritenute 9", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB010080", "Ritenute 10", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB011080", "Ritenute 11", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB012080", "Ritenute 12", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB013080", "Ritenute 13", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB014080", "Ritenute 14", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB015080", "Ritenute 15 ", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB016080", "Ritenute 16", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB017080", "Ritenute 17", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB018080", "Ritenute 18", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB019080", "Ritenute 19", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB001086", "Addizionale comunale acconto 2009 1", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB002086", "Addizionale comunale acconto 2009 2", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB003086", "Addizionale comunale acconto 2009 3", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB004086", "Addizionale comunale acconto 2009 4", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB005086", "Addizionale comunale acconto 2009 5", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB006086", "Addizionale comunale acconto 2009 6", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB007086", "Addizionale comunale acconto 2009 7", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB008086", "Addizionale comunale acconto 2009 8", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB009086", "Addizionale comunale acconto 2009 9", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB010086", "Addizionale comunale acconto 2009 10", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB011086", "Addizionale comunale acconto 2009 11", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB012086", "Addizionale comunale acconto 2009 12", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB013086", "Addizionale comunale acconto 2009 13", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB014086", "Addizionale comunale acconto 2009 14", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB015086", "Addizionale comunale acconto 2009 15 ", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB016086", "Addizionale comunale acconto 2009 16", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB017086", "Addizionale comunale acconto 2009 17", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB018086", "Addizionale comunale acconto 2009 18", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB019086", "Addizionale comunale acconto 2009 19", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB001087", "Addizionale comunale saldo 2009 1", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB002087", "Addizionale comunale saldo 2009 2", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB003087", "Addizionale comunale saldo 2009 3", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB004087", "Addizionale comunale saldo 2009 4", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB005087", "Addizionale comunale saldo 2009 5", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB006087", "Addizionale comunale saldo 2009 6", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB007087", "Addizionale comunale saldo 2009 7", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB008087", "Addizionale comunale saldo 2009 8", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB009087", "Addizionale comunale saldo 2009 9", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB010087", "Addizionale comunale saldo 2009 10", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB011087", "Addizionale comunale saldo 2009 11", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB012087", "Addizionale comunale saldo 2009 12", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB013087", "Addizionale comunale saldo 2009 13", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB014087", "Addizionale comunale saldo 2009 14", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB015087", "Addizionale comunale saldo 2009 15 ", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB016087", "Addizionale comunale saldo 2009 16", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB017087", "Addizionale comunale saldo 2009 17", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB018087", "Addizionale comunale saldo 2009 18", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB019087", "Addizionale comunale saldo 2009 19", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB001088", "Addizionale comunale saldo sospesa 1", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB002088", "Addizionale comunale saldo sospesa 2", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB003088", "Addizionale comunale saldo sospesa 3", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB004088", "Addizionale comunale saldo sospesa 4", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB005088", "Addizionale comunale saldo sospesa 5", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB006088", "Addizionale comunale saldo sospesa 6", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB007088", "Addizionale comunale saldo sospesa 7", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB008088", "Addizionale comunale saldo sospesa 8", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB009088", "Addizionale comunale saldo sospesa 9", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB010088", "Addizionale comunale saldo sospesa 10", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB011088", "Addizionale comunale saldo sospesa 11", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB012088", "Addizionale comunale saldo sospesa 12", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB013088", "Addizionale comunale saldo sospesa 13", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB014088", "Addizionale comunale saldo sospesa 14", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB015088", "Addizionale comunale saldo sospesa 15 ", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB016088", "Addizionale comunale saldo sospesa 16", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB017088", "Addizionale comunale saldo sospesa 17", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB018088", "Addizionale comunale saldo sospesa 18", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB019088", "Addizionale comunale saldo sospesa 19", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB001089", "Addizionale comunale in acconto sospesa 1", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB002089", "Addizionale comunale in acconto sospesa 2", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB003089", "Addizionale comunale in acconto sospesa 3", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB004089", "Addizionale comunale in acconto sospesa 4", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB005089", "Addizionale comunale in acconto sospesa 5", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB006089", "Addizionale comunale in acconto sospesa 6", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB007089", "Addizionale comunale in acconto sospesa 7", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB008089", "Addizionale comunale in acconto sospesa 8", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB009089", "Addizionale comunale in acconto sospesa 9", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB010089", "Addizionale comunale in acconto sospesa 10", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB011089", "Addizionale comunale in acconto sospesa 11", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB012089", "Addizionale comunale in acconto sospesa 12", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB013089", "Addizionale comunale in acconto sospesa 13", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB014089", "Addizionale comunale in acconto sospesa 14", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB015089", "Addizionale comunale in acconto sospesa 15 ", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB016089", "Addizionale comunale in acconto sospesa 16", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB017089", "Addizionale comunale in acconto sospesa 17", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB018089", "Addizionale comunale in acconto sospesa 18", "", "", "Modello 770/S"} _
                            , {"", "DATI RELATIVI AI CONGUAGLI", "S-2009-DB019089", "Addizionale comunale in acconto sospesa 19", "", "", "Modello 770/S"} _
                        }
        ' Length of a two-dimensional array counts every cell, so dividing by the seven columns
        ' gives the row count. For example, 10 rows are 70 cells, 70 / 7 - 1 = 9, and the loop
        ' runs 0 to 9. The array literal is rectangular, so Length is always an exact multiple of
        ' 7 and the division leaves no fraction.
        For i As Integer = 0 To dati.Length / 7 - 1
            ' Values are placed by index, in the same order as the column list, and each one goes
            ' through DB.fStr before being joined into the statement. Nothing here checks whether
            ' a code is already in Quadri, so a second run sends the same inserts again.
            DB.ExecQry(" INSERT INTO Quadri(Quadro                ,DescrizioneQuadro                 ,CodiceQuadro                      ,Descrizione                       ,Modello                           ,Altro                             ,DescrizioneModello)  VALUES(" & DB.fStr(dati(i, 0)) & "," & DB.fStr(dati(i, 1)) & "," & DB.fStr(dati(i, 2)) & "," & DB.fStr(dati(i, 3)) & "," & DB.fStr(dati(i, 4)) & "," & DB.fStr(dati(i, 5)) & "," & DB.fStr(dati(i, 6)) & ") ")
        Next
        ' The column is widened before the updates and inserts below, which write descriptions up
        ' to 62 characters long. Moving this statement after them would have those statements run
        ' against the column's old width. The backticks quote the column name for the Access SQL
        ' used throughout this form.
        DB.ExecQry("ALTER TABLE Filtri ALTER COLUMN `Descrizione` VARCHAR(100) ")

        ' IDs 1, 2, 3, 7 and 9 are relabelled as the declarant's filters because IDs 10 to 14
        ' below add the spouse's counterpart of each. The pairs are 1 with 10, 2 with 11, 3 with
        ' 12, 7 with 13 and 9 with 14, as the paired 001/002 codes in Relazioni show. Filters 4,
        ' 5, 6 and 8 are not touched.
        DB.ExecQry("UPDATE Filtri SET Descrizione='Reddito dominicale dichiarante' WHERE IDFiltro=1")
        ' Relazioni gives filter 2 eight rows: four codes, each under its model code and under the
        ' empty code. The codes are 3-2009-PL002001 for Modello 730 and one Totale reddito agrario
        ' imponibile code per Unico model: RA052010 under 8 and under 5, and RA011010 under U.
        ' Only the 730 link is the declarant's share, because only the 730 rows split Dichiarante
        ' and Coniuge. The Unico links stay on filter 2 after the relabel.
        DB.ExecQry("UPDATE Filtri SET Descrizione='Reddito agrario dichiarante' WHERE IDFiltro=2")
        ' Filter 3 has the same shape as filter 2. It gets PL003001 under model code 3 plus one
        ' Totale imponibile fabbricati code per Unico model: RB035009 under 8, RB011008 under U
        ' and RB035008 under 5. Each appears twice, which gives eight rows. Its spouse
        ' counterpart, filter 12, gets only the two PL003002 rows.
        DB.ExecQry("UPDATE Filtri SET Descrizione='Reddito fabbricati dichiarante' WHERE IDFiltro=3")
        ' Filter 7 reaches fewer models than filters 1 to 3. Relazioni links it to PL071001, the
        ' 730 Reddito imponibile in the CALCOLO DELL'ADDIZIONALE COMUNALE section. It also links
        ' it to U-2009-RV001001, the RV Reddito imponibile of the UPF model. Each code appears
        ' under its model code and under the empty code, so there are four rows in all. No U50,
        ' U60 or U61 code is linked to it.
        DB.ExecQry("UPDATE Filtri SET Descrizione='Reddito imponibile addizionale totale dichiarante' WHERE IDFiltro=7")
        ' Filter 9 has the most links of any filter. Relazioni ties it to PL014001 under 3,
        ' S-2009-DB001001 under S, RN016001 under 8, RN004001 under U and RN006002 under 6. Each
        ' appears twice, giving ten rows across five model codes. Of the model codes used in
        ' Relazioni, only 5 has no link to this filter.
        DB.ExecQry("UPDATE Filtri SET Descrizione='Reddito imponibile totale dichiarante' WHERE IDFiltro=9")
        ' Filter IDs are written literally rather than generated, because Relazioni below refers
        ' to them by these numbers. A change to an ID here needs the same change there. Nothing
        ' here checks whether an ID is already present before inserting it.
        DB.ExecQry("INSERT INTO Filtri(IDFiltro,Descrizione) VALUES (10,'Reddito dominicale coniuge')")
        ' Filter 11 gets exactly two Relazioni rows, both on 3-2009-PL002002: one under model code
        ' 3 and one under the empty code. The Unico codes for Totale reddito agrario imponibile
        ' are linked only to filter 2, so this spouse filter reaches Modello 730 codes alone.
        DB.ExecQry("INSERT INTO Filtri(IDFiltro,Descrizione) VALUES (11,'Reddito agrario coniuge')")
        ' Filter 12 is linked only to 3-2009-PL003002, the Coniuge row of Totale reddito
        ' fabbricati, once under 3 and once under the empty code. The Quadri row it points at is
        ' inserted by the loop above, where its Altro value is Coniuge and its code ends in 002.
        DB.ExecQry("INSERT INTO Filtri(IDFiltro,Descrizione) VALUES (12,'Reddito fabbricati coniuge')")
        ' Filter 13 pairs with 3-2009-PL071002, the spouse's Reddito imponibile in the CALCOLO
        ' DELL'ADDIZIONALE COMUNALE section. It has no link to U-2009-RV001001, which stays on
        ' filter 7 alone.
        DB.ExecQry("INSERT INTO Filtri(IDFiltro,Descrizione) VALUES (13,'Reddito imponibile addizionale totale coniuge')")
        ' Filter 14 is linked only to 3-2009-PL014002, the spouse's Reddito imponibile in CALCOLO
        ' DELL'IRPEF. The UPF, U60, U61 and 770/S taxable-income codes all stay on filter 9.
        DB.ExecQry("INSERT INTO Filtri(IDFiltro,Descrizione) VALUES (14,'Reddito imponibile totale coniuge')")
        ' Filters 15 to 18 are the exemption thresholds, by year and person. 15 and 16 are the
        ' declarant's 2009 and 2010 thresholds, 17 and 18 the spouse's, and Relazioni links each
        ' to the matching FD or FC code.
        DB.ExecQry("INSERT INTO Filtri(IDFiltro,Descrizione) VALUES (15,'Soglia di esenzione addizionale comunale 2009 dichiarante')")
        ' Filter 16 is the declarant's 2010 threshold and goes with 3-2009-FD008001. In the Quadri
        ' rows the FD codes carry Altro Dichiarante and the FC codes Coniuge. The digit group 007
        ' goes with the 2009 threshold and 008 with 2010, so this filter takes FD with 008.
        DB.ExecQry("INSERT INTO Filtri(IDFiltro,Descrizione) VALUES (16,'Soglia di esenzione addizionale comunale 2010 dichiarante')")
        ' Filter 17 is the spouse's 2009 threshold and goes with 3-2009-FC007002: the FC prefix,
        ' 007 and the 002 suffix. Relazioni lists it right after filter 15, which is linked to
        ' FD007001. So the 2009 pair is 15 and 17, not 15 and 16.
        DB.ExecQry("INSERT INTO Filtri(IDFiltro,Descrizione) VALUES (17,'Soglia di esenzione addizionale comunale 2009 coniuge')")
        ' Filter 18, the spouse's 2010 threshold, closes the set with 3-2009-FC008002. Like 15 to
        ' 17, it has two Relazioni rows, under model code 3 and under the empty code. None of the
        ' four threshold filters has a Unico link, because only the Modello 730 rows in Quadri
        ' carry F codes.
        DB.ExecQry("INSERT INTO Filtri(IDFiltro,Descrizione) VALUES (18,'Soglia di esenzione addizionale comunale 2010 coniuge')")
        ' Filters 19 to 21 are linked only to the three CM codes of the UPF model (CM006001,
        ' CM008001 and CM010001), once under model code U and once under the empty model code.
        DB.ExecQry("INSERT INTO Filtri(IDFiltro,Descrizione) VALUES (19,'Reddito Lordo o perdita')")
        ' Filter 20 maps to U-2009-CM008001. The Quadri rows above hold CM codes only for UPF,
        ' which is why no other model code appears in this filter's two Relazioni rows.
        DB.ExecQry("INSERT INTO Filtri(IDFiltro,Descrizione) VALUES (20,'Reddito netto')")
        ' Filter 21 maps to U-2009-CM010001, the third CM code. Its text is close to that Quadri
        ' row's Descrizione but not identical. That causes no conflict, because the shown code
        ' links the two tables only by ID and code in CodiciQuadriFiltriModello, never by their
        ' text.
        DB.ExecQry("INSERT INTO Filtri(IDFiltro,Descrizione) VALUES (21,'Reddito al netto delle perdite soggette ad imposta sostitutiva')")


        '''''''''''''''''''''''''''''''''''''''''''''''''''
        'CREAZIONE RELAZIONI TRA FILTRI E QUADRI
        '''''''''''''''''''''''''''''''''''''''''''''''''''
        Dim Relazioni(,) As Object = {{"3", "2", "3-2009-PL002001"} _
                                      , {"3", "11", "3-2009-PL002002"} _
                                      , {"3", "1", "3-2009-PL001001"} _
                                      , {"3", "10", "3-2009-PL001002"} _
                                      , {"3", "3", "3-2009-PL003001"} _
                                      , {"3", "12", "3-2009-PL003002"} _
                                      , {"3", "7", "3-2009-PL071001"} _
                                      , {"3", "13", "3-2009-PL071002"} _
                                      , {"3", "9", "3-2009-PL014001"} _
                                      , {"3", "14", "3-2009-PL014002"} _
                                      , {"3", "15", "3-2009-FD007001"} _
                                      , {"3", "17", "3-2009-FC007002"} _
                                      , {"3", "16", "3-2009-FD008001"} _
                                      , {"3", "18", "3-2009-FC008002"} _
                                      , {"", "2", "3-2009-PL002001"} _
                                      , {"", "11", "3-2009-PL002002"} _
                                      , {"", "1", "3-2009-PL001001"} _
                                      , {"", "10", "3-2009-PL001002"} _
                                      , {"", "3", "3-2009-PL003001"} _
                                      , {"", "12", "3-2009-PL003002"} _
                                      , {"", "7", "3-2009-PL071001"} _
                                      , {"", "13", "3-2009-PL071002"} _
                                      , {"", "9", "3-2009-PL014001"} _
                                      , {"", "14", "3-2009-PL014002"} _
                                      , {"", "15", "3-2009-FD007001"} _
                                      , {"", "17", "3-2009-FC007002"} _
                                      , {"", "16", "3-2009-FD008001"} _
                                      , {"", "18", "3-2009-FC008002"} _
                                      , {"S", "9", "S-2009-DB001001"} _
                                      , {"", "9", "S-2009-DB001001"} _
                                      , {"8", "2", "8-2009-RA052010"} _
                                      , {"8", "1", "8-2009-RA052009"} _
                                      , {"8", "3", "8-2009-RB035009"} _
                                      , {"8", "9", "8-2009-RN016001"} _
                                      , {"", "2", "8-2009-RA052010"} _
                                      , {"", "1", "8-2009-RA052009"} _
                                      , {"", "3", "8-2009-RB035009"} _
                                      , {"", "9", "8-2009-RN016001"} _
                                      , {"U", "2", "U-2009-RA011010"} _
                                      , {"U", "1", "U-2009-RA011009"} _
                                      , {"U", "3", "U-2009-RB011008"} _
                                      , {"U", "19", "U-2009-CM006001"} _
                                      , {"U", "20", "U-2009-CM008001"} _
                                      , {"U", "21", "U-2009-CM010001"} _
                                      , {"U", "7", "U-2009-RV001001"} _
                                      , {"U", "9", "U-2009-RN004001"} _
                                      , {"", "2", "U-2009-RA011010"} _
                                      , {"", "1", "U-2009-RA011009"} _
                                      , {"", "3", "U-2009-RB011008"} _
                                      , {"", "19", "U-2009-CM006001"} _
                                      , {"", "20", "U-2009-CM008001"} _
                                      , {"", "21", "U-2009-CM010001"} _
                                      , {"", "7", "U-2009-RV001001"} _
                                      , {"", "9", "U-2009-RN004001"} _
                                      , {"6", "9", "6-2009-RN006002"} _
                                      , {"", "9", "6-2009-RN006002"} _
                                      , {"5", "2", "5-2009-RA052010"} _
                                      , {"5", "1", "5-2009-RA052009"} _
                                      , {"5", "3", "5-2009-RB035008"} _
                                      , {"", "2", "5-2009-RA052010"} _
                                      , {"", "1", "5-2009-RA052009"} _
                                      , {"", "3", "5-2009-RB035008"} _
        }

        ' Same row count as above, but with three columns. The 62 rows here are 186 cells, 186 / 3
        ' - 1 = 61, so the loop runs 0 to 61.
        For i As Integer = 0 To Relazioni.Length / 3 - 1
            ' The first value is either the model code, matching the first character of
            ' fCodiceQuadro, or empty. Every link appears twice, once with the model code and once
            ' with the empty value. fIDFiltro pairs with Filtri.IDFiltro, which the statements
            ' above write as unquoted numbers. That is why the middle column goes through DB.fNum
            ' while the two text columns go through DB.fStr.
            DB.ExecQry(" INSERT INTO CodiciQuadriFiltriModello(fCodiceModello                ,fIDFiltro                 ,fCodiceQuadro)  VALUES(" & DB.fStr(Relazioni(i, 0)) & "," & DB.fNum(Relazioni(i, 1)) & "," & DB.fStr(Relazioni(i, 2)) & ") ")
        Next

    End Sub

    ''' <summary>
    ''' Runs on a worker thread, so nothing here touches the form's controls. The order matters: the
    ''' new Quadri rows, filters and links are written first, then existing declarations are renamed
    ''' to the 2009 codes. If any statement throws, the exception ends this method at that point.
    ''' BackgroundWorker passes the exception to RunWorkerCompleted in e.Error, and that handler
    ''' shows its message, then sets the flag and closes the form.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' This runs synchronously on the worker thread, and the UPDATE below is built only after
        ' it returns. If any insert throws, the UPDATE is never reached, so DichiarazioniQuadri
        ' keeps its old codes. Nothing in this method wraps the two steps in a transaction, so
        ' statements that ran before a failure are not undone here.
        InserisciNuoviQuadriFiltri()
        ' The statement is assembled from three strings, each padded with spaces where it joins
        ' another. The joined text therefore keeps UPDATE, SET and WHERE apart from their
        ' neighbours. It holds no values from outside the method, only table and column names and
        ' the literals '2009' and 2009.
        Dim sql As String = "  UPDATE DichiarazioniQuadri "
        ' MID is 1-based here. The code keeps characters 1–2, gets '2009' in place of characters
        ' 3–6, and keeps everything from character 7 on. For a code such as U-2010-RA011009 that
        ' gives "U-" & "2009" & "-RA011009" = U-2009-RA011009. The layout this assumes is a
        ' one-character model prefix, a dash and a four-character year. A code with any other
        ' layout still loses whatever sits in characters 3–6. A code that already carries 2009
        ' comes out unchanged, so running this statement again changes nothing.
        sql &= " SET CodiceQuadro=MID(DichiarazioniQuadri.CodiceQuadro,1,2) & '2009' & MID(DichiarazioniQuadri.CodiceQuadro,7)  "
        ' Anno goes through CInt, so the comparison with 2009 is numeric. Every declaration from a
        ' flow of 2009 or later is rewritten, so later years also end up with '2009' in their
        ' codes. That is the year used by every code inserted into Quadri above. Rows whose
        ' declaration has no matching flow drop out of the inner join and are left alone.
        sql &= " WHERE fIDDichiarazione IN (SELECT IDDichiarazione FROM Dichiarazioni INNER JOIN Flussi ON Dichiarazioni.fIDFlusso = Flussi.IDFlusso WHERE Cint(Flussi.Anno)>=2009 )"

        ' One statement rewrites every matching row at once, with no loop in VB. Nothing reads a
        ' result from ExecQry, so the form learns nothing about how many rows were rewritten. The
        ' only feedback a user gets is the message box shown when an exception reaches
        ' RunWorkerCompleted.
        DB.ExecQry(sql)
    End Sub

    ''' <summary>
    ''' Raised once for the single RunWorkerAsync call, after DoWork has either returned or thrown.
    ''' CancelAsync is never called in this form, so e.Cancelled stays False and only e.Error
    ''' decides whether a message appears. Success and failure end the same way, with the form
    ''' closing, so this form never retries a failed update.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ' Only the exception's Message is shown, with no owner window and no caption, so inner
        ' exceptions and stack traces are not reported. MessageBox.Show blocks here until the user
        ' dismisses the box, which holds back the flag and the Close below. During that time the
        ' form stays open and its close button is still refused. On success no message appears and
        ' the form just closes.
        If e.Error IsNot Nothing Then MessageBox.Show(e.Error.Message)
        ' The flag has to be set before Close, because the FormClosing handler cancels every close
        ' while it is False. Swapping these two lines leaves the form open for good.
        puoChiudere = True
        ' Runs on the UI thread that started the worker, so closing the form here is allowed. With
        ' puoChiudere already True, FormClosing lets the close through.
        Me.Close()
    End Sub
End Class
