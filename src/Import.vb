Imports System.IO

''' <summary>
''' Loads a fixed-width declaration file into three tables. The first line is the header and goes to
''' Flussi. The last line is the trailer and updates that Flussi row. Every line in between is a
''' declaration written to Dichiarazioni, plus up to 19 value slots written to DichiarazioniQuadri.
''' CaricaFile must run before ImportaDati, because it sets NomeFile and NumeroRighe, which the
''' import loop reads.
''' </summary>
Public Class Import
    ''' <summary>
    ''' CaricaFile accepts a file only when its byte length is a positive multiple of this size, and
    ''' divides by it to get the line count. For example, a 5270-byte file gives NumeroRighe = 10,
    ''' and a 5271-byte file is rejected.
    ''' </summary>
    Public Const DIMENSIONE_RECORD As Integer = 527
    ''' <summary>
    ''' Header layout. Besides feeding the Flussi insert, CaricaFile uses every one of its fields as
    ''' an equality test to find an earlier import of the same header.
    ''' </summary>
    Dim vettRecordTestata() As InfoField
    ''' <summary>
    ''' Detail layout for header years before 2007; FlagValuta sits at position 30, so later fields
    ''' start one position further right than in the 2007 layout.
    ''' </summary>
    Dim vettRecordDettaglio() As InfoField
    ''' <summary>
    ''' Detail layout for header years of 2007 and later; it has no FlagValuta, so
    ''' CodiceFiscaleDichiarante starts at 30 instead of 31.
    ''' </summary>
    Dim vettRecordDettaglio2007_2012() As InfoField
    ''' <summary>
    ''' Describes only the first code/value slot; ImportaDati reads later slots by adding (k - 1) *
    ''' 19 to these start positions.
    ''' </summary>
    Dim vettQuadroValore() As InfoField
    Dim vettQuadroValore2007_2012() As InfoField
    ''' <summary>
    ''' Per-model field groups that fill the gap a detail line leaves between its fixed fields;
    ''' ImportaDati appends a group only when the line's TipoModello character selects it.
    ''' </summary>
    Dim vettRecordPersona1() As InfoField
    Dim vettRecordPersona12007_2012() As InfoField
    Dim vettRecordPersona2() As InfoField
    Dim vettRecordPersona22007_2012() As InfoField
    Dim vettRecordAttivita() As InfoField
    Dim vettRecordAttivita2007_2012() As InfoField
    Dim vettRecordCodiceFiscale() As InfoField
    Dim vettRecordCodiceFiscale2007_2012() As InfoField
    ''' <summary>
    ''' Trailer layout, with the single TotaleRecord field; its value is written onto the Flussi row
    ''' already inserted for the header.
    ''' </summary>
    Dim vettRecordCoda() As InfoField

    ''' <summary>
    ''' Building the layouts here means every instance has them before CaricaFile or ImportaDati
    ''' index into the arrays.
    ''' </summary>
    Sub New()
        InizializzaVettoriTracciati()
    End Sub

