''' <summary>
''' This class brings the schema and reference data up to the version recorded in DatabaseInfo.
''' DatabaseInfo keeps two counters. Applica advances Versione, and ApplicaPrimaLogin advances
''' VersionePrimaLogin. Each counter is compared against its own thresholds and set to 46 once its
''' steps have returned. Several steps decide what to do by whether a query raises, so they depend
''' on DB.ExecQry raising when a table is missing.
''' </summary>
Public Class AggiornamentiVersione


    ''' <summary>
    ''' Applica gli aggornamenti di versione del database
    ''' </summary>
    Public Shared Sub Applica()

        ' The value is read once, before any step runs, so every gate below compares against the
        ' starting version. A database with no DatabaseInfo table comes back as 1, which opens
        ' every gate.
        Dim Ver As Integer = GetDatabaseVersionInfo()

        ' Only a database still at 1 gets the first release. A newly created DatabaseInfo starts
        ' at 1, so this covers new or never-versioned files. For example, Ver = 1 runs both
        ' releases, Ver = 30 runs only ApplicaRelease20140915, and Ver = 44 runs neither and gets
        ' only the version write below.
        If Ver <= 1 Then ApplicaRelease20140724()
        ' ApplicaRelease20140915 inserts its rows without checking for them, so this gate is its
        ' only guard against a second load. It must stay after ApplicaRelease20140724. Its 253
        ' Quadri rows would lift the row count tested by ApplicaQuadri2007 past 115, and that form
        ' would then be skipped.
        If Ver <= 42 Then ApplicaRelease20140915()
        ' This line is reached only if both release steps returned. If either one raises, Versione
        ' stays as it was, and on the next call the gated steps run again from the start,
        ' including inserts that had already gone in. Any value other than 46 is overwritten, a
        ' higher one included. The UPDATE has no WHERE, so every row of DatabaseInfo gets the
        ' value. The gate thresholds above only work while they stay below this target.
        If (Ver <> 46) Then DB.ExecQry("UPDATE DatabaseInfo SET Versione=" & DB.fNum(46))

    End Sub


    ''' <summary>
    ''' Versione da applicare prima del login
    ''' </summary>
    Public Shared Sub ApplicaPrimaLogin()

        ' This reads VersionePrimaLogin instead of Versione, so the pre-login steps advance
        ' independently of the main update.
        Dim Ver As Integer = GetDatabaseVersionInfo(True)

        ' Any value up to 45 runs the write check, including the 1 written when DatabaseInfo was
        ' just created.
        If Ver <= 45 Then ApplicaControlloScritturaDatabase()

        ' This is written only after the write check returned. If the check raises,
        ' VersionePrimaLogin stays below 46 and the check runs again next time. By then WriteTest
        ' may already exist, if only the INSERT had failed.
        If (Ver <> 46) Then DB.ExecQry("UPDATE DatabaseInfo SET VersionePrimaLogin=" & DB.fNum(46))

    End Sub

    ''' <summary>
    ''' Restituisce il numero di versione del database corrente
    ''' </summary>
    ''' <param name="PrimaLogin">Se true viene restituito VersionePrimaLogin altrimenti la versione corrente principale</param>
    Public Shared Function GetDatabaseVersionInfo(Optional ByVal PrimaLogin As Boolean = False) As Integer

        ' Both the query and the read of the first row sit inside this Try, so a failure in either
        ' one leads to the same Catch. The Catch never rethrows what it caught, so a failed read
        ' does not reach Applica or ApplicaPrimaLogin from this method. Only an exception raised
        ' inside the Catch itself does. A successful read returns whatever integer is stored,
        ' unchecked, so values above 46 or below 1 come back exactly as they are.
        Try

            ' This starts as Nothing. If DB.ExecQry leaves it Nothing, the Rows access below
            ' raises and the Catch treats the database as unversioned.
            Dim DTVersione As DataTable = Nothing

            ' Both columns are selected whichever one is wanted. A DatabaseInfo without
            ' VersionePrimaLogin therefore fails here for Applica as well.
            DB.ExecQry("SELECT Versione,VersionePrimaLogin FROM DatabaseInfo", DTVersione)

            ' PrimaLogin defaults to False, so Applica, which calls with no argument, reads
            ' Versione, and only ApplicaPrimaLogin passes True. Both branches read the same
            ' DataTable filled by the one query above. Switching the flag changes only which
            ' column of row 0 is converted, not the statement sent or the way a failure is
            ' handled.
            If PrimaLogin Then
                ' Only the first row is read, and CreateDatabaseVersionInfo writes exactly one. A
                ' null in this column makes CInt raise, which also ends in the Catch.
                Return CInt(DTVersione.Rows(0)("VersionePrimaLogin"))
            Else
                ' For example, a stored Versione of 30 returns 30, and Applica then skips
                ' ApplicaRelease20140724 but runs ApplicaRelease20140915. A stored 46 returns 46,
                ' and Applica skips both releases and the UPDATE as well. A stored 0 or a negative
                ' number is also returned unchanged and opens both gates, just as 1 does.
                Return CInt(DTVersione.Rows(0)("Versione"))
            End If

        Catch ex As Exception

            ' Every exception lands here, not only a missing table. An empty DatabaseInfo, a
            ' missing column or a null value do too. In those cases the table already exists, so
            ' the CREATE TABLE in CreateDatabaseVersionInfo runs against it. Anything that call
            ' raises leaves this Catch and reaches the caller.
            CreateDatabaseVersionInfo()

            ' This returns 1 to match the row just inserted, so the caller's gates treat the
            ' database as never updated. Applica then runs both releases, and ApplicaPrimaLogin
            ' runs the write check.
            Return 1


        End Try

    End Function


    ''' <summary>
    ''' This creates DatabaseInfo with one row holding 1 in both counters. It is called only when
    ''' reading the version failed, and it does not check for an existing table first.
    ''' </summary>
    Public Shared Sub CreateDatabaseVersionInfo()

        ' Qry is reused for both statements. Each is started with a plain assignment, which
        ' replaces the earlier text, so the INSERT does not carry the CREATE text along with it.
        Dim Qry As String

        ' No key is declared. The single row is kept because it is inserted once here and because
        ' the UPDATEs in Applica and ApplicaPrimaLogin have no WHERE.
        Qry = "CREATE TABLE `DatabaseInfo`("
        ' The backticks quote the column names in the CREATE, while the SELECT, the INSERT and the
        ' two UPDATEs name the same columns without them. The spelling must match in all of those
        ' statements. If the SELECT in GetDatabaseVersionInfo could not find a column, it would
        ' fall into its Catch and the database would again be treated as version 1.
        Qry &= " `Versione` INTEGER, "
        ' VersionePrimaLogin has the same INTEGER type as Versione, so the one table holds both
        ' counters and a single SELECT can fetch them together. Each UPDATE touches only its own
        ' column, which is what lets the two counters advance on their own.
        Qry &= " `VersionePrimaLogin` INTEGER "
        ' Neither column is given a default value, so the only values the row ever holds are those
        ' written by the INSERT below and by the two UPDATE statements.
        Qry &= " )"

        ' This CREATE also runs when the Catch was reached for a table that already exists, for
        ' example one that is empty. In that case it raises, and the INSERT below never runs. An
        ' empty DatabaseInfo therefore stays empty, and every later call takes the same path and
        ' raises again at this statement.
        DB.ExecQry(Qry)

        ' Both counters start at 1, the value GetDatabaseVersionInfo returns after calling this
        ' method, so the stored row and the returned value agree.
        Qry = " INSERT INTO DatabaseInfo(Versione,VersionePrimaLogin) "
        ' The two literals line up with the column list in order. The first 1 goes to Versione and
        ' the second to VersionePrimaLogin, so both gates in Applica and ApplicaPrimaLogin open on
        ' the next read.
        Qry &= " VALUES (1,1) "

        ' This runs only after the CREATE above succeeded. It therefore writes into a table that
        ' was created empty a moment before, which leaves exactly the one row that
        ' GetDatabaseVersionInfo reads as Rows(0).
        DB.ExecQry(Qry)

    End Sub

    ''' <summary>
    ''' This is the first release. It fills reference tables that are missing or incomplete, and
    ''' most steps open a modal form to load the data. It runs only when Versione is 1. The order
    ''' matters. ApplicaQuadri2007 counts every row in Quadri, so it must run before
    ''' ApplicaQuadri2009 adds to the table. ApplicaFiltriTipoReddito2010 reads FiltriTipoReddito,
    ''' which ApplicaFiltriTipoReddito creates.
    ''' </summary>
    Public Shared Sub ApplicaRelease20140724()

        ' There is no Try around this step. If the count on Ateco raises, Applica stops here and
        ' Versione is not advanced.
        ApplicaTabellaAteco()
        ' None of the steps in this release reports back. A step that shows a form does not say
        ' what the form did, and nothing checks its result. The next step runs as soon as the
        ' previous one returns, and only an exception stops the sequence.
        ApplicaQuadri2007()
        ' Among the methods of this class, this step touches only DichiarazioniQuadri, and no
        ' other method here creates or counts that table. Its position therefore has no effect on
        ' the Quadri counts taken before and after it. An exception raised by its form would still
        ' end the release at this point.
        ApplicaIndicizzazioneQuadriValori()
        ' The 2009 check looks only for the '-2009-' segment. The codes added by
        ' ApplicaRelease20140915 all carry '-2012-' and never satisfy it. That release also runs
        ' only after this whole method has returned, so at this point the only rows that can match
        ' are ones already in Quadri or added by the forms.
        ApplicaQuadri2009()
        ' On a database without FiltriTipoReddito, this call creates the table and loads 140 rows
        ' for the years 2006 to 2009. On one that already has the table it changes nothing. The
        ' 2010 rows then come from the next call in either case.
        ApplicaFiltriTipoReddito()
        ' This must stay after ApplicaFiltriTipoReddito. Its SELECT assumes FiltriTipoReddito
        ' exists, and on a database that never had the table, it is created only by the call
        ' above.
        ApplicaFiltriTipoReddito2010()

    End Sub


    ''' <summary>
    ''' This is the write check. Creating a table and inserting a row both need write access, so on
    ''' a database that cannot be written the CREATE is the first statement to fail. Nothing here
    ''' catches the failure. It reaches the caller of ApplicaPrimaLogin, and VersionePrimaLogin is
    ''' not advanced. The WriteTest table and its row stay in the database.
    ''' </summary>
    Public Shared Sub ApplicaControlloScritturaDatabase()

        Dim Qry As String

        ' The table has a single INTEGER column, which is all the INSERT below needs in order to
        ' prove that a row can be stored. The backtick quoting follows the other CREATE statements
        ' in this class.
        Qry = " CREATE TABLE `WriteTest` ( "
        Qry &= " `WriteHere` INTEGER "
        Qry &= " ) "

        ' CREATE TABLE fails on an existing WriteTest, so this step can succeed only once per
        ' database. After a success, the VersionePrimaLogin gate keeps it from running again.
        DB.ExecQry(Qry)

        ' This also checks that a row can be written, not only that the schema can change.
        Qry = " INSERT INTO WriteTest(WriteHere) VALUES(1)"

        ' The value written is the constant 1, and no method in this class reads WriteTest back.
        ' Only whether the statement completes matters, which is why no DataTable is passed to
        ' ExecQry.
        DB.ExecQry(Qry)

    End Sub


    ''' <summary>
    ''' This is the second release. It adds the field codes for the 2012 returns to Quadri. Each
    ''' code joins a model prefix, a year and a field with '-'. The prefix matches the Modello
    ''' column: 'U' with UPF, '5' with U50, '6' with U60 and '8' with U61. The prefix '3' goes with
    ''' Modello 730 and 'S' with Modello 770/S. Nothing checks for existing rows, so a second call
    ''' would load every row twice. The Versione gate in Applica is the only guard.
    ''' </summary>
    Public Shared Sub ApplicaRelease20140915()

        ' Apostrophes inside values are doubled, as in 'dell''imprenditore'. Any new text
        ' containing one must be written the same way, or the literal ends early and the statement
        ' breaks. Unico rows carry the model in Modello and leave Altro empty.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RA','TERRENI','U-2012-RA011010','Totale reddito dominicale imponibile','UPF','','Modelli Unico')")
        ' Each call sends one statement, so a failure stops at that row and leaves every earlier
        ' row of this method in Quadri. For example, if the call for '5-2012-RA027010' raised, the
        ' UPF row above would already be stored and Versione would stay unchanged. The next
        ' Applica would then insert 'U-2012-RA011010' a second time.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RA','TERRENI','5-2012-RA027010','Totale reddito dominicale imponibile','U50','','Modelli Unico')")
        ' The U61 dominicale code RA052009 has the same field part that every year's model '8'
        ' 'REDDITO DOMINICALE' filter in FiltriTipoReddito lists. A lookup built from the model
        ' prefix and that field part therefore finds this row.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RA','TERRENI','8-2012-RA052009','Totale reddito dominicale imponibile','U61','','Modelli Unico')")
        ' The agrario rows follow the same three-model pattern as the dominicale rows. The field
        ' number after RA differs per model: 011 for UPF, 027 for U50 and 052 for U61. The last
        ' three digits go up by one from the dominicale row: 010 becomes 011 for UPF and for U50,
        ' and 009 becomes 010 for U61.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RA','TERRENI','U-2012-RA011011','Totale reddito agrario imponibile','UPF','','Modelli Unico')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RA','TERRENI','5-2012-RA027011','Totale reddito agrario imponibile','U50','','Modelli Unico')")
        ' RA052010 is also the field part of the model '8' 'REDDITO AGRARIO' filters for every
        ' year, so the U61 agrario row and those filters share it.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RA','TERRENI','8-2012-RA052010','Totale reddito agrario imponibile','U61','','Modelli Unico')")

        ' The RB rows do not keep a common field number across the models. UPF and U50 both use
        ' RB010, but with different last digits, 013 and 008, and U61 uses RB035. The code for
        ' each model has to be read from its own row, because it cannot be worked out from another
        ' model's code.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RB','FABBRICATI','U-2012-RB010013','Totale imponibile fabbricati','UPF','','Modelli Unico')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RB','FABBRICATI','5-2012-RB010008','Totale imponibile fabbricati','U50','','Modelli Unico')")
        ' RB035009 is also the field part listed by the model '8' 'REDDITO FABBRICATI' filters for
        ' every year in FiltriTipoReddito.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RB','FABBRICATI','8-2012-RB035009','Totale imponibile fabbricati','U61','','Modelli Unico')")
        ' The two cedolare secca rows exist only for UPF, and U50 and U61 get no matching row. A
        ' lookup of these descriptions by model therefore finds only rows with the 'U' prefix, one
        ' for 21% and one for 19%, whose codes differ in the last digit.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RB','FABBRICATI','U-2012-RB010014','Imponibile cedolare secca 21%','UPF','','Modelli Unico')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RB','FABBRICATI','U-2012-RB010015','Imponibile cedolare secca 19%','UPF','','Modelli Unico')")

        ' Quadro RC gets rows only for UPF in this release, one per field. No U50, U60 or U61 code
        ' for lavoro dipendente is loaded here.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RC','LAVORO DIPENDENTE','U-2012-RC005003','Totale redditi lavoro dipendente e assimilati','UPF','','Modelli Unico')")
        ' RC009001 is the same field part that the 'U' 'REDDITI ASSIMILATI A CUI NON SPETTANO
        ' DEDUZIONI' filter lists in every year of FiltriTipoReddito.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RC','LAVORO DIPENDENTE','U-2012-RC009001','Totale dei redditi assimilati al lavoro dipendente per i quali non spettano le deduzioni','UPF','','Modelli Unico')")

        ' The three RD rows share their description. The U50 code ends in 002, while the UPF and
        ' U61 codes end in 001, so the last three digits follow no fixed rule across the models
        ' and each code is written out in full.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RD','ALLEVAMENTO','U-2012-RD018001','Reddito di impresa di allevamento di spettanza dell''imprenditore','UPF','','Modelli Unico')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RD','ALLEVAMENTO','5-2012-RD016002','Reddito di impresa di allevamento di spettanza dell''imprenditore','U50','','Modelli Unico')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RD','ALLEVAMENTO','8-2012-RD016001','Reddito di impresa di allevamento di spettanza dell''imprenditore','U61','','Modelli Unico')")

        ' Quadro RE has two UPF rows with different descriptions, RE023001 and RE025001, while U50
        ' and U61 have only the total. The U61 code uses RE023001 as well, the same field part as
        ' the UPF professional-income row, so only the prefix tells those two rows apart.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RE','LAVORO AUTONOMO','U-2012-RE023001','Reddito delle attività professionali e artistiche','UPF','','Modelli Unico')")
        ' RE025001 is the field part listed by the 'U' 'REDDITO LAVORO AUTONOMO' filter from 2007
        ' onward, so that filter finds this UPF total and not the RE023001 row above.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RE','LAVORO AUTONOMO','U-2012-RE025001','Totale reddito di lavoro autonomo o perdita','UPF','','Modelli Unico')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RE','LAVORO AUTONOMO','5-2012-RE021001','Totale reddito di lavoro autonomo o perdita','U50','','Modelli Unico')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RE','LAVORO AUTONOMO','8-2012-RE023001','Totale reddito di lavoro autonomo o perdita','U61','','Modelli Unico')")

        ' The RF DescrizioneQuadro is written with a doubled apostrophe, so the stored text reads
        ' CONTABILITA' followed by a space and ORDINARIA. Anything that groups rows by
        ' DescrizioneQuadro must match that exact text, apostrophe included.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RF','REDDITO DI IMPRESA CONTABILITA'' ORDINARIA','U-2012-RF051001','Reddito d''impresa di spettanza dell''imprenditore','UPF','','Modelli Unico')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RF','REDDITO DI IMPRESA CONTABILITA'' ORDINARIA','5-2012-RF055005','Reddito d''impresa di spettanza dell''imprenditore','U50','','Modelli Unico')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RF','REDDITO DI IMPRESA CONTABILITA'' ORDINARIA','8-2012-RF051001','Reddito d''impresa di spettanza dell''imprenditore','U61','','Modelli Unico')")
        ' The four U60 rows share Quadro and description and differ only in their field codes:
        ' RF061001, RF062001, RF063003 and RF073002. Within one model, Descrizione therefore does
        ' not identify a row, and only CodiceQuadro does.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RF','REDDITO DI IMPRESA CONTABILITA'' ORDINARIA','6-2012-RF061001','Reddito d''impresa di spettanza dell''imprenditore','U60','','Modelli Unico')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RF','REDDITO DI IMPRESA CONTABILITA'' ORDINARIA','6-2012-RF062001','Reddito d''impresa di spettanza dell''imprenditore','U60','','Modelli Unico')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RF','REDDITO DI IMPRESA CONTABILITA'' ORDINARIA','6-2012-RF063003','Reddito d''impresa di spettanza dell''imprenditore','U60','','Modelli Unico')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RF','REDDITO DI IMPRESA CONTABILITA'' ORDINARIA','6-2012-RF073002','Reddito d''impresa di spettanza dell''imprenditore','U60','','Modelli Unico')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RF','REDDITO DI IMPRESA CONTABILITA'' ORDINARIA','8-2012-RC010001','Reddito d''impresa di spettanza dell''imprenditore','U61','','Modelli Unico')")

        ' The RG rows use one description for all three models and differ only in field code and
        ' Modello. They follow the order UPF, U50, U61 used by most groups in this method.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RG','REDDITO DI IMPRESA CONTABILITA'' SEMPLIFICATA','U-2012-RG034001','Reddito d''impresa (o perdita) di spettanza dell''imprenditore','UPF','','Modelli Unico')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RG','REDDITO DI IMPRESA CONTABILITA'' SEMPLIFICATA','5-2012-RG030005','Reddito d''impresa (o perdita) di spettanza dell''imprenditore','U50','','Modelli Unico')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RG','REDDITO DI IMPRESA CONTABILITA'' SEMPLIFICATA','8-2012-RG032001','Reddito d''impresa (o perdita) di spettanza dell''imprenditore','U61','','Modelli Unico')")

        ' Quadro RH holds three descriptions, each given for both UPF and U50, and one U61 row
        ' with a shorter description of its own. The rows are grouped by description, not sorted
        ' by code.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RH','PARTECIPAZIONE','U-2012-RH014002','Totale reddito (o perdita) di partecipazione in società esercenti attività d''impresa','UPF','','Modelli Unico')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RH','PARTECIPAZIONE','5-2012-RH014003','Totale reddito (o perdita) di partecipazione in società esercenti attività d''impresa','U50','','Modelli Unico')")

        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RH','PARTECIPAZIONE','U-2012-RH017001','Totale reddito (o perdita) di partecipazione in associazioni tra artisti e professionisti','UPF','','Modelli Unico')")
        ' The U50 code RH015001 has a different field number from the UPF code RH017001, although
        ' both rows store the same description. Matching by description and Modello together is
        ' the only way to tell which field a row refers to.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RH','PARTECIPAZIONE','5-2012-RH015001','Totale reddito (o perdita) di partecipazione in associazioni tra artisti e professionisti','U50','','Modelli Unico')")

        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RH','PARTECIPAZIONE','U-2012-RH018001','Totale reddito di patecipazione in società semplici','UPF','','Modelli Unico')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RH','PARTECIPAZIONE','5-2012-RH016001','Totale reddito di patecipazione in società semplici','U50','','Modelli Unico')")
        ' The U61 row has a description of its own. A query matching the UPF and U50 description
        ' text would not find it, although its Quadro and DescrizioneQuadro are the same as
        ' theirs.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RH','PARTECIPAZIONE','8-2012-RH016001','Totale reddito (o perdita) di partecipazione','U61','','Modelli Unico')")

        ' 'Redditi di capitale - totale' keeps the field part RL003002 for all three models, and
        ' only the prefix changes. The other RL descriptions use a different field for each model,
        ' and the last two exist only for UPF.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RL','DIVERSO','U-2012-RL003002','Redditi di capitale - totale','UPF','','Modelli Unico')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RL','DIVERSO','5-2012-RL003002','Redditi di capitale - totale','U50','','Modelli Unico')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RL','DIVERSO','8-2012-RL003002','Redditi di capitale - totale','U61','','Modelli Unico')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RL','DIVERSO','U-2012-RL019001','Redditi diversi - reddito netto','UPF','','Modelli Unico')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RL','DIVERSO','5-2012-RL012001','Redditi diversi - reddito netto','U50','','Modelli Unico')")
        ' 'Redditi diversi - reddito netto' uses RL019001, RL012001 and RL021001 for UPF, U50 and
        ' U61. This is an example of one description whose field number differs for every model.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RL','DIVERSO','8-2012-RL021001','Redditi diversi - reddito netto','U61','','Modelli Unico')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RL','DIVERSO','U-2012-RL022002','Attività sportive dilettantistiche - reddito imponibile','UPF','','Modelli Unico')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RL','DIVERSO','U-2012-RL030001','Altri redditi di lavoro autonomo - totale netto compensi, proventi e redditi','UPF','','Modelli Unico')")

        ' Quadro RM gets a single UPF row in this release, so no other model has a tassazione
        ' separata row in this table from this method.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RM','TASSAZIONE SEPARATA','U-2012-RM015001','Redditi a tassazione separata - tassazione ordinaria','UPF','','Modelli Unico')")

        ' The value ends in MOBILITA'''. The first two quotes make one apostrophe in the stored
        ' text, and the third closes the literal.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('LM','REDDITO DEI SOGGETTI CON REGIME DELL''IMPRENDITORIA GIOVANILE E LAVORATORI IN MOBILITA''','U-2012-LM008001','Reddito netto','UPF','','Modelli Unico')")
        ' Both LM rows belong to UPF and share the same DescrizioneQuadro, written with two
        ' doubled apostrophes. Changing that text means changing both statements, or the two rows
        ' stop grouping together.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('LM','REDDITO DEI SOGGETTI CON REGIME DELL''IMPRENDITORIA GIOVANILE E LAVORATORI IN MOBILITA''','U-2012-LM010001','Reddito al netto delle perdite soggetto ad imposta sostitutiva','UPF','','Modelli Unico')")

        ' RN rows leave DescrizioneQuadro empty. The same description appears once per model
        ' prefix, each time with a different field code. For example, 'Reddito imponibile' is
        ' U-2012-RN004001, 6-2012-RN006002 and 8-2012-RN016001.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RN','','U-2012-RN004001','Reddito imponibile','UPF','','Modelli Unico')")
        ' 'Reddito imponibile' has no U50 row here. U50 has the three RN rows further down
        ' instead, each with a description of its own.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RN','','6-2012-RN006002','Reddito imponibile','U60','','Modelli Unico')")
        ' RN016001 is also the field part of the model '8' 'REDDITO IMPONIBILE IRPEF' filter for
        ' every year in FiltriTipoReddito. In the same way, U-2012-RN004001 matches the 'U' filter
        ' from 2007 onward and 6-2012-RN006002 matches the '6' filter.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RN','','8-2012-RN016001','Reddito imponibile','U61','','Modelli Unico')")
        ' 'Imposta netta' follows the same pattern as 'Reddito imponibile', with rows for UPF, U60
        ' and U61 and none for U50.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RN','','U-2012-RN026001','Imposta netta','UPF','','Modelli Unico')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RN','','6-2012-RN011001','Imposta netta','U60','','Modelli Unico')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RN','','8-2012-RN021001','Imposta netta','U61','','Modelli Unico')")
        ' The U50 RN rows use RN007001, RN010001 and RN011001. The last field part, RN011001, is
        ' also used by the U60 'Imposta netta' row above and the U61 row below. A code without its
        ' prefix, as FiltriTipoReddito stores it, would therefore match three different rows
        ' unless the model is matched too.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RN','','5-2012-RN007001','Plusvalenze','U50','','Modelli Unico')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RN','','5-2012-RN010001','Riserve costituite prima della trasformazione (art.170, comma 4)','U50','','Modelli Unico')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RN','','5-2012-RN011001','Redditi soggetti a tassazione separata','U50','','Modelli Unico')")
        ' The last two RN rows exist only for U61, and each carries a description no other model
        ' has.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RN','','8-2012-RN011001','Redditi derivanti dalla cessione di partecipazione','U61','','Modelli Unico')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RN','','8-2012-RN012001','Rimborso di oneri dedotti in precedenti esercizi','U61','','Modelli Unico')")

        ' The RV DescrizioneQuadro is written as ALL'' IRPEF, so the stored text has a space after
        ' the apostrophe. The Descrizione of the next two rows writes all''Irpef with no space.
        ' Any comparison of these texts has to use each spacing exactly as stored.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RV','ADDIZIONALE COMUNALE ALL'' IRPEF','U-2012-RV001001','Reddito imponibile','UPF','','Modelli Unico')")
        ' RV010001 and RV010002 share a field number and differ in the last three digits. Here
        ' those digits separate two descriptions of one field, the box and the amount, not two
        ' people, since these UPF rows leave Altro empty. The 'U' dovuta filter uses RV010002 from
        ' 2007 onward.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RV','ADDIZIONALE COMUNALE ALL'' IRPEF','U-2012-RV010001','Addizionale comunale all''Irpef dovuta - casella agevolazioni','UPF','','Modelli Unico')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('RV','ADDIZIONALE COMUNALE ALL'' IRPEF','U-2012-RV010002','Addizionale comunale all''Irpef dovuta - importo','UPF','','Modelli Unico')")

        ' The TN row reuses the description 'Reddito imponibile', which RN rows already carry for
        ' other models. Descrizione alone therefore does not identify a quadro, and Quadro or
        ' CodiceQuadro must be used.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('TN','IMPUTAZIONE DEL REDDITO E DELLE PERDITE PER TRASPARENZA','6-2012-TN004002','Reddito imponibile','U60','','Modelli Unico')")
        ' GN and GC store the same description, the same U60 model and the same field part 006002.
        ' They differ only in the two letters after the year, so those letters are the only part
        ' of CodiceQuadro that tells them apart.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('GN','DETERMINAZIONE DEL REDDITO COMPLESSIVO AI FINI DEL CONSOLIDATO','6-2012-GN006002','Reddito complessivo netto','U60','','Modelli Unico')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('GC','DETERMINAZIONE DEL REDDITO COMPLESSIVO IN PRESENZA DI OPERAZIONI STRAORDINARIE','6-2012-GC006002','Reddito complessivo netto','U60','','Modelli Unico')")

        ' PN has three descriptions for U60 and the same three for U61. U60 uses the fields 001,
        ' 002 and 031, and U61 uses 003, 004 and 031, so only the last pair shares a field part.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('PN','IMPUTAZIONE DEL REDDITO DEL TRUST','6-2012-PN001002','Reddito da imputare','U60','','Modelli Unico')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('PN','IMPUTAZIONE DEL REDDITO DEL TRUST','6-2012-PN002001','Perdita da imputare','U60','','Modelli Unico')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('PN','IMPUTAZIONE DEL REDDITO DEL TRUST','6-2012-PN031001','Redditi derivanti da imprese estere','U60','','Modelli Unico')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('PN','IMPUTAZIONE DEL REDDITO DEL TRUST','8-2012-PN003001','Reddito da imputare','U61','','Modelli Unico')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('PN','IMPUTAZIONE DEL REDDITO DEL TRUST','8-2012-PN004001','Perdita da imputare','U61','','Modelli Unico')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('PN','IMPUTAZIONE DEL REDDITO DEL TRUST','8-2012-PN031001','Redditi derivanti da imprese estere','U61','','Modelli Unico')")

        ' Modello 730 rows leave Modello empty and put the person in Altro instead. The codes come
        ' in pairs that differ in their last three digits: 001 for Dichiarante and 002 for
        ' Coniuge, as in PL001001 and PL001002. The model '3' filters in FiltriTipoReddito list
        ' such pairs, for example 'PL001001, PL001002'.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('A','TOTALE REDDITI DEI TERRENI','3-2012-PL001001','Totale reddito dominicale','','Dichiarante','Modello 730')")
        ' The Coniuge row repeats the Dichiarante row in every column except CodiceQuadro, whose
        ' last digit turns 1 into 2, and Altro. PL001 to PL005 are the same field parts listed by
        ' every year's model '3' filters for dominicale, agrario, fabbricati, lavoro dipendente
        ' and non dipendente income.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('A','TOTALE REDDITI DEI TERRENI','3-2012-PL001002','Totale reddito dominicale','','Coniuge','Modello 730')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('A','TOTALE REDDITI DEI TERRENI','3-2012-PL002001','Totale reddito agrario','','Dichiarante','Modello 730')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('A','TOTALE REDDITI DEI TERRENI','3-2012-PL002002','Totale reddito agrario','','Coniuge','Modello 730')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('B','TOTALE REDDITI DEI FABBRICATI','3-2012-PL003001','Totale reddito fabbricati','','Dichiarante','Modello 730')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('B','TOTALE REDDITI DEI FABBRICATI','3-2012-PL003002','Totale reddito fabbricati','','Coniuge','Modello 730')")
        ' The cedolare secca pair uses field PL006 and comes after PL003 because the rows are
        ' grouped by Quadro B, not ordered by code.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('B','TOTALE REDDITI DEI FABBRICATI','3-2012-PL006001','Imponibile cedolare secca','','Dichiarante','Modello 730')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('B','TOTALE REDDITI DEI FABBRICATI','3-2012-PL006002','Imponibile cedolare secca','','Coniuge','Modello 730')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('C','TOTALE REDDITI DA LAVORO DIPENDENTE E ASSIMILATI','3-2012-PL004001','Totale reddito di lavoro dipendente e assimilati','','Dichiarante','Modello 730')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('C','TOTALE REDDITI DA LAVORO DIPENDENTE E ASSIMILATI','3-2012-PL004002','Totale reddito di lavoro dipendente e assimilati','','Coniuge','Modello 730')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('D','ALTRI REDDITI','3-2012-PL005001','Totale altri redditi (utili, altri redditi di capitale, compensi di lavoro autonomo e redditi diversi)','','Dichiarante','Modello 730')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('D','ALTRI REDDITI','3-2012-PL005002','Totale altri redditi (utili, altri redditi di capitale, compensi di lavoro autonomo e redditi diversi)','','Coniuge','Modello 730')")
        ' Section F does not follow the 001/002 ending. The person is given by the letters after
        ' the year, FD for Dichiarante and FC for Coniuge, and both codes end in 001. For example,
        ' 3-2012-FD007001 and 3-2012-FC007001 share field 007 and differ only in FD and FC.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('F','SEZ.VI - SOGLIA DI ESENZIONE ADDIZIONALE COMUNALE','3-2012-FD007001','Soglia esenzione saldo addizionale comunale 2012','','Dichiarante','Modello 730')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('F','SEZ.VI - SOGLIA DI ESENZIONE ADDIZIONALE COMUNALE','3-2012-FC007001','Soglia esenzione saldo addizionale comunale 2012','','Coniuge','Modello 730')")
        ' The 008 rows repeat the 007 pattern for the second threshold, again with FD on the
        ' Dichiarante row and FC on the Coniuge row.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('F','SEZ.VI - SOGLIA DI ESENZIONE ADDIZIONALE COMUNALE','3-2012-FD008001','Soglia esenzione acconto addizionale comunale 2013','','Dichiarante','Modello 730')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('F','SEZ.VI - SOGLIA DI ESENZIONE ADDIZIONALE COMUNALE','3-2012-FC008001','Soglia esenzione acconto addizionale comunale 2013','','Coniuge','Modello 730')")
        ' These rows have an empty Quadro and are grouped only by DescrizioneQuadro.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','CALCOLO DELL''IRPEF','3-2012-PL014001','Reddito imponibile','','Dichiarante','Modello 730')")
        ' Each CALCOLO row comes as a Dichiarante and Coniuge pair ending in 001 and 002. The
        ' field parts PL014, PL071 and PL075 are the ones listed by the 2009 and 2010 model '3'
        ' filters in FiltriTipoReddito.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','CALCOLO DELL''IRPEF','3-2012-PL014002','Reddito imponibile','','Coniuge','Modello 730')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','CALCOLO DELL''IRPEF','3-2012-PL051001','Imposta netta','','Dichiarante','Modello 730')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','CALCOLO DELL''IRPEF','3-2012-PL051002','Imposta netta','','Coniuge','Modello 730')")
        ' The second CALCOLO group runs from PL071 to PL079, skipping some numbers, with the rows
        ' in ascending field order and each field given as a pair.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','CALCOLO DELL''ADDIZIONALE COMUNALE ALL''IRPEF','3-2012-PL071001','Reddito imponibile','','Dichiarante','Modello 730')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','CALCOLO DELL''ADDIZIONALE COMUNALE ALL''IRPEF','3-2012-PL071002','Reddito imponibile','','Coniuge','Modello 730')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','CALCOLO DELL''ADDIZIONALE COMUNALE ALL''IRPEF','3-2012-PL075001','Addizionale comunale all''IRPEF dovuta','','Dichiarante','Modello 730')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','CALCOLO DELL''ADDIZIONALE COMUNALE ALL''IRPEF','3-2012-PL075002','Addizionale comunale all''IRPEF dovuta','','Coniuge','Modello 730')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','CALCOLO DELL''ADDIZIONALE COMUNALE ALL''IRPEF','3-2012-PL076001','Addizionale comunale all''IRPEF risultante dalla certificazione','','Dichiarante','Modello 730')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','CALCOLO DELL''ADDIZIONALE COMUNALE ALL''IRPEF','3-2012-PL076002','Addizionale comunale all''IRPEF risultante dalla certificazione','','Coniuge','Modello 730')")
        ' Eccedenza uses field PL077. It sits between the certificazione row, PL076, and the
        ' acconto rows, PL078 and PL079, keeping the group in code order.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','CALCOLO DELL''ADDIZIONALE COMUNALE ALL''IRPEF','3-2012-PL077001','Eccedenza dell''addizionale comunale all''IRPEF risultante dalla precedente dichiarazione','','Dichiarante','Modello 730')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','CALCOLO DELL''ADDIZIONALE COMUNALE ALL''IRPEF','3-2012-PL077002','Eccedenza dell''addizionale comunale all''IRPEF risultante dalla precedente dichiarazione','','Coniuge','Modello 730')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','CALCOLO DELL''ADDIZIONALE COMUNALE ALL''IRPEF','3-2012-PL078001','Acconto addizionale comunale all''IRPEF per il 2013','','Dichiarante','Modello 730')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','CALCOLO DELL''ADDIZIONALE COMUNALE ALL''IRPEF','3-2012-PL078002','Acconto addizionale comunale all''IRPEF per il 2013','','Coniuge','Modello 730')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','CALCOLO DELL''ADDIZIONALE COMUNALE ALL''IRPEF','3-2012-PL079001','Acconto per l''addizionale comunale 2013 risultante dalla certificazione','','Dichiarante','Modello 730')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','CALCOLO DELL''ADDIZIONALE COMUNALE ALL''IRPEF','3-2012-PL079002','Acconto per l''addizionale comunale 2013 risultante dalla certificazione','','Coniuge','Modello 730')")

        ' Modello 770/S rows leave Quadro, Modello and Altro empty. Twenty-three single rows come
        ' first, followed by the DATI RELATIVI AI CONGUAGLI grid.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','','S-2012-DA000000','Progressivo comunicazione (individua il percettore delle somme nella dichiarazione)','','','Modello 770/S')")
        ' The DA codes end in 000000, 001010 and 001011. Unlike the DB rows, they also leave
        ' DescrizioneQuadro empty, so these rows carry no grouping text and can only be picked out
        ' by CodiceQuadro.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','','S-2012-DA001010','Categorie particolari','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','','S-2012-DA001011','Eventi eccezionali','','','Modello 770/S')")
        ' The DATI FISCALI rows all use position 001 in the three digits after DB and vary only
        ' the last three. DB001001 to DB001004 are the same fields named by the 'S' filters in
        ' FiltriTipoReddito for every year.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI FISCALI','S-2012-DB001001','Redditi per i quali è possibile fruire della deduzione di cui all''art. 13 c.1,2,3,4 del TUIR','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI FISCALI','S-2012-DB001002','Redditi per i quali è possibile fruire della sola deduzione di cui all''art. 13, c.5 del TUIR','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI FISCALI','S-2012-DB001003','Giorni per i quali spettano le deduzioni - lavoro dipendente','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI FISCALI','S-2012-DB001004','Giorni per i quali spettano le deduzioni - pensione','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI FISCALI','S-2012-DB001005','Ritenute IRPEF','','','Modello 770/S')")
        ' DB001009 to DB001013 cover the addizionale comunale amounts. Codes 006 to 008 are not
        ' loaded, so the sequence jumps from DB001005 to DB001009.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI FISCALI','S-2012-DB001009','Addizionale comunale all''IRPEF - saldo 2011','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI FISCALI','S-2012-DB001010','Addizionale comunale all''IRPEF - acconto 2012','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI FISCALI','S-2012-DB001011','Addizionale comunale all''IRPEF - saldo 2012','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI FISCALI','S-2012-DB001012','Addizionale comunale all''IRPEF - rapporti cessati 2012','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI FISCALI','S-2012-DB001013','Addizionale comunale all''IRPEF - acconto 2013','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI FISCALI','S-2012-DB001017','Addizionale comunale all''IRPEF sospesa - acconto 2013','','','Modello 770/S')")
        ' DB001019 is loaded here with its own description. The 2006 'S' filters 17 and 18 name
        ' the same field part under other descriptions, and nothing in this class links a filter's
        ' description to the description of a Quadri row.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI FISCALI','S-2012-DB001018','Addizionale comunale all''IRPEF sospesa - saldo 2013','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI FISCALI','S-2012-DB001019','Addizionale comunale all''IRPEF sospesa - su trattenute 2012 a saldo','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI FISCALI','S-2012-DB001020','Addizionale comunale all''IRPEF sospesa - su trattenute 2012 in acconto','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI FISCALI','S-2012-DB001024','Acconto addizionale comunale all''IRPEF','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI FISCALI','S-2012-DB001025','Acconto addizionale comunale all''IRPEF sospeso','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI FISCALI','S-2012-DB001038','Credito di addizionale comunale all''IRPEF non rimborsato','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI FISCALI','S-2012-DB001108','Detrazioni per oneri','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI FISCALI','S-2012-DB001129','Totale oneri sostenuti esclusi dai redditi indicati nei punti 1 e 2','','','Modello 770/S')")
        ' DB001130 is the last single row. The grid that follows starts again at position 001 with
        ' field 209, so the codes are not in one ascending sequence across the two parts.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI FISCALI','S-2012-DB001130','Totale oneri per i quali è prevista la detrazione d''imposta','','','Modello 770/S')")
        ' The conguagli grid repeats each field for 18 positions. The three digits after DB run
        ' from 001 to 018, and the last three digits name the field. Seven fields (209, 210, 211,
        ' 217, 218, 219, 220) times 18 gives 126 rows. With the 23 rows above, that makes the 149
        ' Modello 770/S rows. A field added to the grid needs all 18 positions.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB001209','Reddito conguagliato','','','Modello 770/S')")
        ' DB002209 differs from DB001209 only in the middle digits that give the position. All 18
        ' positions of one field are listed before the next field starts.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB002209','Reddito conguagliato','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB003209','Reddito conguagliato','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB004209','Reddito conguagliato','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB005209','Reddito conguagliato','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB006209','Reddito conguagliato','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB007209','Reddito conguagliato','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB008209','Reddito conguagliato','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB009209','Reddito conguagliato','','','Modello 770/S')")
        ' From position 010 onward the number still takes three digits, so DB010209 keeps the same
        ' length as DB001209 and sorts after DB009209 as text.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB010209','Reddito conguagliato','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB011209','Reddito conguagliato','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB012209','Reddito conguagliato','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB013209','Reddito conguagliato','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB014209','Reddito conguagliato','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB015209','Reddito conguagliato','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB016209','Reddito conguagliato','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB017209','Reddito conguagliato','','','Modello 770/S')")
        ' DB018209 closes the first field at position 018. The next statement starts again at
        ' position 001 with field 210.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB018209','Reddito conguagliato','','','Modello 770/S')")
        ' Field 210 runs through positions 001 to 018 in the same order as field 209, giving the
        ' second block of 18 rows.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB001210','Straordinario  conguagliato','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB002210','Straordinario  conguagliato','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB003210','Straordinario  conguagliato','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB004210','Straordinario  conguagliato','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB005210','Straordinario  conguagliato','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB006210','Straordinario  conguagliato','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB007210','Straordinario  conguagliato','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB008210','Straordinario  conguagliato','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB009210','Straordinario  conguagliato','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB010210','Straordinario  conguagliato','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB011210','Straordinario  conguagliato','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB012210','Straordinario  conguagliato','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB013210','Straordinario  conguagliato','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB014210','Straordinario  conguagliato','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB015210','Straordinario  conguagliato','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB016210','Straordinario  conguagliato','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB017210','Straordinario  conguagliato','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB018210','Straordinario  conguagliato','','','Modello 770/S')")
        ' Field 211 holds the Ritenute positions, again from 001 to 018. With its 18 rows the grid
        ' reaches 54 of its 126.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB001211','Ritenute','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB002211','Ritenute','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB003211','Ritenute','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB004211','Ritenute','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB005211','Ritenute','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB006211','Ritenute','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB007211','Ritenute','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB008211','Ritenute','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB009211','Ritenute','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB010211','Ritenute','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB011211','Ritenute','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB012211','Ritenute','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB013211','Ritenute','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB014211','Ritenute','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB015211','Ritenute','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB016211','Ritenute','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB017211','Ritenute','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB018211','Ritenute','','','Modello 770/S')")
        ' Field 217 starts the four addizionale comunale fields of the grid. The field number
        ' jumps from 211 to 217, and no fields between them are loaded.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB001217','Addizionale comunale acconto 2012','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB002217','Addizionale comunale acconto 2012','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB003217','Addizionale comunale acconto 2012','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB004217','Addizionale comunale acconto 2012','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB005217','Addizionale comunale acconto 2012','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB006217','Addizionale comunale acconto 2012','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB007217','Addizionale comunale acconto 2012','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB008217','Addizionale comunale acconto 2012','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB009217','Addizionale comunale acconto 2012','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB010217','Addizionale comunale acconto 2012','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB011217','Addizionale comunale acconto 2012','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB012217','Addizionale comunale acconto 2012','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB013217','Addizionale comunale acconto 2012','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB014217','Addizionale comunale acconto 2012','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB015217','Addizionale comunale acconto 2012','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB016217','Addizionale comunale acconto 2012','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB017217','Addizionale comunale acconto 2012','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB018217','Addizionale comunale acconto 2012','','','Modello 770/S')")
        ' Field 218 pairs with field 217, saldo instead of acconto, and has the same 18 positions.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB001218','Addizionale comunale saldo 2012','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB002218','Addizionale comunale saldo 2012','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB003218','Addizionale comunale saldo 2012','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB004218','Addizionale comunale saldo 2012','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB005218','Addizionale comunale saldo 2012','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB006218','Addizionale comunale saldo 2012','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB007218','Addizionale comunale saldo 2012','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB008218','Addizionale comunale saldo 2012','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB009218','Addizionale comunale saldo 2012','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB010218','Addizionale comunale saldo 2012','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB011218','Addizionale comunale saldo 2012','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB012218','Addizionale comunale saldo 2012','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB013218','Addizionale comunale saldo 2012','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB014218','Addizionale comunale saldo 2012','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB015218','Addizionale comunale saldo 2012','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB016218','Addizionale comunale saldo 2012','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB017218','Addizionale comunale saldo 2012','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB018218','Addizionale comunale saldo 2012','','','Modello 770/S')")
        ' Field 219 and field 220 below hold the suspended amounts, saldo first and then acconto.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB001219','Addizionale comunale a saldo sospesa','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB002219','Addizionale comunale a saldo sospesa','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB003219','Addizionale comunale a saldo sospesa','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB004219','Addizionale comunale a saldo sospesa','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB005219','Addizionale comunale a saldo sospesa','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB006219','Addizionale comunale a saldo sospesa','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB007219','Addizionale comunale a saldo sospesa','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB008219','Addizionale comunale a saldo sospesa','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB009219','Addizionale comunale a saldo sospesa','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB010219','Addizionale comunale a saldo sospesa','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB011219','Addizionale comunale a saldo sospesa','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB012219','Addizionale comunale a saldo sospesa','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB013219','Addizionale comunale a saldo sospesa','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB014219','Addizionale comunale a saldo sospesa','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB015219','Addizionale comunale a saldo sospesa','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB016219','Addizionale comunale a saldo sospesa','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB017219','Addizionale comunale a saldo sospesa','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB018219','Addizionale comunale a saldo sospesa','','','Modello 770/S')")
        ' Field 220 is the seventh and last field of the grid. Its 18 rows complete the count of
        ' 126.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB001220','Addizionale comunale in acconto sospesa','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB002220','Addizionale comunale in acconto sospesa','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB003220','Addizionale comunale in acconto sospesa','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB004220','Addizionale comunale in acconto sospesa','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB005220','Addizionale comunale in acconto sospesa','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB006220','Addizionale comunale in acconto sospesa','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB007220','Addizionale comunale in acconto sospesa','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB008220','Addizionale comunale in acconto sospesa','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB009220','Addizionale comunale in acconto sospesa','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB010220','Addizionale comunale in acconto sospesa','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB011220','Addizionale comunale in acconto sospesa','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB012220','Addizionale comunale in acconto sospesa','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB013220','Addizionale comunale in acconto sospesa','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB014220','Addizionale comunale in acconto sospesa','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB015220','Addizionale comunale in acconto sospesa','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB016220','Addizionale comunale in acconto sospesa','','','Modello 770/S')")
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB017220','Addizionale comunale in acconto sospesa','','','Modello 770/S')")
        ' This is the last grid row and the last statement of the release. Applica can write the
        ' new Versione only after this method has returned.
        DB.ExecQry("INSERT INTO Quadri(Quadro,DescrizioneQuadro,CodiceQuadro,Descrizione,Modello,Altro,DescrizioneModello) VALUES ('','DATI RELATIVI AI CONGUAGLI','S-2012-DB018220','Addizionale comunale in acconto sospesa','','','Modello 770/S')")

    End Sub

    ''' <summary>
    ''' This opens the ATECO load form when Ateco holds fewer than 1000 rows, so an empty table and
    ''' a partly loaded one both trigger it. The count is not taken again after the form closes. The
    ''' release goes on, and Versione is still moved to 46 whatever the form loaded.
    ''' </summary>
    Public Shared Sub ApplicaTabellaAteco()

        ' Qry and DT are local, so each call takes the count afresh, and nothing from the check is
        ' kept for a later run.
        Dim Qry As String
        ' Unlike the DataTables in GetDatabaseVersionInfo and ApplicaFiltriTipoReddito2010, this
        ' one is created before the call, so it is never Nothing when ExecQry is asked to fill it.
        Dim DT As New DataTable

        ' The count has no WHERE clause, so every Ateco row counts toward the threshold of 1000,
        ' whatever it contains.
        Qry = " SELECT COUNT(*) " & _
              " FROM Ateco "

        ' The count is fetched through the DataTable overload, as in ApplicaQuadri2007 and
        ' ApplicaQuadri2009. ApplicaIndicizzazioneQuadriValori and ApplicaFiltriTipoReddito call
        ' the one-argument form instead, because they test only whether the query raises.
        DB.ExecQry(Qry, DT)

        ' Calling ToString before CInt lets the count come back as whatever numeric type the
        ' provider returns. COUNT(*) always yields one row, so Rows(0) is present whenever the
        ' query succeeds.
        If CInt(DT.Rows(0)(0).ToString) < 1000 Then

            ' A new form instance is made on each call that passes the threshold, so nothing
            ' carries over from an earlier dialog. For example, with 0 or 999 rows the form opens,
            ' and with 1000 rows it does not.
            Dim ATECOForm2007 As New frmAttivitaEconomiche2007

            ' ShowDialog blocks until the form closes, so the later steps run only after the user
            ' has finished with it.
            ATECOForm2007.ShowDialog()


        End If

    End Sub

    ''' <summary>
    ''' This opens the Quadri reset form when Quadri holds fewer than 115 rows. The count covers
    ''' every row whatever its year. That is why this step has to run before ApplicaQuadri2009 and
    ''' ApplicaRelease20140915 put more rows in.
    ''' </summary>
    Public Shared Sub ApplicaQuadri2007()

        Dim Qry As String
        Dim DT As New DataTable

        Qry = " SELECT COUNT(*) " & _
              " FROM Quadri"

        ' There is no Try here, so a missing Quadri table raises out of this method and ends the
        ' release before ApplicaIndicizzazioneQuadriValori.
        DB.ExecQry(Qry, DT)

        ' Fewer than 115 rows, including zero, opens the form. At 115 or more the step is skipped,
        ' whichever rows they are.
        If CInt(DT.Rows(0)(0).ToString) < 115 Then

            ' For example, a Quadri with 114 rows opens the form and one with 115 rows does not.
            ' The form's result is not checked, and the release goes on as soon as ShowDialog
            ' returns.
            Dim ResetForm As New frmQuadri2007

            ResetForm.ShowDialog()


        End If

    End Sub


    ''' <summary>
    ''' This opens the indexing form only when counting DichiarazioniQuadri raises, which is how the
    ''' step detects that the table does not exist. Any other failure of the query opens the form
    ''' too. The count itself is not read, so an existing but empty table does not open the form.
    ''' </summary>
    Public Shared Sub ApplicaIndicizzazioneQuadriValori()

        ' Qry is built outside the Try, so only the ExecQry call is guarded.
        Dim Qry As String


        ' The COUNT value is never fetched. Any statement that raises when the table is missing
        ' would serve the same purpose here.
        Qry = " SELECT COUNT(*) " & _
              " FROM DichiarazioniQuadri  "

        ' Only the query sits in the Try. The form call is inside the Catch, so an exception
        ' raised by the form or its dialog is not caught in this method and reaches
        ' ApplicaRelease20140724.
        Try

            ' No DataTable is passed, because only whether the statement raises matters.
            DB.ExecQry(Qry)
        Catch ex As Exception

            ' For example, on a database where DichiarazioniQuadri was never created, the count
            ' raises and the form opens. On a later run where the table exists, the count succeeds
            ' and nothing is shown.
            Dim ImportForm As New frmIndicizzaQuadriValori
            ImportForm.ShowDialog()

        End Try

    End Sub

    ''' <summary>
    ''' This opens the 2009 form when no Quadri code contains '-2009-'. The pattern matches the year
    ''' segment of codes laid out like 'U-2012-RA011010'. A single 2009 row of any model is enough
    ''' to skip the form, so a partial 2009 load is not completed.
    ''' </summary>
    Public Shared Sub ApplicaQuadri2009()

        Dim Qry As String
        Dim DT As New DataTable

        ' The LIKE pattern has % on both sides, so the year segment may sit anywhere in the code.
        ' For example, 'U-2009-RA011010' matches and 'U-2012-RA011010' does not.
        Qry = " SELECT COUNT(*) " & _
            " FROM Quadri WHERE CodiceQuadro LIKE '%-2009-%'"

        ' ApplicaQuadri2007 has already counted Quadri earlier in the same release without a Try.
        ' If that count had raised, the release would not have got here, so at this point the
        ' query runs against an existing table.
        DB.ExecQry(Qry, DT)

        ' The test is for exactly zero, so a single matching row skips the form.
        If CInt(DT.Rows(0)(0).ToString) = 0 Then

            ' The local variable has the same name as the form's type, which Visual Basic allows.
            ' Inside this block the name refers to the new instance.
            Dim frmQuadri2009 As New frmQuadri2009

            frmQuadri2009.ShowDialog()

        End If

    End Sub

    ''' <summary>
    ''' Applica gli aggiornamenti della lista dei filtri che vengono utilizzati per filtrare i redditi nelle fiche
    ''' Controlla se la tabella dei filtri esiste altrimenti la crea, poi reinserisce la tabella dei filtri
    ''' </summary>
    Public Shared Sub ApplicaFiltriTipoReddito()

        ' Qry holds the count first and is then reassigned to the CREATE and to each INSERT in
        ' turn, so it always carries the statement that is about to run.
        Dim Qry As String


        Qry = " SELECT COUNT(*) " & _
              " FROM FiltriTipoReddito  "
        ' This is an existence test. If counting FiltriTipoReddito succeeds, the method does
        ' nothing, even when the table is empty or lacks some years. The old tables are dropped
        ' and the filters inserted only on the path where the count raises.
        Try

            ' No DataTable is passed, because a successful count ends the method whatever number
            ' it returns.
            DB.ExecQry(Qry)
        Catch ex As Exception

            ' Both DROPs run before the CREATE, so this path assumes Filtri and
            ' CodiciQuadriFiltriModello still exist. If either DROP raises, in the same way a
            ' missing table makes the count above raise, the exception leaves the Catch and
            ' FiltriTipoReddito is not created. The next run then takes this path again.
            DB.ExecQry("DROP TABLE Filtri")
            ' This second DROP runs only if the first one succeeded. If Filtri has been dropped
            ' and this statement then raises, a later run reaches the first DROP with Filtri
            ' already gone, and the failure happens there instead.
            DB.ExecQry("DROP TABLE CodiciQuadriFiltriModello")


            ' The CREATE is built from several pieces and sent as one statement. The backtick
            ' quoting follows the other CREATE statements in this class.
            Qry = " CREATE TABLE `FiltriTipoReddito` ( "
            ' No key or NOT NULL constraint is declared, so IDFiltro stays unique only through the
            ' literal values in the INSERTs.
            Qry &= " `IDFiltro` INTEGER ,"
            ' Anno is an INTEGER, so the WHERE in ApplicaFiltriTipoReddito2010 compares it with
            ' the bare number 2010 without quotes.
            Qry &= " `Anno` INTEGER,"
            ' The column name is CodiceModelllo, with three l's. It is spelled this way in the
            ' CREATE, in every INSERT below and in ApplicaFiltriTipoReddito2010, and anything that
            ' reads the filters needs the same spelling. It holds the one-character model prefix
            ' that starts the Quadri codes. Examples are '3' as in '3-2012-PL014001' (Modello 730)
            ' and 'S' as in 'S-2012-DB001001' (Modello 770/S).
            Qry &= " `CodiceModelllo` VARCHAR(10), "
            ' DescrizioneFiltro allows 255 characters. The longest descriptions inserted below,
            ' the 'S' rows that explain DB001003 and DB001004, stay well under that limit.
            Qry &= " `DescrizioneFiltro` VARCHAR(255), "
            ' ValoreFiltro also allows 255 characters. The longest value inserted below is two
            ' codes with their separator, far shorter than the limit.
            Qry &= " `ValoreFiltro` VARCHAR(255) "
            Qry &= " ) "

            ' Each INSERT below is a separate statement, so a failure partway leaves
            ' FiltriTipoReddito existing with only the earlier rows. The next run's count then
            ' succeeds, and this Catch is not entered again to complete the list.
            DB.ExecQry(Qry)


            ' IDFiltro is numbered by hand and runs on across years. 2006 uses 1 to 36, 2007 uses
            ' 37 to 70, 2008 uses 71 to 104 and 2009 uses 105 to 140. ApplicaFiltriTipoReddito2010
            ' continues with 141 to 176, so a new year starts at 177. ValoreFiltro holds field
            ' codes without the model and year prefix, separated by a comma and a space. For
            ' example, 'PL001001, PL001002' covers both the Dichiarante and the Coniuge field of a
            ' 730.
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (1, 2006, '3', 'REDDITO DOMINICALE ', 'PL001001, PL001002')"
            ' The first insert shows the layout used by all 140 rows: IDFiltro, the year, the
            ' model prefix, the description and then the list of field codes.
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (2, 2006, '3', 'REDDITO AGRARIO ', 'PL002001, PL002002')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (3, 2006, '3', 'REDDITO FABBRICATI ', 'PL003001, PL003002')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (4, 2006, '3', 'REDDITO LAVORO DIPENDENTE E ASSIMILATI ', 'PL004001, PL004002')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (5, 2006, '3', 'REDDITI NON DA LAVORO DIPENDENTI E ASSIMILATI', 'PL005001, PL005002')"
            DB.ExecQry(Qry)
            ' For 2006 the IRPEF imponibile fields are PL011001 and PL011002. The 2007 and 2008
            ' blocks use PL009 and the 2009 block uses PL014 for the same descriptions, so each
            ' year needs its own rows rather than a shared list.
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (6, 2006, '3', 'REDDITO IMPONIBILE IRPEF DICHIARANTE', 'PL011001')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (7, 2006, '3', 'REDDITO IMPONIBILE IRPEF CONIUGE', 'PL011002')"
            DB.ExecQry(Qry)
            ' Row 8 joins the codes of rows 6 and 7, so one filter selects both people at once,
            ' while rows 6 and 7 each select one person.
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (8, 2006, '3', 'REDDITO IMPONIBILE IRPEF', 'PL011001, PL011002')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (9, 2006, '3', 'REDDITO IMPONIBILE ADDIZIONALE COMUNALE DICHIARANTE', 'PL029001')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (10, 2006, '3', 'REDDITO IMPONIBILE ADDIZIONALE COMUNALE CONIUGE', 'PL029002')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (11, 2006, '3', 'REDDITO IMPONIBILE ADDIZIONALE COMUNALE IRPEF', 'PL029001, PL029002')"
            DB.ExecQry(Qry)
            ' ADDIZIONALE COMUNALE IRPEF DOVUTA closes the twelve model '3' rows of 2006, IDs 1 to
            ' 12. Its fields are PL033001 and PL033002 for this year only.
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (12, 2006, '3', 'ADDIZIONALE COMUNALE IRPEF DOVUTA', 'PL033001, PL033002')"
            DB.ExecQry(Qry)
            ' Model 'S' rows point at DB fields. Rows 17 and 18 carry the same value, 'DB001019',
            ' under two descriptions.
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (13, 2006, 'S', 'REDDITO TOTALE  PRODOTTO (REDDITO DA LAVORO DIPENDENTE O DI PENSIONE)', 'DB001001')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (14, 2006, 'S', 'REDDITO TOTALE  PRODOTTO (REDDITI NON DA LAVORO DIPENDENTE)', 'DB001002')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (15, 2006, 'S', 'REDDITO TOTALE  PRODOTTO (REDDITO DA LAVORO DIPENDENTE) - SE È COMPILATO QUESTO CAMPO I REDDITI DB001001 SONO SOLO DI LAVORO DIPENDENTE', 'DB001003')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (16, 2006, 'S', 'REDDITO TOTALE  PRODOTTO (REDDITI DI PENSIONE) -- SE È COMPILATO QUESTO CAMPO I REDDITI DB001001 SONO SOLO DI PENSIONE', 'DB001004')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (17, 2006, 'S', 'REDDITO IMPONIBILE DICHIARANTE', 'DB001019')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (18, 2006, 'S', 'REDDITO IMPONIBILE ADDIZIONALE DICHIARANTE', 'DB001019')"
            DB.ExecQry(Qry)
            ' Each model '8' row holds a single code. These four rows, 19 to 22, come back with
            ' the same codes in every later year under new IDs.
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (19, 2006, '8', 'REDDITO DOMINICALE', 'RA052009')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (20, 2006, '8', 'REDDITO AGRARIO ', 'RA052010')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (21, 2006, '8', 'REDDITO FABBRICATI ', 'RB035009')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (22, 2006, '8', 'REDDITO IMPONIBILE IRPEF', 'RN016001')"
            DB.ExecQry(Qry)
            ' The 'U' rows 23 to 32 take ten IDs, the largest group of the year after the twelve
            ' model '3' rows.
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (23, 2006, 'U', 'REDDITO DOMINICALE ', 'RA011009')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (24, 2006, 'U', 'REDDITO AGRARIO ', 'RA011010')"
            DB.ExecQry(Qry)
            ' Values are stored as written, trailing spaces included. Examples are 'RB011008 '
            ' here and 'RN006001  ' in row 29.
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (25, 2006, 'U', 'REDDITO FABBRICATI ', 'RB011008 ')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (26, 2006, 'U', 'REDDITO LAVORO DIPENDENTE E ASSIMILATI ', 'RC005002 ')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (27, 2006, 'U', 'REDDITI ASSIMILATI A CUI NON SPETTANO DEDUZIONI', 'RC009001')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (28, 2006, 'U', 'REDDITO LAVORO AUTONOMO', 'RE026001')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (29, 2006, 'U', 'REDDITO IMPONIBILE IRPEF', 'RN006001  ')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (30, 2006, 'U', 'REDDITO IMPONIBILE ADDIZIONALE COMUNALE', 'RV001001')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (31, 2006, 'U', 'ADDIZIONALE COMUNALE IRPEF DOVUTA', 'RV010001')"
            DB.ExecQry(Qry)
            ' Row 32 stores RN006001 without the trailing spaces that row 29 stores for the same
            ' field. The two values are different strings unless they are trimmed before they are
            ' compared.
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (32, 2006, 'U', 'REDDITI DI IMPRESA (SE C''È INDICATA L''ATTIVITÀ COME RE RG RF)', 'RN006001')"
            DB.ExecQry(Qry)
            ' Model '6' has a single filter per year, the IRPEF imponibile. In 2006 its code is
            ' RN005002, and from 2007 onward it is RN006002.
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (33, 2006, '6', 'REDDITO IMPONIBILE IRPEF', 'RN005002')"
            DB.ExecQry(Qry)
            ' The model '5' rows reuse RA052009 and RA052010, the codes also given to model '8'.
            ' Only CodiceModelllo separates them, so a reader has to filter on both columns.
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (34, 2006, '5', 'REDDITO DOMINICALE', 'RA052009')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (35, 2006, '5', 'REDDITO AGRARIO', 'RA052010')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (36, 2006, '5', 'REDDITO FABBRICATI', 'RB035008')"
            DB.ExecQry(Qry)
            '---------------------------------------
            'ANNO 2007
            '---------------------------------------
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (37, 2007, '3', 'REDDITO DOMINICALE ', 'PL001001, PL001002')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (38, 2007, '3', 'REDDITO AGRARIO ', 'PL002001, PL002002')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (39, 2007, '3', 'REDDITO FABBRICATI ', 'PL003001, PL003002')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (40, 2007, '3', 'REDDITO LAVORO DIPENDENTE E ASSIMILATI ', 'PL004001, PL004002')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (41, 2007, '3', 'REDDITI NON DA LAVORO DIPENDENTI E ASSIMILATI', 'PL005001, PL005002')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (42, 2007, '3', 'REDDITO IMPONIBILE IRPEF DICHIARANTE', 'PL009001')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (43, 2007, '3', 'REDDITO IMPONIBILE IRPEF CONIUGE', 'PL009002')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (44, 2007, '3', 'REDDITO IMPONIBILE IRPEF', 'PL009001, PL009002')"
            DB.ExecQry(Qry)
            ' The addizionale comunale fields move from PL029 in 2006 to PL035 in 2007, and the
            ' dovuta fields move from PL033 to PL039.
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (45, 2007, '3', 'REDDITO IMPONIBILE ADDIZIONALE COMUNALE DICHIARANTE', 'PL035001')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (46, 2007, '3', 'REDDITO IMPONIBILE ADDIZIONALE COMUNALE CONIUGE', 'PL035002')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (47, 2007, '3', 'REDDITO IMPONIBILE ADDIZIONALE COMUNALE IRPEF', 'PL035001, PL035002')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (48, 2007, '3', 'ADDIZIONALE COMUNALE IRPEF DOVUTA', 'PL039001, PL039002')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (49, 2007, 'S', 'REDDITO TOTALE  PRODOTTO (REDDITO DA LAVORO DIPENDENTE O DI PENSIONE)', 'DB001001')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (50, 2007, 'S', 'REDDITO TOTALE  PRODOTTO (REDDITI NON DA LAVORO DIPENDENTE)', 'DB001002')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (51, 2007, 'S', 'REDDITO TOTALE  PRODOTTO (REDDITO DA LAVORO DIPENDENTE) - SE È COMPILATO QUESTO CAMPO I REDDITI DB001001 SONO SOLO DI LAVORO DIPENDENTE', 'DB001003')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (52, 2007, 'S', 'REDDITO TOTALE  PRODOTTO (REDDITI DI PENSIONE) -- SE È COMPILATO QUESTO CAMPO I REDDITI DB001001 SONO SOLO DI PENSIONE', 'DB001004')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (53, 2007, '8', 'REDDITO DOMINICALE', 'RA052009')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (54, 2007, '8', 'REDDITO AGRARIO ', 'RA052010')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (55, 2007, '8', 'REDDITO FABBRICATI ', 'RB035009')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (56, 2007, '8', 'REDDITO IMPONIBILE IRPEF', 'RN016001')"
            DB.ExecQry(Qry)
            ' The 'U' block of 2007 changes several codes from 2006. Lavoro autonomo goes from
            ' RE026001 to RE025001, IRPEF imponibile from RN006001 to RN004001, and dovuta from
            ' RV010001 to RV010002.
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (57, 2007, 'U', 'REDDITO DOMINICALE ', 'RA011009')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (58, 2007, 'U', 'REDDITO AGRARIO ', 'RA011010')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (59, 2007, 'U', 'REDDITO FABBRICATI ', 'RB011008 ')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (60, 2007, 'U', 'REDDITO LAVORO DIPENDENTE E ASSIMILATI ', 'RC005002')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (61, 2007, 'U', 'REDDITI ASSIMILATI A CUI NON SPETTANO DEDUZIONI', 'RC009001')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (62, 2007, 'U', 'REDDITO LAVORO AUTONOMO', 'RE025001')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (63, 2007, 'U', 'REDDITO IMPONIBILE IRPEF', 'RN004001')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (64, 2007, 'U', 'REDDITO IMPONIBILE ADDIZIONALE COMUNALE', 'RV001001')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (65, 2007, 'U', 'ADDIZIONALE COMUNALE IRPEF DOVUTA', 'RV010002')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (66, 2007, 'U', 'REDDITI DI IMPRESA (SE C''È INDICATA L''ATTIVITÀ COME RE RG RF)', 'RN004001')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (67, 2007, '6', 'REDDITO IMPONIBILE IRPEF', 'RN006002')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (68, 2007, '5', 'REDDITO DOMINICALE', 'RA052009')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (69, 2007, '5', 'REDDITO AGRARIO', 'RA052010')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (70, 2007, '5', 'REDDITO FABBRICATI', 'RB035008')"
            DB.ExecQry(Qry)
            '---------------------------------------
            'ANNO 2008
            '---------------------------------------
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (71, 2008, '3', 'REDDITO DOMINICALE ', 'PL001001, PL001002')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (72, 2008, '3', 'REDDITO AGRARIO ', 'PL002001, PL002002')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (73, 2008, '3', 'REDDITO FABBRICATI ', 'PL003001, PL003002')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (74, 2008, '3', 'REDDITO LAVORO DIPENDENTE E ASSIMILATI ', 'PL004001, PL004002')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (75, 2008, '3', 'REDDITI NON DA LAVORO DIPENDENTI E ASSIMILATI', 'PL005001, PL005002')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (76, 2008, '3', 'REDDITO IMPONIBILE IRPEF DICHIARANTE', 'PL009001')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (77, 2008, '3', 'REDDITO IMPONIBILE IRPEF CONIUGE', 'PL009002')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (78, 2008, '3', 'REDDITO IMPONIBILE IRPEF', 'PL009001, PL009002')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (79, 2008, '3', 'REDDITO IMPONIBILE ADDIZIONALE COMUNALE DICHIARANTE', 'PL035001')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (80, 2008, '3', 'REDDITO IMPONIBILE ADDIZIONALE COMUNALE CONIUGE', 'PL035002')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (81, 2008, '3', 'REDDITO IMPONIBILE ADDIZIONALE COMUNALE IRPEF', 'PL035001, PL035002')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (82, 2008, '3', 'ADDIZIONALE COMUNALE IRPEF DOVUTA', 'PL039001, PL039002')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (83, 2008, 'S', 'REDDITO TOTALE  PRODOTTO (REDDITO DA LAVORO DIPENDENTE O DI PENSIONE)', 'DB001001')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (84, 2008, 'S', 'REDDITO TOTALE  PRODOTTO (REDDITI NON DA LAVORO DIPENDENTE)', 'DB001002')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (85, 2008, 'S', 'REDDITO TOTALE  PRODOTTO (REDDITO DA LAVORO DIPENDENTE) - SE È COMPILATO QUESTO CAMPO I REDDITI DB001001 SONO SOLO DI LAVORO DIPENDENTE', 'DB001003')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (86, 2008, 'S', 'REDDITO TOTALE  PRODOTTO (REDDITI DI PENSIONE) -- SE È COMPILATO QUESTO CAMPO I REDDITI DB001001 SONO SOLO DI PENSIONE', 'DB001004')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (87, 2008, '8', 'REDDITO DOMINICALE', 'RA052009')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (88, 2008, '8', 'REDDITO AGRARIO ', 'RA052010')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (89, 2008, '8', 'REDDITO FABBRICATI ', 'RB035009')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (90, 2008, '8', 'REDDITO IMPONIBILE IRPEF', 'RN016001')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (91, 2008, 'U', 'REDDITO DOMINICALE ', 'RA011009')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (92, 2008, 'U', 'REDDITO AGRARIO ', 'RA011010')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (93, 2008, 'U', 'REDDITO FABBRICATI ', 'RB011008')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (94, 2008, 'U', 'REDDITO LAVORO DIPENDENTE E ASSIMILATI ', 'RC005002')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (95, 2008, 'U', 'REDDITI ASSIMILATI A CUI NON SPETTANO DEDUZIONI', 'RC009001')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (96, 2008, 'U', 'REDDITO LAVORO AUTONOMO', 'RE025001')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (97, 2008, 'U', 'REDDITO IMPONIBILE IRPEF', 'RN004001')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (98, 2008, 'U', 'REDDITO IMPONIBILE ADDIZIONALE COMUNALE', 'RV001001')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (99, 2008, 'U', 'ADDIZIONALE COMUNALE IRPEF DOVUTA', 'RV010002')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (100, 2008, 'U', 'REDDITI DI IMPRESA (SE C''È INDICATA L''ATTIVITÀ COME RE RG RF)', 'RN004001')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (101, 2008, '6', 'REDDITO IMPONIBILE IRPEF', 'RN006002')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (102, 2008, '5', 'REDDITO DOMINICALE', 'RA052009')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (103, 2008, '5', 'REDDITO AGRARIO', 'RA052010')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (104, 2008, '5', 'REDDITO FABBRICATI', 'RB035008')"
            DB.ExecQry(Qry)
            '---------------------------------------
            'ANNO 2009
            '---------------------------------------
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (105, 2009, '3', 'REDDITO DOMINICALE ', 'PL001001, PL001002')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (106, 2009, '3', 'REDDITO AGRARIO ', 'PL002001, PL002002')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (107, 2009, '3', 'REDDITO FABBRICATI ', 'PL003001, PL003002')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (108, 2009, '3', 'REDDITO LAVORO DIPENDENTE E ASSIMILATI ', 'PL004001, PL004002')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (109, 2009, '3', 'REDDITI NON DA LAVORO DIPENDENTI E ASSIMILATI', 'PL005001, PL005002')"
            DB.ExecQry(Qry)
            ' The threshold filters pair an FD code with an FC code. These are the letters that
            ' separate Dichiarante from Coniuge in the section F rows of Quadri.
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (110, 2009, '3', 'SOGLIA ESENZIONE ADDIZIONALE COMUNALE 2009', 'FD007001, FC007002')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (111, 2009, '3', 'SOGLIA ESENZIONE ADDIZIONALE COMUNALE 2010', 'FD008001, FC008002')"
            DB.ExecQry(Qry)
            ' PL014001 and PL014002 are the same field parts that ApplicaRelease20140915 loads for
            ' the 730 'Reddito imponibile' under CALCOLO DELL'IRPEF.
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (112, 2009, '3', 'REDDITO IMPONIBILE IRPEF DICHIARANTE', 'PL014001')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (113, 2009, '3', 'REDDITO IMPONIBILE IRPEF CONIUGE', 'PL014002')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (114, 2009, '3', 'REDDITO IMPONIBILE IRPEF', 'PL014001, PL014002')"
            DB.ExecQry(Qry)
            ' PL071 matches the 730 'Reddito imponibile' rows under CALCOLO DELL'ADDIZIONALE
            ' COMUNALE ALL'IRPEF in the 2012 Quadri load.
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (115, 2009, '3', 'REDDITO IMPONIBILE ADDIZIONALE COMUNALE DICHIARANTE', 'PL071001')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (116, 2009, '3', 'REDDITO IMPONIBILE ADDIZIONALE COMUNALE CONIUGE', 'PL071002')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (117, 2009, '3', 'REDDITO IMPONIBILE ADDIZIONALE COMUNALE IRPEF', 'PL071001, PL071002')"
            DB.ExecQry(Qry)
            ' PL075 matches the 2012 Quadri rows for the addizionale comunale dovuta, the
            ' Dichiarante row ending in 001 and the Coniuge row ending in 002.
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (118, 2009, '3', 'ADDIZIONALE COMUNALE IRPEF DOVUTA', 'PL075001, PL075002')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (119, 2009, 'S', 'REDDITO TOTALE  PRODOTTO (REDDITO DA LAVORO DIPENDENTE O DI PENSIONE)', 'DB001001')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (120, 2009, 'S', 'REDDITO TOTALE  PRODOTTO (REDDITI NON DA LAVORO DIPENDENTE)', 'DB001002')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (121, 2009, 'S', 'REDDITO TOTALE  PRODOTTO (REDDITO DA LAVORO DIPENDENTE) - SE È COMPILATO QUESTO CAMPO I REDDITI DB001001 SONO SOLO DI LAVORO DIPENDENTE', 'DB001003')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (122, 2009, 'S', 'REDDITO TOTALE  PRODOTTO (REDDITI DI PENSIONE) -- SE È COMPILATO QUESTO CAMPO I REDDITI DB001001 SONO SOLO DI PENSIONE', 'DB001004')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (123, 2009, '8', 'REDDITO DOMINICALE', 'RA052009')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (124, 2009, '8', 'REDDITO AGRARIO ', 'RA052010')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (125, 2009, '8', 'REDDITO FABBRICATI ', 'RB035009')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (126, 2009, '8', 'REDDITO IMPONIBILE IRPEF', 'RN016001')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (127, 2009, 'U', 'REDDITO DOMINICALE ', 'RA011009')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (128, 2009, 'U', 'REDDITO AGRARIO ', 'RA011010')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (129, 2009, 'U', 'REDDITO FABBRICATI ', 'RB011008')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (130, 2009, 'U', 'REDDITO LAVORO DIPENDENTE E ASSIMILATI ', 'RC005002')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (131, 2009, 'U', 'REDDITI ASSIMILATI A CUI NON SPETTANO DEDUZIONI', 'RC009001')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (132, 2009, 'U', 'REDDITO LAVORO AUTONOMO', 'RE025001')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (133, 2009, 'U', 'REDDITO IMPONIBILE IRPEF', 'RN004001')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (134, 2009, 'U', 'REDDITO IMPONIBILE ADDIZIONALE COMUNALE', 'RV001001')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (135, 2009, 'U', 'ADDIZIONALE COMUNALE IRPEF DOVUTA', 'RV010002')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (136, 2009, 'U', 'REDDITI DI IMPRESA (SE C''È INDICATA L''ATTIVITÀ COME RE RG RF)', 'RN004001')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (137, 2009, '6', 'REDDITO IMPONIBILE IRPEF', 'RN006002')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (138, 2009, '5', 'REDDITO DOMINICALE', 'RA052009')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (139, 2009, '5', 'REDDITO AGRARIO', 'RA052010')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (140, 2009, '5', 'REDDITO FABBRICATI', 'RB035008')"
            ' Row 140 is the last insert of the Catch. Once it returns, FiltriTipoReddito holds
            ' 140 rows and none for 2010, so ApplicaFiltriTipoReddito2010, called next, adds the
            ' 2010 block in the same release.
            DB.ExecQry(Qry)


        End Try

    End Sub

    ''' <summary>
    ''' This adds the 2010 filters when FiltriTipoReddito has no row for 2010. It reads
    ''' FiltriTipoReddito without a Try, so the table must already exist. Applica ensures this by
    ''' calling ApplicaFiltriTipoReddito first.
    ''' </summary>
    Public Shared Sub ApplicaFiltriTipoReddito2010()

        Dim Qry As String
        ' This starts as Nothing. If DB.ExecQry leaves it Nothing, the Rows.Count test below
        ' raises.
        Dim DT As DataTable = Nothing


        ' Anno is compared with a bare number, which suits its INTEGER column. SELECT * fetches
        ' whole rows, although only how many come back is used below.
        Qry = " SELECT * " & _
              " FROM FiltriTipoReddito  " & _
              " WHERE Anno=2010 "

        ' If this raises, the release ends here. The earlier steps, forms and inserts included,
        ' stay done, but Versione is not advanced, so the next run tests every one of them again.
        DB.ExecQry(Qry, DT)

        ' One 2010 row of any model is enough to skip the block, so the test checks for presence,
        ' not completeness. A block that stopped partway is not finished on a later run. Rows for
        ' 2010 added by other code also suppress it.
        If DT.Rows.Count = 0 Then

            ' The 36 rows copy the 2009 set field for field. Only Anno changes, and IDFiltro moves
            ' up by 36, so 105 becomes 141 and 140 becomes 176. A 2011 block would start at 177.
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (141, 2010, '3', 'REDDITO DOMINICALE ', 'PL001001, PL001002')"
            ' For example, 2009 row 105, 'REDDITO DOMINICALE ' with 'PL001001, PL001002', comes
            ' back here as row 141 with the same text, trailing space included.
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (142, 2010, '3', 'REDDITO AGRARIO ', 'PL002001, PL002002')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (143, 2010, '3', 'REDDITO FABBRICATI ', 'PL003001, PL003002')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (144, 2010, '3', 'REDDITO LAVORO DIPENDENTE E ASSIMILATI ', 'PL004001, PL004002')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (145, 2010, '3', 'REDDITI NON DA LAVORO DIPENDENTI E ASSIMILATI', 'PL005001, PL005002')"
            DB.ExecQry(Qry)
            ' The threshold descriptions still name 2009 and 2010, copied unchanged from the 2009
            ' block. The year a filter belongs to is held in Anno, not in its description.
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (146, 2010, '3', 'SOGLIA ESENZIONE ADDIZIONALE COMUNALE 2009', 'FD007001, FC007002')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (147, 2010, '3', 'SOGLIA ESENZIONE ADDIZIONALE COMUNALE 2010', 'FD008001, FC008002')"
            DB.ExecQry(Qry)
            ' The 2010 IRPEF rows keep PL014 as in 2009, so the 730 codes do not move in this
            ' block.
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (148, 2010, '3', 'REDDITO IMPONIBILE IRPEF DICHIARANTE', 'PL014001')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (149, 2010, '3', 'REDDITO IMPONIBILE IRPEF CONIUGE', 'PL014002')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (150, 2010, '3', 'REDDITO IMPONIBILE IRPEF', 'PL014001, PL014002')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (151, 2010, '3', 'REDDITO IMPONIBILE ADDIZIONALE COMUNALE DICHIARANTE', 'PL071001')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (152, 2010, '3', 'REDDITO IMPONIBILE ADDIZIONALE COMUNALE CONIUGE', 'PL071002')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (153, 2010, '3', 'REDDITO IMPONIBILE ADDIZIONALE COMUNALE IRPEF', 'PL071001, PL071002')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (154, 2010, '3', 'ADDIZIONALE COMUNALE IRPEF DOVUTA', 'PL075001, PL075002')"
            DB.ExecQry(Qry)
            ' The four 'S' rows, 155 to 158, repeat the DB001001 to DB001004 fields that every
            ' year from 2007 onward uses unchanged.
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (155, 2010, 'S', 'REDDITO TOTALE  PRODOTTO (REDDITO DA LAVORO DIPENDENTE O DI PENSIONE)', 'DB001001')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (156, 2010, 'S', 'REDDITO TOTALE  PRODOTTO (REDDITI NON DA LAVORO DIPENDENTE)', 'DB001002')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (157, 2010, 'S', 'REDDITO TOTALE  PRODOTTO (REDDITO DA LAVORO DIPENDENTE) - SE È COMPILATO QUESTO CAMPO I REDDITI DB001001 SONO SOLO DI LAVORO DIPENDENTE', 'DB001003')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (158, 2010, 'S', 'REDDITO TOTALE  PRODOTTO (REDDITI DI PENSIONE) -- SE È COMPILATO QUESTO CAMPO I REDDITI DB001001 SONO SOLO DI PENSIONE', 'DB001004')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (159, 2010, '8', 'REDDITO DOMINICALE', 'RA052009')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (160, 2010, '8', 'REDDITO AGRARIO ', 'RA052010')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (161, 2010, '8', 'REDDITO FABBRICATI ', 'RB035009')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (162, 2010, '8', 'REDDITO IMPONIBILE IRPEF', 'RN016001')"
            DB.ExecQry(Qry)
            ' The 'U' block, 163 to 172, copies 2009 rows 127 to 136, so row 165 stores 'RB011008'
            ' without a trailing space.
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (163, 2010, 'U', 'REDDITO DOMINICALE ', 'RA011009')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (164, 2010, 'U', 'REDDITO AGRARIO ', 'RA011010')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (165, 2010, 'U', 'REDDITO FABBRICATI ', 'RB011008')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (166, 2010, 'U', 'REDDITO LAVORO DIPENDENTE E ASSIMILATI ', 'RC005002')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (167, 2010, 'U', 'REDDITI ASSIMILATI A CUI NON SPETTANO DEDUZIONI', 'RC009001')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (168, 2010, 'U', 'REDDITO LAVORO AUTONOMO', 'RE025001')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (169, 2010, 'U', 'REDDITO IMPONIBILE IRPEF', 'RN004001')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (170, 2010, 'U', 'REDDITO IMPONIBILE ADDIZIONALE COMUNALE', 'RV001001')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (171, 2010, 'U', 'ADDIZIONALE COMUNALE IRPEF DOVUTA', 'RV010002')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (172, 2010, 'U', 'REDDITI DI IMPRESA (SE C''È INDICATA L''ATTIVITÀ COME RE RG RF)', 'RN004001')"
            DB.ExecQry(Qry)
            ' Row 173 is the only model '6' filter for 2010. It keeps RN006002, as in 2007 to
            ' 2009.
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (173, 2010, '6', 'REDDITO IMPONIBILE IRPEF', 'RN006002')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (174, 2010, '5', 'REDDITO DOMINICALE', 'RA052009')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (175, 2010, '5', 'REDDITO AGRARIO', 'RA052010')"
            DB.ExecQry(Qry)
            Qry = "INSERT INTO FiltriTipoReddito (IDFiltro, Anno, CodiceModelllo, DescrizioneFiltro, ValoreFiltro) VALUES (176, 2010, '5', 'REDDITO FABBRICATI', 'RB035008')"
            ' Row 176 ends the block. A database that went through both filter steps in one
            ' release now holds 176 rows, and any later run finds 2010 rows and skips this block.
            DB.ExecQry(Qry)

        End If


    End Sub

End Class
