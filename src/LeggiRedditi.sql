-- Lo schema del database LeggiRedditi prima del primo aggiornamento (AggiornamentiVersione
-- crea DatabaseInfo, WriteTest, DichiarazioniQuadri e FiltriTipoReddito). Istruzioni separate da ;

CREATE TABLE Flussi (IDFlusso INTEGER, TipoRecord VARCHAR(1), CodiceCatastale VARCHAR(4), TipoModello VARCHAR(1), Anno VARCHAR(4), ProgressivoFornitura INTEGER, DataFornitura DATETIME, Filler VARCHAR(255), TotaleRecord INTEGER);

CREATE TABLE Dichiarazioni (IDDichiarazione INTEGER, fIDFlusso INTEGER, TipoRecord VARCHAR(1), TipoModello VARCHAR(1), IdentificativoTelematico VARCHAR(25), CasellaCorrettiva VARCHAR(1), CasellaIntegrativa VARCHAR(1), StatoDichiarazione VARCHAR(1), FlagValuta VARCHAR(1), CodiceFiscaleDichiarante VARCHAR(16), CodiceCatastaleDomicilio VARCHAR(4), CodiceCatastaleDomicilioAttuale VARCHAR(4), IndirizzoAttuale VARCHAR(35), FlagDichiaranteConiuge VARCHAR(1), Cognome VARCHAR(24), Nome VARCHAR(20), CodiceCatastaleNascita VARCHAR(4), DataNascita VARCHAR(8), Sesso VARCHAR(1), Denominazione VARCHAR(51), NaturaGiuridica VARCHAR(2), Situazione VARCHAR(1), Stato VARCHAR(1), Onlus VARCHAR(1), SettoreOnlus VARCHAR(2), CodiceAttivitaRe VARCHAR(6), CodiceAttivitaRf VARCHAR(6), CodiceAttivitaRg VARCHAR(6), Filler VARCHAR(1), CodiceFiscaleSostituto VARCHAR(16), CodiceQuadro1 VARCHAR(20), CodiceQuadro2 VARCHAR(20), CodiceQuadro3 VARCHAR(20), CodiceQuadro4 VARCHAR(20), CodiceQuadro5 VARCHAR(20), CodiceQuadro6 VARCHAR(20), CodiceQuadro7 VARCHAR(20), CodiceQuadro8 VARCHAR(20), CodiceQuadro9 VARCHAR(20), CodiceQuadro10 VARCHAR(20), CodiceQuadro11 VARCHAR(20), CodiceQuadro12 VARCHAR(20), CodiceQuadro13 VARCHAR(20), CodiceQuadro14 VARCHAR(20), CodiceQuadro15 VARCHAR(20), CodiceQuadro16 VARCHAR(20), CodiceQuadro17 VARCHAR(20), CodiceQuadro18 VARCHAR(20), CodiceQuadro19 VARCHAR(20), ValoreContabile1 VARCHAR(11), ValoreContabile2 VARCHAR(11), ValoreContabile3 VARCHAR(11), ValoreContabile4 VARCHAR(11), ValoreContabile5 VARCHAR(11), ValoreContabile6 VARCHAR(11), ValoreContabile7 VARCHAR(11), ValoreContabile8 VARCHAR(11), ValoreContabile9 VARCHAR(11), ValoreContabile10 VARCHAR(11), ValoreContabile11 VARCHAR(11), ValoreContabile12 VARCHAR(11), ValoreContabile13 VARCHAR(11), ValoreContabile14 VARCHAR(11), ValoreContabile15 VARCHAR(11), ValoreContabile16 VARCHAR(11), ValoreContabile17 VARCHAR(11), ValoreContabile18 VARCHAR(11), ValoreContabile19 VARCHAR(11));

CREATE TABLE Comuni (codice_catastale VARCHAR(4), comune VARCHAR(50), provincia VARCHAR(2), cap VARCHAR(5));
CREATE TABLE Modelli (CodiceModello VARCHAR(1), Descrizione VARCHAR(50));
CREATE TABLE Ateco (CodiceAttivita VARCHAR(6), Descrizione VARCHAR(255));
CREATE TABLE Quadri (Quadro VARCHAR(2), DescrizioneQuadro VARCHAR(255), CodiceQuadro VARCHAR(20), Descrizione VARCHAR(255), Modello VARCHAR(3), Altro VARCHAR(255), DescrizioneModello VARCHAR(50));
CREATE TABLE NaturaReddito (CodiceNaturaReddito VARCHAR(11), DescrizioneNaturaReddito VARCHAR(255));
CREATE TABLE Filtri (IDFiltro INTEGER, Descrizione VARCHAR(50));
CREATE TABLE CodiciQuadriFiltriModello (fCodiceModello VARCHAR(1), fIDFiltro INTEGER, fCodiceQuadro VARCHAR(20));

INSERT INTO Modelli VALUES ('U', 'Unico persone fisiche');
INSERT INTO Modelli VALUES ('3', 'Modello 730');
INSERT INTO Modelli VALUES ('S', 'Modello 770/S');
INSERT INTO Modelli VALUES ('5', 'Unico società di persone');
INSERT INTO Modelli VALUES ('6', 'Unico società di capitali');
INSERT INTO Modelli VALUES ('8', 'Unico enti non commerciali');

INSERT INTO Comuni VALUES ('H501', 'ROMA', 'RM', '00100');
INSERT INTO Comuni VALUES ('F205', 'MILANO', 'MI', '20100');
INSERT INTO Comuni VALUES ('L219', 'TORINO', 'TO', '10100');
INSERT INTO Comuni VALUES ('A944', 'BOLOGNA', 'BO', '40100');

INSERT INTO NaturaReddito VALUES ('1', 'Lavoro dipendente');
INSERT INTO NaturaReddito VALUES ('2', 'Pensione');
INSERT INTO NaturaReddito VALUES ('3', 'Lavoro autonomo');