#Region "Definizione tracciato"

    ''' <summary>
    ''' All InizioCampo values are zero-based, because they are passed directly to String.Substring.
    ''' Each ReDim upper bound equals the last index filled, so no slot is left Nothing. Calling
    ''' this again replaces every array with a fresh one.
    ''' </summary>
    Public Sub InizializzaVettoriTracciati()
        ' Header fields run contiguously from position 0; the Filler ends at 22 + 503 = 525, so
        ' the header line needs at least 525 characters or Substring throws.
        ReDim vettRecordTestata(6)
        vettRecordTestata(0) = New InfoField
        With vettRecordTestata(0)
            .Nome = "TipoRecord"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 0
            .Lunghezza = 1
        End With
        vettRecordTestata(1) = New InfoField
        With vettRecordTestata(1)
            .Nome = "CodiceCatastale"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 1
            .Lunghezza = 4
        End With
        vettRecordTestata(2) = New InfoField
        With vettRecordTestata(2)
            .Nome = "TipoModello"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 5
            .Lunghezza = 1
        End With
        vettRecordTestata(3) = New InfoField
        With vettRecordTestata(3)
            .Nome = "Anno"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 6
            .Lunghezza = 4
        End With
        vettRecordTestata(4) = New InfoField
        With vettRecordTestata(4)
            .Nome = "ProgressivoFornitura"
            .TipoDato = InfoField.Tipo.Numerico
            .InizioCampo = 10
            .Lunghezza = 4
        End With
        vettRecordTestata(5) = New InfoField
        With vettRecordTestata(5)
            .Nome = "DataFornitura"
            .TipoDato = InfoField.Tipo.Data
            .InizioCampo = 14
            .Lunghezza = 8
        End With
        vettRecordTestata(6) = New InfoField
        With vettRecordTestata(6)
            .Nome = "Filler"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 22
            .Lunghezza = 503
        End With

        ReDim vettRecordCoda(0)
        vettRecordCoda(0) = New InfoField
        With vettRecordCoda(0)
            .Nome = "TotaleRecord"
            .TipoDato = InfoField.Tipo.Numerico
            ' TotaleRecord occupies positions 22 to 30 of the trailer line, the same offset where
            ' the header's Filler begins.
            .InizioCampo = 22
            .Lunghezza = 9
        End With

        ' Positions 0 to 46 and 121 to 163 are common to every model; the 47 to 120 span is left
        ' to the Persona, Attivita and CodiceFiscale groups.
        ReDim vettRecordDettaglio(10)
        vettRecordDettaglio(0) = New InfoField
        With vettRecordDettaglio(0)
            .Nome = "TipoRecord"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 0
            .Lunghezza = 1
        End With
        vettRecordDettaglio(1) = New InfoField
        With vettRecordDettaglio(1)
            .Nome = "TipoModello"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 1
            .Lunghezza = 1
        End With
        vettRecordDettaglio(2) = New InfoField
        With vettRecordDettaglio(2)
            .Nome = "IdentificativoTelematico"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 2
            .Lunghezza = 25
        End With
        vettRecordDettaglio(3) = New InfoField
        With vettRecordDettaglio(3)
            .Nome = "CasellaCorrettiva"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 27
            .Lunghezza = 1
        End With
        vettRecordDettaglio(4) = New InfoField
        With vettRecordDettaglio(4)
            .Nome = "CasellaIntegrativa"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 28
            .Lunghezza = 1
        End With
        vettRecordDettaglio(5) = New InfoField
        With vettRecordDettaglio(5)
            .Nome = "StatoDichiarazione"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 29
            .Lunghezza = 1
        End With
        vettRecordDettaglio(6) = New InfoField
        With vettRecordDettaglio(6)
            .Nome = "FlagValuta"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 30
            .Lunghezza = 1
        End With
        vettRecordDettaglio(7) = New InfoField
        With vettRecordDettaglio(7)
            .Nome = "CodiceFiscaleDichiarante"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 31
            .Lunghezza = 16
        End With
        vettRecordDettaglio(8) = New InfoField
        With vettRecordDettaglio(8)
            .Nome = "CodiceCatastaleDomicilio"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 121
            .Lunghezza = 4
        End With
        vettRecordDettaglio(9) = New InfoField
        With vettRecordDettaglio(9)
            .Nome = "CodiceCatastaleDomicilioAttuale"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 125
            .Lunghezza = 4
        End With
        vettRecordDettaglio(10) = New InfoField
        With vettRecordDettaglio(10)
            .Nome = "IndirizzoAttuale"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 129
            .Lunghezza = 35
        End With

        ' Covers positions 47 to 104; it is appended for models U, 3 and S.
        ReDim vettRecordPersona1(5)
        vettRecordPersona1(0) = New InfoField()
        With vettRecordPersona1(0)
            .Nome = "FlagDichiaranteConiuge"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 47
            .Lunghezza = 1
        End With
        vettRecordPersona1(1) = New InfoField()
        With vettRecordPersona1(1)
            .Nome = "Cognome"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 48
            .Lunghezza = 24
        End With
        vettRecordPersona1(2) = New InfoField()
        With vettRecordPersona1(2)
            .Nome = "Nome"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 72
            .Lunghezza = 20
        End With
        vettRecordPersona1(3) = New InfoField()
        With vettRecordPersona1(3)
            .Nome = "CodiceCatastaleNascita"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 92
            .Lunghezza = 4
        End With
        vettRecordPersona1(4) = New InfoField()
        With vettRecordPersona1(4)
            .Nome = "DataNascita"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 96
            .Lunghezza = 8
        End With
        vettRecordPersona1(5) = New InfoField()
        With vettRecordPersona1(5)
            .Nome = "Sesso"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 104
            .Lunghezza = 1
        End With

        ' Overlaps Persona1 at positions 47 to 104. This works because models 5, 6 and 8 take this
        ' group, and no model takes both groups.
        ReDim vettRecordPersona2(5)
        vettRecordPersona2(0) = New InfoField()
        With vettRecordPersona2(0)
            .Nome = "Denominazione"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 47
            .Lunghezza = 51
        End With
        vettRecordPersona2(1) = New InfoField()
        With vettRecordPersona2(1)
            .Nome = "NaturaGiuridica"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 98
            .Lunghezza = 2
        End With
        vettRecordPersona2(2) = New InfoField()
        With vettRecordPersona2(2)
            .Nome = "Situazione"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 100
            .Lunghezza = 1
        End With
        vettRecordPersona2(3) = New InfoField()
        With vettRecordPersona2(3)
            .Nome = "Stato"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 101
            .Lunghezza = 1
        End With
        vettRecordPersona2(4) = New InfoField()
        With vettRecordPersona2(4)
            .Nome = "Onlus"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 102
            .Lunghezza = 1
        End With
        vettRecordPersona2(5) = New InfoField()
        With vettRecordPersona2(5)
            .Nome = "SettoreOnlus"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 103
            .Lunghezza = 2
        End With

        ' Positions 105 to 120 overlap CodiceFiscaleSostituto. The model sets U/3/5/6/8 and S are
        ' disjoint, so only one of the two is read from a line.
        ReDim vettRecordAttivita(3)
        vettRecordAttivita(0) = New InfoField()
        With vettRecordAttivita(0)
            .Nome = "CodiceAttivitaRe"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 105
            .Lunghezza = 5
        End With
        vettRecordAttivita(1) = New InfoField()
        With vettRecordAttivita(1)
            .Nome = "CodiceAttivitaRf"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 110
            .Lunghezza = 5
        End With
        vettRecordAttivita(2) = New InfoField()
        With vettRecordAttivita(2)
            .Nome = "CodiceAttivitaRg"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 115
            .Lunghezza = 5
        End With
        vettRecordAttivita(3) = New InfoField()
        With vettRecordAttivita(3)
            .Nome = "Filler"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 120
            .Lunghezza = 1
        End With

        ' Read only for model S.
        ReDim vettRecordCodiceFiscale(0)
        vettRecordCodiceFiscale(0) = New InfoField()
        With vettRecordCodiceFiscale(0)
            .Nome = "CodiceFiscaleSostituto"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 105
            .Lunghezza = 16
        End With

        '--------------------------------------------------------------------------------------
        '------------------ NUOVO TRACCIATO ANNI 2007-2012


        ReDim vettQuadroValore(1)
        ' The code and value lengths add up to 8 + 11 = 19, the stride ImportaDati uses, so the
        ' slots tile without gaps. Slot 19 starts at 164 + 18*19 = 506, and its value ends at 514
        ' + 11 = 525.
        vettQuadroValore(0) = New InfoField
        With vettQuadroValore(0)
            .Nome = "CodiceQuadro"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 164
            .Lunghezza = 8
        End With
        vettQuadroValore(1) = New InfoField
        With vettQuadroValore(1)
            .Nome = "ValoreContabile"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 172
            .Lunghezza = 11
        End With


        ' Same fields as the older detail layout minus FlagValuta, which pulls
        ' CodiceFiscaleDichiarante back to 30. CodiceCatastaleDomicilio,
        ' CodiceCatastaleDomicilioAttuale and IndirizzoAttuale each start one position later, at
        ' 122, 126 and 130.
        ReDim vettRecordDettaglio2007_2012(9)
        vettRecordDettaglio2007_2012(0) = New InfoField
        With vettRecordDettaglio2007_2012(0)
            .Nome = "TipoRecord"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 0
            .Lunghezza = 1
        End With
        vettRecordDettaglio2007_2012(1) = New InfoField
        With vettRecordDettaglio2007_2012(1)
            .Nome = "TipoModello"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 1
            .Lunghezza = 1
        End With
        vettRecordDettaglio2007_2012(2) = New InfoField
        With vettRecordDettaglio2007_2012(2)
            .Nome = "IdentificativoTelematico"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 2
            .Lunghezza = 25
        End With
        vettRecordDettaglio2007_2012(3) = New InfoField
        With vettRecordDettaglio2007_2012(3)
            .Nome = "CasellaCorrettiva"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 27
            .Lunghezza = 1
        End With
        vettRecordDettaglio2007_2012(4) = New InfoField
        With vettRecordDettaglio2007_2012(4)
            .Nome = "CasellaIntegrativa"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 28
            .Lunghezza = 1
        End With
        vettRecordDettaglio2007_2012(5) = New InfoField
        With vettRecordDettaglio2007_2012(5)
            .Nome = "StatoDichiarazione"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 29
            .Lunghezza = 1
        End With
        vettRecordDettaglio2007_2012(6) = New InfoField
        With vettRecordDettaglio2007_2012(6)
            .Nome = "CodiceFiscaleDichiarante"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 30
            .Lunghezza = 16
        End With
        vettRecordDettaglio2007_2012(7) = New InfoField
        With vettRecordDettaglio2007_2012(7)
            .Nome = "CodiceCatastaleDomicilio"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 122
            .Lunghezza = 4
        End With
        vettRecordDettaglio2007_2012(8) = New InfoField
        With vettRecordDettaglio2007_2012(8)
            .Nome = "CodiceCatastaleDomicilioAttuale"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 126
            .Lunghezza = 4
        End With
        vettRecordDettaglio2007_2012(9) = New InfoField
        With vettRecordDettaglio2007_2012(9)
            .Nome = "IndirizzoAttuale"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 130
            .Lunghezza = 35
        End With

        ' Same fields as vettRecordPersona1, each starting one position earlier: 46 to 103.
        ReDim vettRecordPersona12007_2012(5)
        vettRecordPersona12007_2012(0) = New InfoField()
        With vettRecordPersona12007_2012(0)
            .Nome = "FlagDichiaranteConiuge"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 46
            .Lunghezza = 1
        End With
        vettRecordPersona12007_2012(1) = New InfoField()
        With vettRecordPersona12007_2012(1)
            .Nome = "Cognome"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 47
            .Lunghezza = 24
        End With
        vettRecordPersona12007_2012(2) = New InfoField()
        With vettRecordPersona12007_2012(2)
            .Nome = "Nome"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 71
            .Lunghezza = 20
        End With
        vettRecordPersona12007_2012(3) = New InfoField()
        With vettRecordPersona12007_2012(3)
            .Nome = "CodiceCatastaleNascita"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 91
            .Lunghezza = 4
        End With
        vettRecordPersona12007_2012(4) = New InfoField()
        With vettRecordPersona12007_2012(4)
            .Nome = "DataNascita"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 95
            .Lunghezza = 8
        End With
        vettRecordPersona12007_2012(5) = New InfoField()
        With vettRecordPersona12007_2012(5)
            .Nome = "Sesso"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 103
            .Lunghezza = 1
        End With


        ' One position earlier than vettRecordPersona2: 46 to 103.
        ReDim vettRecordPersona22007_2012(5)
        vettRecordPersona22007_2012(0) = New InfoField()
        With vettRecordPersona22007_2012(0)
            .Nome = "Denominazione"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 46
            .Lunghezza = 51
        End With
        vettRecordPersona22007_2012(1) = New InfoField()
        With vettRecordPersona22007_2012(1)
            .Nome = "NaturaGiuridica"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 97
            .Lunghezza = 2
        End With
        vettRecordPersona22007_2012(2) = New InfoField()
        With vettRecordPersona22007_2012(2)
            .Nome = "Situazione"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 99
            .Lunghezza = 1
        End With
        vettRecordPersona22007_2012(3) = New InfoField()
        With vettRecordPersona22007_2012(3)
            .Nome = "Stato"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 100
            .Lunghezza = 1
        End With
        vettRecordPersona22007_2012(4) = New InfoField()
        With vettRecordPersona22007_2012(4)
            .Nome = "Onlus"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 101
            .Lunghezza = 1
        End With
        vettRecordPersona22007_2012(5) = New InfoField()
        With vettRecordPersona22007_2012(5)
            .Nome = "SettoreOnlus"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 102
            .Lunghezza = 2
        End With

        ' Three 6-character codes covering 104 to 121, with no Filler entry, unlike the older
        ' four-entry layout.
        ReDim vettRecordAttivita2007_2012(2)
        vettRecordAttivita2007_2012(0) = New InfoField()
        With vettRecordAttivita2007_2012(0)
            .Nome = "CodiceAttivitaRe"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 104
            .Lunghezza = 6
        End With
        vettRecordAttivita2007_2012(1) = New InfoField()
        With vettRecordAttivita2007_2012(1)
            .Nome = "CodiceAttivitaRf"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 110
            .Lunghezza = 6
        End With
        vettRecordAttivita2007_2012(2) = New InfoField()
        With vettRecordAttivita2007_2012(2)
            .Nome = "CodiceAttivitaRg"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 116
            .Lunghezza = 6
        End With

        ' One position earlier than the older layout, at 104 to 119.
        ReDim vettRecordCodiceFiscale2007_2012(0)
        vettRecordCodiceFiscale2007_2012(0) = New InfoField()
        With vettRecordCodiceFiscale2007_2012(0)
            .Nome = "CodiceFiscaleSostituto"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 104
            .Lunghezza = 16
        End With

        ' Starts 6 positions later than the older pair. ImportaDati reads only 18 slots with this
        ' layout, so slot 18 starts at 170 + 17*19 = 493 and its value ends at 501 + 11 = 512.
        ReDim vettQuadroValore2007_2012(1)
        vettQuadroValore2007_2012(0) = New InfoField
        With vettQuadroValore2007_2012(0)
            .Nome = "CodiceQuadro"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 170
            .Lunghezza = 8
        End With
        vettQuadroValore2007_2012(1) = New InfoField
        With vettQuadroValore2007_2012(1)
            .Nome = "ValoreContabile"
            .TipoDato = InfoField.Tipo.Alfanumerico
            .InizioCampo = 178
            .Lunghezza = 11
        End With

        '-------------------------------------------------------------------------------------
        '-------------------------------------------------------------------------------------
    End Sub

#End Region

    ''' <summary>
    ''' Set by CaricaFile and used by ImportaDati as the path to open.
    ''' </summary>
    Dim mNomeFile As String = ""
    Public Property NomeFile() As String
        Get
            Return mNomeFile
        End Get
        Set(ByVal Value As String)
            mNomeFile = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns False and leaves NomeFile, NumeroRighe and the duplicate flags untouched when the
    ''' size test fails. Otherwise it reads the header line and looks in Flussi for a row matching
    ''' every header field. It records the result in FlussoImportato and IDFlussoImportato, and
    ''' returns True even when a match exists.
    ''' </summary>
    Public Function CaricaFile(ByVal fileName As String) As Boolean
        'Controllo se il file è nel formato giusto
        Dim f As New IO.FileInfo(fileName)

        ' An empty file also fails the Mod test, since 0 Mod 527 is 0; the explicit zero check is
        ' what rejects it.
        If f.Length = 0 Or f.Length Mod DIMENSIONE_RECORD <> 0 Then
            'Non è un file formato dichiarazioni
            Return False
        End If

        ' The division yields a Double that is assigned to an Integer property. It is exact here
        ' because of the check above: for example, 1581 bytes / 527 = 3.
        NumeroRighe = f.Length / DIMENSIONE_RECORD

        NomeFile = fileName

        'Controllo se il flusso è già stato importato
        Dim strTesta As String

        ' Only the first line is needed, so the reader is closed straight after one ReadLine.
        Dim sr As New StreamReader(NomeFile)
        strTesta = sr.ReadLine
        sr.Close()

        'Creo la where clause cosi viene già formattata da sola
        Dim whereClause As String = ""

        ' Each field adds " AND Name=value", and the "1=1" in the query absorbs the leading AND.
        ' flagConfronto is True, so DataFornitura goes through DB.fDateCmp rather than the
        ' DB.fDate used when inserting.
        For i = 0 To vettRecordTestata.Length - 1
            'Memorizzo e creo il valore da inserire sul database
            whereClause &= " AND " & vettRecordTestata(i).Nome & "=" & FormattaCampo(strTesta.Substring(vettRecordTestata(i).InizioCampo, vettRecordTestata(i).Lunghezza), vettRecordTestata(i).TipoDato, True)
        Next

        Dim table As New DataTable
        ' The matching IDFlusso values are loaded into table.
        DB.ExecQry("SELECT IDFlusso FROM Flussi WHERE  1=1 " & whereClause, table, Nothing, Nothing)

        ' If several Flussi rows match, only the first row's IDFlusso is kept.
        If table.Rows.Count > 0 Then
            FlussoImportato = True
            IDFlussoImportato = table.Rows(0)("IDFlusso").ToString
        Else
            FlussoImportato = False
            IDFlussoImportato = ""
        End If

        ' True means the file passed the size check; callers must read FlussoImportato to know
        ' whether the header was already imported.
        Return True
    End Function


    '-/- FILE -/-
#Region "File"
    ''' <summary>
    ''' Used by ImportaDati to recognise the trailer: the Select Case compares each line number with
    ''' this value.
    ''' </summary>
    Dim mNumeroRighe As Integer
    Public Property NumeroRighe() As Integer
        Get
            Return mNumeroRighe
        End Get
        Set(ByVal Value As Integer)
            mNumeroRighe = Value
        End Set
    End Property
#End Region

#Region "Evento Numero riga cambiato"
    ''' <summary>
    ''' Raised once per line before it is read, with the 1-based line number and the file path;
    ''' together with NumeroRighe it gives the progress of an import.
    ''' </summary>
    Public Delegate Sub NumeroRigaCambiatoDelegato(ByVal numriga As Integer, ByVal path As String)
    Public Event NumeroRigaCambiato As NumeroRigaCambiatoDelegato
#End Region

#Region "Importazione dati"
    Public Sub ImportaDati()
        Dim conn As System.Data.Common.DbConnection

        ' System.Text.Encoding.Default reads the file in the system's ANSI code page rather than
        ' UTF-8.
        With New StreamReader(NomeFile, System.Text.Encoding.Default)
            Dim numeroRiga As Integer = 0
            Dim riga As String = String.Empty
            Dim i As Integer
            Dim strSQL As String = String.Empty
            Dim strIdentity As String = String.Empty
            Dim strIdentityDichiarazione As String = String.Empty
            Dim valori As String = String.Empty
            Dim iTipoModello As String = String.Empty
            Dim qry As String = String.Empty
            ' These locals hold the layouts chosen by the header year. Persona1, Persona2,
            ' Attivita and CodiceFiscale shadow the class fields of the same names, so the fields
            ' are reached through Me.
            Dim vettQuadri As InfoField()
            Dim quadro As String = ""
            Dim vettRecord As InfoField()
            Dim anno As String = ""
            Dim jNumCampi As Integer
            Dim k As Integer
            Dim appoCodQuad As String
            Dim appoIdQ As String
            Dim appoValContabile As String
            Dim vettRecordPersona1() As InfoField
            Dim vettRecordPersona2() As InfoField
            Dim vettRecordAttivita() As InfoField
            Dim vettRecordCodiceFiscale() As InfoField
            Dim x As Integer

            vettRecord = Nothing
            vettQuadri = Nothing
            vettRecordPersona1 = Nothing
            vettRecordPersona2 = Nothing
            vettRecordAttivita = Nothing
            vettRecordCodiceFiscale = Nothing

            ' One connection is shared by every insert and update of this import and is closed
            ' after FinalizzaImport.
            conn = DB.OttieniConnessione

            'Creo l'identity della riga                
            strIdentity = DB.ProssimoID("IDFlusso", "Flussi", conn, Nothing)

            While Not .EndOfStream
                numeroRiga += 1

                ' Raised before ReadLine, so the number reported is that of the line about to be
                ' processed.
                RaiseEvent NumeroRigaCambiato(numeroRiga, NomeFile)

                riga = .ReadLine()

                ' The branch is chosen by line position, not by the TipoRecord character. Case 1
                ' is tested first, so in a one-line file that line is treated only as the header.
                Select Case numeroRiga
                    Case 1
                        'Sono nella testata e importo direttamente

                        strSQL = ""
                        'Inizializzo la stringa
                        valori = ""

                        'aggiungo l'identity
                        strSQL &= "IDFlusso" & ","
                        valori &= strIdentity & ","

                        For i = 0 To vettRecordTestata.Length - 1
                            strSQL &= vettRecordTestata(i).Nome & ","

                            ' Column names and values are appended in the same iteration, which
                            ' keeps the two lists aligned for the INSERT.
                            valori &= FormattaCampo(riga.Substring(vettRecordTestata(i).InizioCampo, vettRecordTestata(i).Lunghezza), vettRecordTestata(i).TipoDato, False) & ","

                            'Qui leggo l'anno, che mi serve per leggere il tracciato corretto
                            If vettRecordTestata(i).Nome = "Anno" Then
                                ' The raw 4-character year is kept for the whole import. Later it
                                ' picks the quadro prefix and slot count, and it is passed to
                                ' FinalizzaImport; CInt throws if it is not numeric.
                                anno = riga.Substring(vettRecordTestata(i).InizioCampo, vettRecordTestata(i).Lunghezza)

                                ' For example, "2006" selects the older layouts and "2010" selects
                                ' the 2007 layouts; the same set is then used for every following
                                ' line.
                                If CInt(anno) >= 2007 Then
                                    vettRecord = vettRecordDettaglio2007_2012
                                    vettQuadri = vettQuadroValore2007_2012
                                    vettRecordPersona1 = vettRecordPersona12007_2012
                                    vettRecordPersona2 = vettRecordPersona22007_2012
                                    vettRecordAttivita = vettRecordAttivita2007_2012
                                    vettRecordCodiceFiscale = vettRecordCodiceFiscale2007_2012
                                Else
                                    vettRecord = vettRecordDettaglio
                                    vettQuadri = vettQuadroValore
                                    vettRecordPersona1 = Me.vettRecordPersona1
                                    vettRecordPersona2 = Me.vettRecordPersona2
                                    vettRecordAttivita = Me.vettRecordAttivita
                                    vettRecordCodiceFiscale = Me.vettRecordCodiceFiscale

                                End If

                            End If

                        Next
                        ' Drops the trailing comma left by the last loop iteration.
                        strSQL = strSQL.Remove(strSQL.Length - 1, 1)
                        valori = valori.Remove(valori.Length - 1, 1)

                        'Eseguo ora la Query di inserimento dei dati
                        qry = "INSERT INTO Flussi(" & strSQL & ") VALUES (" & valori & ")"

                        'Eseguo l'inserimento della testata
                        DB.ExecQry(qry, conn, Nothing)

                    ' Matches the last line by its number, as computed from the file size in
                    ' CaricaFile.
                    Case Me.NumeroRighe
                        'Sono all'ultima riga dove ho la coda
                        strSQL = ""
                        'Inizializzo la stringa
                        valori = ""

                        ' Builds a comma-separated "Name=value" list for the SET clause.
                        For i = 0 To vettRecordCoda.Length - 1

                            strSQL &= vettRecordCoda(i).Nome & "="
                            strSQL &= FormattaCampo(riga.Substring(vettRecordCoda(i).InizioCampo, vettRecordCoda(i).Lunghezza), vettRecordCoda(i).TipoDato, False) & ","

                        Next
                        strSQL = strSQL.Remove(strSQL.Length - 1, 1)

                        qry = "UPDATE FLUSSI SET " & strSQL & " WHERE IDFlusso=" & DB.fNum(strIdentity)

                        DB.ExecQry(qry, conn, Nothing)

                    ' Detail line: one declaration per line.
                    Case Else
                        'Sono nei dettagli

                        'Creo l'identity della dichiarazione
                        strIdentityDichiarazione = DB.ProssimoID("IDDichiarazione", "Dichiarazioni", conn, Nothing)

                        'leggo da li il modello
                        iTipoModello = riga.Substring(1, 1)


                        'Inizializzo la stringa
                        valori = ""
                        strSQL = ""

                        'aggiungo l'identity
                        strSQL &= "IDDichiarazione,fIDFlusso,"
                        valori &= strIdentityDichiarazione & "," & strIdentity & ","

                        For i = 0 To vettRecord.Length - 1
                            strSQL &= vettRecord(i).Nome & ","
                            valori &= FormattaCampo(riga.Substring(vettRecord(i).InizioCampo, vettRecord(i).Lunghezza), vettRecord(i).TipoDato, False) & ","
                        Next

                        ' For example, model "S" gets the base fields plus Persona1 plus
                        ' CodiceFiscaleSostituto. Model "5" gets the base fields plus Persona2
                        ' plus Attivita. A model outside U, 3, S, 5, 6 and 8 gets only the base
                        ' fields.
                        If iTipoModello = "U" Or iTipoModello = "3" Or iTipoModello = "S" Then

                            'zona per gestire questa opzione

                            For i = 0 To vettRecordPersona1.Length - 1
                                strSQL &= vettRecordPersona1(i).Nome & ","
                                valori &= FormattaCampo(riga.Substring(vettRecordPersona1(i).InizioCampo, vettRecordPersona1(i).Lunghezza), vettRecordPersona1(i).TipoDato, False) & ","
                            Next
                        End If

                        If iTipoModello = "5" Or iTipoModello = "6" Or iTipoModello = "8" Then
                            'zona per gestire questa opzione
                            For i = 0 To vettRecordPersona2.Length - 1
                                strSQL &= vettRecordPersona2(i).Nome & ","
                                valori &= FormattaCampo(riga.Substring(vettRecordPersona2(i).InizioCampo, vettRecordPersona2(i).Lunghezza), vettRecordPersona2(i).TipoDato, False) & ","
                            Next

                        End If

                        If iTipoModello = "U" Or iTipoModello = "3" Or iTipoModello = "5" Or iTipoModello = "6" Or iTipoModello = "8" Then
                            'zona per gestire questa opzione
                            For i = 0 To vettRecordAttivita.Length - 1
                                strSQL &= vettRecordAttivita(i).Nome & ","
                                valori &= FormattaCampo(riga.Substring(vettRecordAttivita(i).InizioCampo, vettRecordAttivita(i).Lunghezza), vettRecordAttivita(i).TipoDato, False) & ","
                            Next
                        End If

                        If iTipoModello = "S" Then
                            'zona per gestire questa opzione
                            For i = 0 To vettRecordCodiceFiscale.Length - 1
                                strSQL &= vettRecordCodiceFiscale(i).Nome & ","
                                valori &= FormattaCampo(riga.Substring(vettRecordCodiceFiscale(i).InizioCampo, vettRecordCodiceFiscale(i).Lunghezza), vettRecordCodiceFiscale(i).TipoDato, False) & ","
                            Next
                        End If

                        'Inserisco i quadri solo se ci sono
                        'inserisco i quadri

                        If CInt(anno) >= 2012 Then
                            ' Prefixes each stored quadro code with model and year band. For
                            ' example, model "U" in 2010 gives "U-2009-" + code. Years before 2007
                            ' get no prefix, so the raw code is stored.
                            quadro = iTipoModello & "-2012-"
                        ElseIf CInt(anno) >= 2009 Then
                            quadro = iTipoModello & "-2009-"
                        ElseIf CInt(anno) >= 2007 Then
                            quadro = iTipoModello & "-2007-"
                        Else
                            quadro = ""

                        End If

                        ' The 2007 layouts hold 18 slots and the older ones 19; both are read with
                        ' the same 19-character stride.
                        x = IIf(CInt(anno) >= 2007, 18, 19)
                        For k = 1 To x

                            appoCodQuad = ""
                            appoIdQ = ""
                            appoValContabile = ""
                            ' Each slot's fields are read at their base start plus (k - 1) * 19.
                            ' For example, with the 2007 layout and k = 3, the code is read from
                            ' 208 to 215 and the value from 216 to 226.
                            For jNumCampi = 0 To vettQuadri.Length - 1

                                If vettQuadri(jNumCampi).Nome = "CodiceQuadro" Then
                                    appoCodQuad = riga.Substring(vettQuadri(jNumCampi).InizioCampo + ((k - 1) * 19), vettQuadri(jNumCampi).Lunghezza)
                                    appoIdQ = quadro & appoCodQuad
                                Else
                                    appoValContabile = riga.Substring(vettQuadri(jNumCampi).InizioCampo + ((k - 1) * 19), vettQuadri(jNumCampi).Lunghezza)
                                End If

                            Next

                            ' Trim("0"c) strips zeros from both ends before blanks are trimmed, so
                            ' an all-zero or all-blank code such as "00000000" is skipped and that
                            ' slot produces no row.
                            If appoCodQuad.Trim("0"c).Trim <> "" Then

                                ' NumeroOrdine stores the 1-based slot position k, so skipped
                                ' empty slots leave gaps in the numbering; ValoreContabile is
                                ' passed through DB.fStr untrimmed.
                                qry = " INSERT INTO DichiarazioniQuadri" & _
                                        "(fIDDichiarazione                ," & _
                                        "CodiceQuadro                       ," & _
                                        "ValoreContabile        ," & _
                                        "NumeroOrdine) " & _
                                        " VALUES                         (" & _
                                        DB.fNum(strIdentityDichiarazione) & "," & _
                                        DB.fStr(appoIdQ) & "," & _
                                        DB.fStr(appoValContabile) & "," & _
                                        DB.fNum(k.ToString) & ") "
                                DB.ExecQry(qry, conn, Nothing)

                            End If
                        Next

                        ' Removed only now because the quadri loop does not touch strSQL or
                        ' valori; the trailing comma comes from the last group appended.
                        strSQL = strSQL.Remove(strSQL.Length - 1, 1)
                        valori = valori.Remove(valori.Length - 1, 1)

                        ' If this insert throws, the message is shown and the loop goes on to the
                        ' next line. The DichiarazioniQuadri rows inserted above for this
                        ' IDDichiarazione stay in the table.
                        Try
                            qry = "INSERT INTO Dichiarazioni(" & strSQL & ") VALUES (" & valori & ")"
                            DB.ExecQry(qry, conn, Nothing)
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try

                End Select
            End While

            ' anno comes from the header, and iTipoModello from the last detail line processed,
            ' since the trailer branch does not change it; only that model is passed on.
            FinalizzaImport(conn, strIdentity, anno, iTipoModello)

            conn.Close()
            .Close()
        End With
    End Sub

    ''' <summary>
    ''' Runs only when the year is 2012 or later and the model passed in is S. For the quadri rows
    ''' of this flow's model-S declarations, it rewrites ValoreContabile with an expression built by
    ''' DB.Mid from position "1" with length DB.Len of the column followed by "-2". Rows whose
    ''' CodiceQuadro contains DB001003 or DB001004 are excluded.
    ''' </summary>
    Public Sub FinalizzaImport(conn As System.Data.Common.DbConnection, ByVal codiceFlusso As String, ByVal annoFlusso As String, tipoModello As String)
        If (Fn.cnInt(annoFlusso) >= 2012 And tipoModello = "S") Then
            'Si fa cosi perchè l'importo è negativo e ci sarebbero degli errori sullo zero.
            DB.ExecQry(" UPDATE DichiarazioniQuadri SET ValoreContabile=" & DB.Mid("ValoreContabile", "1", DB.Len("ValoreContabile") & "-2") & _
                       " WHERE (NOT(CodiceQuadro LIKE '%DB001003%' OR CodiceQuadro LIKE '%DB001004%'))  AND fIDDichiarazione IN (SELECT IDDichiarazione FROM Dichiarazioni WHERE fIDFlusso=" & DB.fNum(codiceFlusso) & " AND TipoModello=" & DB.fStr(tipoModello) & ") ", _
                       conn, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Returns the SQL text for one field. An alphanumeric field is trimmed and passed to DB.fStr.
    ''' A numeric field loses its leading zeros and is passed to DB.fNum. A date is rearranged from
    ''' YYYYMMDD to DD/MM/YYYY; for example, "20120315" becomes "15/03/2012". flagConfronto only
    ''' matters for dates, choosing DB.fDateCmp over DB.fDate. Any other Tipo throws
    ''' NotImplementedException.
    ''' </summary>
    Public Function FormattaCampo(ByVal val As String, ByVal tipo As InfoField.Tipo, ByVal flagConfronto As Boolean) As Object
        Select Case tipo
            Case InfoField.Tipo.Alfanumerico
                Return DB.fStr(val.Trim)
            Case InfoField.Tipo.Numerico
                'Elimino gli 0 non significativi
                While val.Length > 1 AndAlso (val(0)) = "0"
                    val = val.Substring(1)
                End While

                Return DB.fNum(val)
            Case InfoField.Tipo.Data
                Try

                    ' Substring throws if val is shorter than 8 characters; the Catch below turns
                    ' that into NULL.
                    val = val.Substring(6, 2) & "/" & val.Substring(4, 2) & "/" & val.Substring(0, 4)
                    If flagConfronto Then
                        Return DB.fDateCmp(val)
                    Else
                        Return DB.fDate(val)
                    End If

                Catch ex As Exception
                    ' The literal text NULL is returned, so it drops straight into the VALUES or
                    ' WHERE string as the SQL keyword.
                    Return "NULL"
                End Try
            Case Else
                Throw New NotImplementedException
        End Select
    End Function

#End Region

#Region "Summary import"

    ''' <summary>
    ''' Shared, so it needs no loaded file. It returns one row per Flussi entry, whether or not its
    ''' TipoModello or CodiceCatastale matches a Modelli or Comuni row, because both joins are LEFT
    ''' joins; missing descriptions come back as nulls. The query subtracts 2 from TotaleRecord.
    ''' </summary>
    Public Shared Function OttieniRiepilogoFlussi() As DataTable
        OttieniRiepilogoFlussi = New DataTable
        Dim qry As String = " SELECT Flussi.IDFlusso,Modelli.Descrizione AS Modello,Flussi.DataFornitura,Comuni.comune,Comuni.provincia,Flussi.Anno,Flussi.TotaleRecord-2 AS TotaleRecord " _
                             & " FROM (Flussi " _
                             & " LEFT JOIN Comuni ON Flussi.CodiceCatastale=Comuni.codice_catastale) " _
                             & " LEFT JOIN Modelli ON Flussi.TipoModello=Modelli.CodiceModello "

        ' The query result is loaded into the function's return table.
        DB.ExecQry(qry, OttieniRiepilogoFlussi, Nothing, Nothing)

    End Function

    ''' <summary>
    ''' Deletes in child-to-parent order. The DichiarazioniQuadri rows are found through their
    ''' Dichiarazioni rows, so deleting Dichiarazioni first would leave those quadri rows
    ''' unreachable by this query.
    ''' </summary>
    Public Shared Sub EliminaFlusso(ByVal IDFlusso As String)
        Dim qry As String
        qry = "DELETE FROM DichiarazioniQuadri WHERE fIDDichiarazione IN (SELECT IDDichiarazione FROM Dichiarazioni WHERE fIDFlusso=" & DB.fNum(IDFlusso) & ")"
        DB.ExecQry(qry)
        qry = "DELETE FROM Dichiarazioni WHERE fIDFlusso=" & DB.fNum(IDFlusso)
        DB.ExecQry(qry)
        qry = "DELETE FROM Flussi WHERE IDFlusso=" & DB.fNum(IDFlusso)
        DB.ExecQry(qry)
    End Sub

    ''' <summary>
    ''' Set by CaricaFile: True when some Flussi row matches every header field of the file.
    ''' ImportaDati never reads it, so skipping a duplicate import is up to the caller.
    ''' </summary>
    Dim mFlussoImportato As Boolean
    Public Property FlussoImportato() As Boolean
        Get
            Return mFlussoImportato
        End Get
        Set(ByVal Value As Boolean)
            mFlussoImportato = Value
        End Set
    End Property

    ''' <summary>
    ''' The IDFlusso of the first matching Flussi row found by CaricaFile, or an empty string when
    ''' there is no match.
    ''' </summary>
    Dim mIDFlussoImportato As String
    Public Property IDFlussoImportato() As String
        Get
            Return mIDFlussoImportato
        End Get
        Set(ByVal Value As String)
            mIDFlussoImportato = Value
        End Set
    End Property

#End Region

End Class
