''' <summary>
''' Runs search, detail and print queries over tax declarations: each public method assembles an
''' Access-style SQL string and hands it to DB.ExecQry, which fills the DataTable that the method
''' then returns or reads. The search methods (DichiarazioniRicerca, DichiarazioniDatiStampa,
''' DichiarazioniRicercaExportModelli) share the same layout: one SELECT for models U, 3 and S,
''' labelled 'Persona fisica', joined by UNION to one for models 5, 6 and 8, labelled 'Persona
''' giuridica', with the same optional filters appended to each branch. FiltroTipoRedditoGenera and
''' ReplacePrefissoQuadro build SQL fragments that compare quadro codes on their last eight
''' characters. DichiarazioniDatiStampa copies its rows into the Dichiarazioni table of a
''' dsDichiarazione and uses ListaQuadriNonValuta to choose how each value is formatted.
''' </summary>
Public Class Dichiarazione

    ''' <summary>
    ''' Builds a WHERE fragment that keeps rows whose field ends in one of the comma-separated
    ''' codes, for example elencoCodici "A, B" gives RIGHT(campo,8) IN (x,y), where x and y are what
    ''' DB.fStr returns for "A" and "B"; campo is inserted into the SQL as given.
    ''' </summary>
    Public Function FiltroTipoRedditoGenera(ByVal campo As String, ByVal elencoCodici As String) As Object
        ' An empty elencoCodici still splits into one empty element, so the IN list then holds a
        ' single entry built from an empty string.
        Dim codice() As String = elencoCodici.Split(",")

        Dim filtro As String = ""
        Dim cod As String

        For Each cod In codice
            ' A comma goes in only once filtro already holds text, so the first code gets no
            ' leading separator.
            If filtro.Trim <> "" Then filtro = filtro & ","
            filtro = filtro & DB.fStr(cod.Trim)

        Next

        ' Only the last eight characters of the field are compared, the same cut that
        ' ReplacePrefissoQuadro applies to codes longer than eight characters.
        Return " RIGHT(" & campo & ",8) IN (" & filtro & ")"

    End Function

    ''' <summary>
    ''' Recupera le dichiarazioni in base al filtro della codice fiscale, cognome, comune domicilio, indirizzo
    ''' </summary>
    ''' <param name="codiceFisca">stringa da ricercare sul cod fisc</param>
    ''' <param name="cognome">stringa da ricercare sul cognome</param>
    ''' <param name="nome">stringa da ricercare sul nome</param>
    ''' <param name="comunedomicilio">stringa da ricercare sul comune domicilio</param>
    ''' <param name="indirizzo">stringa da ricercare sull indirizzo attuale</param>
    ''' <param name="tipopers">1 per persona fisica, 2 per persona giuridica</param>
    ''' <param name="modello">tipo modello, U,3,S,5,6,8</param>
    Public Function DichiarazioniRicerca(ByVal codiceFisca As String, ByVal cognome As String, ByVal nome As String, ByVal comunedomicilio As String, ByVal indirizzo As String, ByVal tipopers As Integer, ByVal anno As String, ByVal filtroIdentificativoTelematico As String, ByVal modello As String, ByVal filtroTipoRed As String, ByVal valda As String, ByVal vala As String) As DataTable
        ' Both UNION branches must produce the same number of columns in the same order, so any
        ' column added to one SELECT has to be added to the other at the same position; empty
        ' filter strings add no condition.
        Dim qry As String = ""
        Dim dt As New DataTable

        ' Natural-person branch; Cognome is aliased Denominazione so that it lines up with the
        ' company name column of the second branch.
        qry = " SELECT  Dichiarazioni.IDDichiarazione,Dichiarazioni.fIDFlusso,Dichiarazioni.TipoModello" & _
               ",Dichiarazioni.IdentificativoTelematico,Modelli.Descrizione AS DescrizioneModello" & _
              ",Flussi.Anno,'Persona fisica' AS TipoPersona" & _
              ",Dichiarazioni.CodiceFiscaleDichiarante,Dichiarazioni.Cognome AS Denominazione, Dichiarazioni.Nome"
        ' ValoreFiltro is added only when filtroTipoRed is set, and the same condition adds it to
        ' the second branch, so the column counts still match; numeric text becomes a long
        ' integer, anything else is kept as text.
        If filtroTipoRed <> "" Then qry += ",IIf(IsNumeric(DichiarazioniQuadri.ValoreContabile),CLng(DichiarazioniQuadri.ValoreContabile),DichiarazioniQuadri.ValoreContabile) AS ValoreFiltro "
        qry = qry & "," & DB.FormattaDataGGMMAAAA("Dichiarazioni.DataNascita") & " AS DataNascita, Comuni.comune AS ComuneNascita, Comuni.provincia AS ProvinciaNascita,Dichiarazioni.IndirizzoAttuale,comDomicilio.comune AS ComuneDomicilio,comDomicilio.provincia AS ProvinciaDomicilio "
        ' The left join to DichiarazioniQuadri yields one row per quadro of a declaration; when no
        ' quadro column is selected these rows are identical and the UNION below merges them into
        ' one.
        qry += " FROM ((((Dichiarazioni" & _
               "  LEFT JOIN Comuni ON Dichiarazioni.CodiceCatastaleNascita = Comuni.codice_catastale) " & _
               " LEFT JOIN Comuni comDomicilio ON Dichiarazioni.CodiceCatastaleDomicilio = comDomicilio.codice_catastale) " & _
               " LEFT JOIN Modelli ON Dichiarazioni.TipoModello = Modelli.CodiceModello) " & _
               " LEFT JOIN Flussi ON Dichiarazioni.fIDFlusso=Flussi.IDFlusso) " & _
               " LEFT JOIN DichiarazioniQuadri ON Dichiarazioni.IDDichiarazione=DichiarazioniQuadri.fIDDichiarazione  WHERE " & _
               " (Dichiarazioni.TipoModello='U' OR Dichiarazioni.TipoModello='3' OR Dichiarazioni.TipoModello='S') "

        ' The % on both sides makes each text filter a substring match anywhere in the field.
        If codiceFisca <> "" Then
            qry += " AND Dichiarazioni.CodiceFiscaleDichiarante LIKE " & DB.fStr("%" & codiceFisca & "%")
        End If

        If cognome <> "" Then
            qry += " AND Dichiarazioni.Cognome LIKE " & DB.fStr("%" & cognome & "%")
        End If

        If nome <> "" Then
            qry += " AND Dichiarazioni.Nome LIKE " & DB.fStr("%" & nome & "%")
        End If

        If comunedomicilio <> "" Then
            qry += " AND comDomicilio.comune LIKE " & DB.fStr("%" & comunedomicilio & "%")
        End If

        If indirizzo <> "" Then
            qry += " AND Dichiarazioni.IndirizzoAttuale LIKE " & DB.fStr("%" & indirizzo & "%")
        End If

        ' tipopers 0 keeps both branches, 1 keeps only this one, and any other value adds the
        ' always-false 1=0 here; the matching test in the second branch means 2 keeps only
        ' companies and values such as 3 return nothing.
        If tipopers <> 1 And tipopers <> 0 Then
            qry += " AND 1=0 "
        End If

        If modello <> "" Then
            qry += " AND Dichiarazioni.TipoModello=" & DB.fStr(modello)
        End If

        If anno <> "" Then
            qry += " AND Flussi.Anno=" & DB.fStr(anno)
        End If

        If filtroIdentificativoTelematico.Trim <> "" Then
            qry += " AND Dichiarazioni.IdentificativoTelematico=" & DB.fStr(filtroIdentificativoTelematico)
        End If

        ' Restricts rows to the requested quadro codes and, optionally, to a range of their
        ' values; all three conditions apply to the same joined DichiarazioniQuadri row.
        If filtroTipoRed <> "" Then
            qry &= " AND " & FiltroTipoRedditoGenera("DichiarazioniQuadri.CodiceQuadro", filtroTipoRed)
            If valda.Trim <> "" Then
                ' Non-numeric values are replaced by one less than the lower bound so that they
                ' fail the test: if Fn.cnInt(valda) gives 100, text becomes 99 and 99 >= 100 is
                ' false.
                qry = qry & " AND CLng(IIf(IsNumeric(DichiarazioniQuadri.ValoreContabile),DichiarazioniQuadri.ValoreContabile," & (Fn.cnInt(valda) - 1).ToString & "))>=" & Fn.cnInt(valda).ToString
            End If
            If vala.Trim <> "" Then
                ' Same technique for the upper bound: if Fn.cnInt(vala) gives 500, a non-numeric
                ' value becomes 501 and 501 <= 500 is false, so it is excluded.
                qry = qry & " AND CLng(IIf(IsNumeric(DichiarazioniQuadri.ValoreContabile),DichiarazioniQuadri.ValoreContabile," & (Fn.cnInt(vala) + 1).ToString & "))<=" & Fn.cnInt(vala).ToString
            End If
        End If

        ' UNION, unlike UNION ALL, also removes duplicate rows within each branch, which is what
        ' collapses the per-quadro rows.
        qry += " UNION "
        ' Company branch; Nome, and later the birth columns, are filled with '-' constants so that
        ' the column list stays aligned with the first branch.
        qry += " SELECT  Dichiarazioni.IDDichiarazione,Dichiarazioni.fIDFlusso,Dichiarazioni.TipoModello" & _
                ",Dichiarazioni.IdentificativoTelematico,Modelli.Descrizione AS DescrizioneModello" & _
                ",Flussi.Anno" & _
                ",'Persona giuridica' AS TipoPersona" & _
                ",Dichiarazioni.CodiceFiscaleDichiarante AS CodiceFiscaleDichiarante" & _
                ",Dichiarazioni.Denominazione,'-' AS Nome"
        If filtroTipoRed <> "" Then qry += ",IIf(IsNumeric(DichiarazioniQuadri.ValoreContabile),CLng(DichiarazioniQuadri.ValoreContabile),DichiarazioniQuadri.ValoreContabile) AS ValoreFiltro "
        qry += ",'-' AS DataNascita,'-' AS ComuneNascita,'-' AS ProvinciaNascita,Dichiarazioni.IndirizzoAttuale,comDomicilio.comune AS ComuneDomicilio,comDomicilio.provincia AS ProvinciaDomicilio "
        qry += " FROM (((Dichiarazioni" & _
                "  LEFT JOIN Comuni comDomicilio ON Dichiarazioni.CodiceCatastaleDomicilio = comDomicilio.codice_catastale) " & _
                " LEFT JOIN Modelli ON Dichiarazioni.TipoModello = Modelli.CodiceModello) " & _
                " LEFT JOIN Flussi ON Dichiarazioni.fIDFlusso=Flussi.IDFlusso) LEFT JOIN DichiarazioniQuadri ON Dichiarazioni.IDDichiarazione=DichiarazioniQuadri.fIDDichiarazione" & _
                " WHERE  (Dichiarazioni.TipoModello='5' OR Dichiarazioni.TipoModello='6' OR Dichiarazioni.TipoModello='8') "

        If codiceFisca <> "" Then
            qry = qry & " AND Dichiarazioni.CodiceFiscaleDichiarante LIKE " & DB.fStr("%" & codiceFisca & "%")
        End If

        ' For companies the cognome search text is matched against Denominazione, the column that
        ' sits in the surname position of the result.
        If cognome <> "" Then
            qry = qry & " AND Dichiarazioni.Denominazione LIKE " & DB.fStr("%" & cognome & "%")
        End If


        If comunedomicilio <> "" Then
            qry += " AND comDomicilio.comune LIKE " & DB.fStr("%" & comunedomicilio & "%")
        End If

        If indirizzo <> "" Then
            qry += " AND Dichiarazioni.IndirizzoAttuale LIKE " & DB.fStr("%" & indirizzo & "%")
        End If

        ' Empties this branch unless tipopers is 0 or 2.
        If tipopers <> 2 And tipopers <> 0 Then
            qry += " AND 1=0 "
        End If

        ' Companies have no first name, so any nome filter leaves only natural persons in the
        ' result.
        If nome <> "" Then
            qry += " AND 1=0"
        End If
        If modello <> "" Then
            qry += " AND Dichiarazioni.TipoModello=" & DB.fStr(modello)
        End If

        If anno <> "" Then
            qry += " AND Flussi.Anno=" & DB.fStr(anno)
        End If

        If filtroIdentificativoTelematico.Trim <> "" Then
            qry += " AND Dichiarazioni.IdentificativoTelematico=" & DB.fStr(filtroIdentificativoTelematico)
        End If

        If filtroTipoRed <> "" Then
            qry &= " AND " & FiltroTipoRedditoGenera("DichiarazioniQuadri.CodiceQuadro", filtroTipoRed)
            If valda.Trim <> "" Then
                qry = qry & " AND CLng(IIf(IsNumeric(DichiarazioniQuadri.ValoreContabile),DichiarazioniQuadri.ValoreContabile," & (Fn.cnInt(valda) - 1).ToString & "))>=" & Fn.cnInt(valda).ToString
            End If
            If vala.Trim <> "" Then
                qry = qry & " AND CLng(IIf(IsNumeric(DichiarazioniQuadri.ValoreContabile),DichiarazioniQuadri.ValoreContabile," & (Fn.cnInt(vala) + 1).ToString & "))<=" & Fn.cnInt(vala).ToString
            End If
        End If

        ' Column 7 of the first SELECT is TipoPersona, so natural persons ('Persona fisica') sort
        ' before companies ('Persona giuridica'); the order within each group is left to the
        ' database.
        qry += " ORDER BY 7"

        DB.ExecQry(qry, dt)

        Return dt



    End Function

    ''' <summary>
    ''' Wraps a code field in an IIf that keeps its last eight characters when it is longer than
    ''' eight, for example a ten-character code loses its first two characters, and leaves shorter
    ''' codes unchanged.
    ''' </summary>
    Public Function ReplacePrefissoQuadro(ByVal campo As String) As String
        Return "IIf(Len(" & campo & ")>8,Right(" & campo & ",8)," & campo & ")"

    End Function

    ''' <summary>
    ''' Looks in the same year for another model-3 declaration that shares identificativoTelematico
    ''' but has a different tax code; on a match it writes that code into cfConiuge and returns
    ''' True.
    ''' </summary>
    Public Function DichiarazioneCongiunta(ByVal anno As String, ByVal cf As String, ByVal identificativoTelematico As String, ByRef cfConiuge As String) As Boolean
        ' dt starts as Nothing and dt.Rows is read right after the query, so this method depends
        ' on DB.ExecQry assigning a table to it.
        Dim dt As DataTable = Nothing
        Dim qry As String

        qry = "  SELECT CodiceFiscaleDichiarante "
        qry &= " FROM Dichiarazioni "
        qry &= "        INNER JOIN Flussi ON Dichiarazioni.fIDFlusso=Flussi.IDFlusso "
        qry &= " WHERE Anno=" & DB.fStr(anno)
        qry &= "        AND Dichiarazioni.TipoModello='3' "
        ' Excluding the caller's own tax code keeps the declaration being checked from matching
        ' itself.
        qry &= "        AND Dichiarazioni.CodiceFiscaleDichiarante<>" & DB.fStr(cf)
        qry &= "        AND Dichiarazioni.IdentificativoTelematico=" & DB.fStr(identificativoTelematico)

        DB.ExecQry(qry, dt)

        ' On no match cfConiuge keeps whatever value the caller passed in.
        If dt.Rows.Count = 0 Then Return False

        ' With several matches only the first row returned is used.
        cfConiuge = dt.Rows(0).Item("CodiceFiscaleDichiarante").ToString
        Return True
    End Function

    ''' <summary>
    ''' Returns the quadro lines of one declaration, with codes cut to eight characters by
    ''' ReplacePrefissoQuadro and numeric values converted to long integers.
    ''' </summary>
    Public Function OttieniQuadriValoriDichiarazione(ByVal IDDichiara As String, ByVal modello As String) As DataTable
        Dim qry As String = ""
        Dim dt As New DataTable
        ' Model S adds a DescrizioneNaturaReddito column; every other model goes through the else
        ' branch without it.
        If modello = "S" Then
            qry = qry & " SELECT NumeroOrdine AS Campo,Quadri.Quadro,Quadri.DescrizioneQuadro, " & ReplacePrefissoQuadro("DichiarazioniQuadri.CodiceQuadro") & " AS CodiceQuadro,Quadri.Descrizione ,"
            qry += "        IIf(IsNumeric(DichiarazioniQuadri.ValoreContabile),CLng(DichiarazioniQuadri.ValoreContabile),DichiarazioniQuadri.ValoreContabile) AS ValoreContabile,"
            qry += "        NaturaReddito.DescrizioneNaturaReddito "
            qry += " FROM ((Dichiarazioni "
            qry += "        LEFT JOIN DichiarazioniQuadri ON Dichiarazioni.IDDichiarazione=DichiarazioniQuadri.fIDDichiarazione)"
            qry += "        LEFT JOIN Quadri ON DichiarazioniQuadri.CodiceQuadro = Quadri.CodiceQuadro) "
            ' Here ValoreContabile is used as a key into NaturaReddito; values that match no code
            ' leave DescrizioneNaturaReddito null.
            qry += "        LEFT JOIN NaturaReddito ON DichiarazioniQuadri.ValoreContabile=NaturaReddito.CodiceNaturaReddito "
            qry += " WHERE Dichiarazioni.IDDichiarazione=" & DB.fNum(IDDichiara)
            ' Requiring the quadro's foreign key in the WHERE makes the left join act as an inner
            ' join, so a declaration without quadri returns an empty table.
            qry += "        AND  DichiarazioniQuadri.fIDDichiarazione=" & DB.fNum(IDDichiara)

        Else
            qry = qry & " SELECT NumeroOrdine AS Campo,Quadri.Quadro,Quadri.DescrizioneQuadro, " & ReplacePrefissoQuadro("DichiarazioniQuadri.CodiceQuadro") & " AS CodiceQuadro,Quadri.Descrizione ,"
            qry += "        IIf(IsNumeric(DichiarazioniQuadri.ValoreContabile),CLng(DichiarazioniQuadri.ValoreContabile),DichiarazioniQuadri.ValoreContabile) AS ValoreContabile "
            qry += " FROM (Dichiarazioni "
            qry += "        LEFT JOIN DichiarazioniQuadri ON Dichiarazioni.IDDichiarazione=DichiarazioniQuadri.fIDDichiarazione) "
            qry += "        LEFT JOIN Quadri ON DichiarazioniQuadri.CodiceQuadro = Quadri.CodiceQuadro "
            qry += " WHERE Dichiarazioni.IDDichiarazione=" & DB.fNum(IDDichiara)
            ' Same restriction as in the model S branch: no quadri means no rows.
            qry += "        AND  DichiarazioniQuadri.fIDDichiarazione=" & DB.fNum(IDDichiara)
        End If

        DB.ExecQry(qry, dt)

        Return dt
    End Function

    ''' <summary>
    ''' Returns every column of Modelli ordered by description.
    ''' </summary>
    Public Function ModelliLista() As DataTable
        Dim qry As String = "SELECT * FROM Modelli ORDER BY Descrizione"
        Dim dt As New DataTable

        DB.ExecQry(qry, dt)

        Return dt
    End Function
    ''' <summary>
    ''' Returns the value/description pairs for one year and model code, sorted by description; anno
    ''' goes through DB.fNum here, while the search methods pass years through DB.fStr.
    ''' </summary>
    Public Function FiltriTipiRedditiModello(ByVal anno As String, ByVal codMode As String) As DataTable
        Dim qry As String = " SELECT ValoreFiltro, DescrizioneFiltro " & _
                            " FROM FiltriTipoReddito " & _
                            " WHERE Anno=" & DB.fNum(anno) & " AND CodiceModelllo= " & DB.fStr(codMode)
        qry += " ORDER BY DescrizioneFiltro "
        Dim dt As New DataTable

        DB.ExecQry(qry, dt)

        Return dt
    End Function

    ''' <summary>
    ''' Loads the header of one declaration with its lookups (model, municipalities, ATECO
    ''' descriptions for the RE, RF and RG activity codes) and returns the first row, or Nothing
    ''' when the ID matches nothing.
    ''' </summary>
    Public Function OttieniInfoDichiarazione(ByVal IDDichiar As String, ByVal flagFisica As Boolean) As DataRow
        Dim qry As String = ""
        Dim dt As New DataTable

        ' flagFisica picks the column set: the natural-person query adds name, sex, birth data and
        ' FlagDichiaranteConiuge; the other adds Denominazione, NaturaGiuridica, Situazione,
        ' Stato, Onlus and SettoreOnlus. The caller must read the columns that match the flag it
        ' passed.
        If flagFisica Then
            qry = " SELECT Dichiarazioni.IDDichiarazione,Flussi.Anno,Dichiarazioni.TipoModello,Modelli.Descrizione AS DescrizioneModello,Dichiarazioni.CodiceFiscaleSostituto," & _
                            " Dichiarazioni.fIDFlusso, Dichiarazioni.IdentificativoTelematico, Dichiarazioni.CodiceFiscaleDichiarante, Dichiarazioni.Cognome,Dichiarazioni.FlagDichiaranteConiuge," & _
                            " Dichiarazioni.Nome, " & DB.FormattaDataGGMMAAAA("Dichiarazioni.DataNascita") & " AS DataNascita,Dichiarazioni.CodiceCatastaleNascita, ComuneNascita.comune AS ComuneNascita," & _
                            " ComuneNascita.provincia AS ProvinciaNascita, ComuneNascita.cap AS CAPNascita," & _
                            " ComuneDomicilio.comune AS ComuneDomicilio, ComuneDomicilio.provincia AS ProvinciaDOmicilio, ComuneDomicilio.cap AS CAPDomicilio," & _
                            " ComuneDomicilioAttuale.comune AS ComuneDomicilioAttuale, ComuneDomicilioAttuale.provincia AS ProvinciaDomicilioAttuale," & _
                            " ComuneDomicilioAttuale.cap AS CAPDomicilioAttuale, Dichiarazioni.Sesso, Dichiarazioni.IndirizzoAttuale," & _
                            "Dichiarazioni.CodiceAttivitaRe,Dichiarazioni.CodiceAttivitaRf,Dichiarazioni.CodiceAttivitaRg," & _
                            "AtecoRE.Descrizione AS DescrizioneRE,AtecoRF.Descrizione AS DescrizioneRF,AtecoRG.Descrizione AS DescrizioneRG " & _
                            " FROM (((((((Dichiarazioni " & _
                            " LEFT JOIN Comuni AS ComuneDomicilio ON Dichiarazioni.CodiceCatastaleDomicilio = ComuneDomicilio.codice_catastale) " & _
                            " LEFT JOIN Comuni AS ComuneDomicilioAttuale ON Dichiarazioni.CodiceCatastaleDomicilioAttuale = ComuneDomicilioAttuale.codice_catastale) " & _
                            " LEFT JOIN Comuni AS ComuneNascita ON Dichiarazioni.CodiceCatastaleNascita = ComuneNascita.codice_catastale) " & _
                            " LEFT JOIN Modelli ON Dichiarazioni.TipoModello = Modelli.CodiceModello) " & _
                            " LEFT JOIN Ateco AS AtecoRE ON Dichiarazioni.CodiceAttivitaRe = AtecoRE.CodiceAttivita) " & _
                            " LEFT JOIN Ateco AS AtecoRF ON Dichiarazioni.CodiceAttivitaRf = AtecoRF.CodiceAttivita) " & _
                            " LEFT JOIN Ateco AS AtecoRG ON Dichiarazioni.CodiceAttivitaRg = AtecoRG.CodiceAttivita) " & _
                            " LEFT JOIN Flussi ON Dichiarazioni.fIDFlusso=Flussi.IDFlusso " & _
                            " WHERE IDDichiarazione=" & DB.fNum(IDDichiar)
        Else
            qry = " SELECT Dichiarazioni.IDDichiarazione,Flussi.Anno,Dichiarazioni.TipoModello,Modelli.Descrizione AS DescrizioneModello,Dichiarazioni.CodiceFiscaleSostituto," & _
                            " Dichiarazioni.fIDFlusso, Dichiarazioni.IdentificativoTelematico, Dichiarazioni.CodiceFiscaleDichiarante, Dichiarazioni.Denominazione,Dichiarazioni.NaturaGiuridica,Dichiarazioni.Situazione,Dichiarazioni.Stato,Dichiarazioni.Onlus,Dichiarazioni.SettoreOnlus, " & _
                            " ComuneDomicilio.comune AS ComuneDomicilio, ComuneDomicilio.provincia AS ProvinciaDOmicilio, ComuneDomicilio.cap AS CAPDomicilio," & _
                            " ComuneDomicilioAttuale.comune AS ComuneDomicilioAttuale, ComuneDomicilioAttuale.provincia AS ProvinciaDomicilioAttuale," & _
                            " ComuneDomicilioAttuale.cap AS CAPDomicilioAttuale, Dichiarazioni.IndirizzoAttuale," & _
                            "Dichiarazioni.CodiceAttivitaRe,Dichiarazioni.CodiceAttivitaRf,Dichiarazioni.CodiceAttivitaRg," & _
                            "AtecoRE.Descrizione AS DescrizioneRE,AtecoRF.Descrizione AS DescrizioneRF,AtecoRG.Descrizione AS DescrizioneRG  " & _
                            " FROM ((((((Dichiarazioni " & _
                            " LEFT JOIN Comuni AS ComuneDomicilio ON Dichiarazioni.CodiceCatastaleDomicilio = ComuneDomicilio.codice_catastale) " & _
                            " LEFT JOIN Comuni AS ComuneDomicilioAttuale ON Dichiarazioni.CodiceCatastaleDomicilioAttuale = ComuneDomicilioAttuale.codice_catastale) " & _
                            " LEFT JOIN Modelli ON Dichiarazioni.TipoModello = Modelli.CodiceModello) " & _
                            " LEFT JOIN Ateco AS AtecoRE ON Dichiarazioni.CodiceAttivitaRe = AtecoRE.CodiceAttivita) " & _
                            " LEFT JOIN Ateco AS AtecoRF ON Dichiarazioni.CodiceAttivitaRf = AtecoRF.CodiceAttivita) " & _
                            " LEFT JOIN Ateco AS AtecoRG ON Dichiarazioni.CodiceAttivitaRg = AtecoRG.CodiceAttivita) " & _
                            " LEFT JOIN Flussi ON Dichiarazioni.fIDFlusso=Flussi.IDFlusso " & _
                            " WHERE IDDichiarazione=" & DB.fNum(IDDichiar)
        End If
        ' Each Ateco alias is a separate left join, so a missing activity code only leaves that
        ' one description null.
        DB.ExecQry(qry, dt)

        ' IDDichiarazione should select at most one row; if more come back, only the first is
        ' returned.
        If dt.Rows.Count > 0 Then Return dt.Rows(0)

        Return Nothing
    End Function

    ''' <summary>
    ''' Applies the same filters as DichiarazioniRicerca, without the IdentificativoTelematico
    ''' filter, but returns one row per declaration and quadro, copied into the typed Dichiarazioni
    ''' table of a new dsDichiarazione.
    ''' </summary>
    Public Function DichiarazioniDatiStampa(ByVal codiceFisca As String, ByVal cognome As String, ByVal nome As String, ByVal comunedomicilio As String, ByVal indirizzo As String, ByVal tipopers As Integer, ByVal anno As String, ByVal modello As String, ByVal filtroTipoRed As String, ByVal valda As String, ByVal vala As String) As DataTable
        Dim qry As String = ""
        Dim dt As New DataTable

        Dim dsDic As New dsDichiarazione

        Dim row As DataRow
        Dim rowD As DataRow

        ' Quadro columns come from a second left join to Quadri, and CodiceQuadro is cut to its
        ' last eight characters, so a declaration appears once per quadro line.
        qry = " SELECT Dichiarazioni.IDDichiarazione,Dichiarazioni.fIDFlusso,Dichiarazioni.IdentificativoTelematico,Modelli.Descrizione AS DescrizioneModello,Flussi.Anno,'Persona fisica' AS TipoPersona,Dichiarazioni.CodiceFiscaleDichiarante,Dichiarazioni.Cognome AS Denominazione, Dichiarazioni.Nome," & _
                    DB.FormattaDataGGMMAAAA("Dichiarazioni.DataNascita") & " AS DataNascita, Comuni.comune AS ComuneNascita, Comuni.provincia AS ProvinciaNascita,Dichiarazioni.IndirizzoAttuale" & _
                    ",comDomicilio.comune AS ComuneDomicilio,comDomicilio.provincia AS ProvinciaDomicilio" & _
                    ",Quadri.Quadro,Quadri.DescrizioneQuadro, " & ReplacePrefissoQuadro("Quadri.CodiceQuadro") & " AS CodiceQuadro,Quadri.Descrizione ,DichiarazioniQuadri.ValoreContabile "

        ' A quadro code with no Quadri entry leaves Quadro, DescrizioneQuadro, CodiceQuadro and
        ' Descrizione null, but ValoreContabile is still read from DichiarazioniQuadri.
        qry += " FROM (((((Dichiarazioni " & _
               "        LEFT JOIN Comuni ON Dichiarazioni.CodiceCatastaleNascita = Comuni.codice_catastale) " & _
               "        LEFT JOIN Comuni comDomicilio ON Dichiarazioni.CodiceCatastaleDomicilio = comDomicilio.codice_catastale) " & _
               "        LEFT JOIN Modelli ON Dichiarazioni.TipoModello = Modelli.CodiceModello) " & _
               "        LEFT JOIN Flussi ON Dichiarazioni.fIDFlusso=Flussi.IDFlusso) " & _
               "        LEFT JOIN DichiarazioniQuadri ON Dichiarazioni.IDDichiarazione=DichiarazioniQuadri.fIDDichiarazione) " & _
               "        LEFT JOIN Quadri ON DichiarazioniQuadri.CodiceQuadro = Quadri.CodiceQuadro  WHERE  Dichiarazioni.TipoModello IN ('U','3','S') "

        If codiceFisca <> "" Then
            qry += " AND Dichiarazioni.CodiceFiscaleDichiarante LIKE " & DB.fStr("%" & codiceFisca & "%")
        End If

        If cognome <> "" Then
            qry += " AND Dichiarazioni.Cognome LIKE " & DB.fStr("%" & cognome & "%")
        End If

        If nome <> "" Then
            qry += " AND Dichiarazioni.Nome LIKE " & DB.fStr("%" & nome & "%")
        End If

        If comunedomicilio <> "" Then
            qry += " AND comDomicilio.comune LIKE " & DB.fStr("%" & comunedomicilio & "%")
        End If

        If indirizzo <> "" Then
            qry += " AND Dichiarazioni.IndirizzoAttuale LIKE " & DB.fStr("%" & indirizzo & "%")
        End If

        If tipopers <> 1 And tipopers <> 0 Then
            qry += " AND 1=0 "
        End If

        If modello <> "" Then
            qry += " AND Dichiarazioni.TipoModello=" & DB.fStr(modello)
        End If

        If anno <> "" Then
            qry += " AND Flussi.Anno=" & DB.fStr(anno)
        End If

        ' The range filters work as in DichiarazioniRicerca; with a quadro filter, only the
        ' matching quadro lines are printed.
        If filtroTipoRed <> "" Then
            qry &= " AND " & FiltroTipoRedditoGenera("DichiarazioniQuadri.CodiceQuadro", filtroTipoRed)
            If valda.Trim <> "" Then
                qry = qry & " AND CLng(IIf(IsNumeric(DichiarazioniQuadri.ValoreContabile),DichiarazioniQuadri.ValoreContabile," & (Fn.cnInt(valda) - 1).ToString & "))>=" & Fn.cnInt(valda).ToString
            End If
            If vala.Trim <> "" Then
                qry = qry & " AND CLng(IIf(IsNumeric(DichiarazioniQuadri.ValoreContabile),DichiarazioniQuadri.ValoreContabile," & (Fn.cnInt(vala) + 1).ToString & "))<=" & Fn.cnInt(vala).ToString
            End If
        End If

        ' The UNION also merges rows that are identical in every selected column, for example two
        ' quadro lines with the same code and value in one declaration.
        qry += " UNION "
        ' The column positions must match the first SELECT; DataNascita and the birth columns are
        ' '-' for companies.
        qry = qry & " SELECT Dichiarazioni.IDDichiarazione,Dichiarazioni.fIDFlusso,Dichiarazioni.IdentificativoTelematico,Modelli.Descrizione AS DescrizioneModello,Flussi.Anno,'Persona giuridica' AS TipoPersona,Dichiarazioni.CodiceFiscaleDichiarante AS CodiceFiscaleDichiarante,Dichiarazioni.Denominazione,'-' AS Nome,'-' AS DataNascita,'-' AS ComuneNascita,'-' AS ProvinciaNascita,Dichiarazioni.IndirizzoAttuale,comDomicilio.comune AS ComuneDomicilio,comDomicilio.provincia AS ProvinciaDomicilio," & _
              "Quadri.Quadro,Quadri.DescrizioneQuadro, " & ReplacePrefissoQuadro("Quadri.CodiceQuadro") & " AS CodiceQuadro,Quadri.Descrizione ,DichiarazioniQuadri.ValoreContabile "

        qry += " FROM ((((Dichiarazioni " & _
                "        LEFT JOIN Comuni comDomicilio ON Dichiarazioni.CodiceCatastaleDomicilio = comDomicilio.codice_catastale) " & _
                "        LEFT JOIN Modelli ON Dichiarazioni.TipoModello = Modelli.CodiceModello) " & _
                "        LEFT JOIN Flussi ON Dichiarazioni.fIDFlusso=Flussi.IDFlusso) " & _
                "        LEFT JOIN DichiarazioniQuadri ON Dichiarazioni.IDDichiarazione=DichiarazioniQuadri.fIDDichiarazione) " & _
                "        LEFT JOIN Quadri ON DichiarazioniQuadri.CodiceQuadro = Quadri.CodiceQuadro  WHERE  Dichiarazioni.TipoModello IN ('5','6','8') "


        If codiceFisca <> "" Then
            qry = qry & " AND Dichiarazioni.CodiceFiscaleDichiarante LIKE " & DB.fStr("%" & codiceFisca & "%")
        End If

        If cognome <> "" Then
            qry = qry & " AND Dichiarazioni.Denominazione LIKE " & DB.fStr("%" & cognome & "%")
        End If


        If comunedomicilio <> "" Then
            qry += " AND comDomicilio.comune LIKE " & DB.fStr("%" & comunedomicilio & "%")
        End If

        If indirizzo <> "" Then
            qry += " AND Dichiarazioni.IndirizzoAttuale LIKE " & DB.fStr("%" & indirizzo & "%")
        End If

        If tipopers <> 2 And tipopers <> 0 Then
            qry += " AND 1=0 "
        End If

        If nome <> "" Then
            qry += " AND 1=0"
        End If

        If modello <> "" Then
            qry += " AND Dichiarazioni.TipoModello=" & DB.fStr(modello)
        End If

        If anno <> "" Then
            qry += " AND Flussi.Anno=" & DB.fStr(anno)
        End If

        If filtroTipoRed <> "" Then
            qry &= " AND " & FiltroTipoRedditoGenera("DichiarazioniQuadri.CodiceQuadro", filtroTipoRed)
            If valda.Trim <> "" Then
                qry = qry & " AND CLng(IIf(IsNumeric(DichiarazioniQuadri.ValoreContabile),DichiarazioniQuadri.ValoreContabile," & (Fn.cnInt(valda) - 1).ToString & "))>=" & Fn.cnInt(valda).ToString
            End If
            If vala.Trim <> "" Then
                qry = qry & " AND CLng(IIf(IsNumeric(DichiarazioniQuadri.ValoreContabile),DichiarazioniQuadri.ValoreContabile," & (Fn.cnInt(vala) + 1).ToString & "))<=" & Fn.cnInt(vala).ToString
            End If
        End If

        ' Column 7 in this select list is CodiceFiscaleDichiarante, so the rows are sorted by tax
        ' code, not by person type.
        qry += " ORDER BY 7"

        DB.ExecQry(qry, dt)

        ' Each result row is copied by name into the typed table; ToString turns database nulls
        ' into empty strings.
        For Each row In dt.Rows
            rowD = dsDic.Dichiarazioni.NewRow

            rowD("IDDichiarazione") = row("IDDichiarazione").ToString
            rowD("Modelli") = row("DescrizioneModello").ToString
            rowD("Anno") = row("Anno").ToString
            rowD("TipoPersona") = row("TipoPersona").ToString
            rowD("CodiceFiscale") = row("CodiceFiscaleDichiarante").ToString
            rowD("Denominazione") = row("Denominazione").ToString
            rowD("Nome") = row("Nome").ToString
            rowD("DataNascita") = row("DataNascita").ToString
            rowD("ComuneNascita") = row("ComuneNascita").ToString
            rowD("ProvinciaNascita") = row("ProvinciaNascita").ToString
            rowD("IndirizzoDomicilio") = row("IndirizzoAttuale").ToString
            rowD("ComuneDomicilio") = row("ComuneDomicilio").ToString
            rowD("ProvinciaDomicilio") = row("ProvinciaDomicilio").ToString

            rowD("Quadro") = row("Quadro").ToString
            rowD("NomeQuadro") = row("DescrizioneQuadro").ToString
            rowD("Codice") = row("CodiceQuadro").ToString
            rowD("Descrizione") = row("Descrizione").ToString
            ' Codes found in ListaQuadriNonValuta are formatted with Fn.FormattaNumero and all
            ' others with Fn.FormattaImporto; the list entries are eight characters long, so they
            ' match the codes already cut by ReplacePrefissoQuadro.
            rowD("Valore") = IIf(ListaQuadriNonValuta.LastIndexOf(row("CodiceQuadro").ToString) <> -1, Fn.FormattaNumero(row("ValoreContabile").ToString), Fn.FormattaImporto(row("ValoreContabile").ToString))

            dsDic.Dichiarazioni.Rows.Add(rowD)
        Next

        ' The returned table belongs to the dsDichiarazione created here; the untyped query table
        ' dt is not returned.
        Return dsDic.Dichiarazioni

    End Function


    ''' <summary>
    ''' Builds a new three-entry list of quadro codes on every read, so the loop in
    ''' DichiarazioniDatiStampa creates one list per row; editing a returned list does not change
    ''' the next read.
    ''' </summary>
    Public Shared ReadOnly Property ListaQuadriNonValuta As List(Of String)
        Get
            Dim lst As New List(Of String)

            lst.Add("DB001003")
            lst.Add("DB001004")

            lst.Add("DA000000")

            Return lst
        End Get
    End Property


    ''' <summary>
    ''' Returns one row per matching declaration for export, using the same filters as
    ''' DichiarazioniRicerca except the IdentificativoTelematico filter, and adds the columns
    ''' CasellaCorrettiva, CasellaIntegrativa, StatoDichiarazione and CodiceFiscaleSostituto plus a
    ''' constant empty Presente column.
    ''' </summary>
    Public Function DichiarazioniRicercaExportModelli(ByVal codiceFisca As String, ByVal cognome As String, ByVal nome As String, ByVal comunedomicilio As String, ByVal indirizzo As String, ByVal tipopers As Integer, ByVal anno As String, ByVal modello As String, ByVal filtroTipoRed As String, ByVal valda As String, ByVal vala As String) As DataTable
        Dim qry As String = ""
        Dim dt As New DataTable

        ' DISTINCT together with the UNION collapses the per-quadro rows of the left join;
        ' IdentificativoTelematico appears twice in the list, and the second branch repeats it so
        ' that the positions stay aligned.
        qry = " SELECT DISTINCT Dichiarazioni.IDDichiarazione,Dichiarazioni.IdentificativoTelematico,Dichiarazioni.CasellaCorrettiva" & _
              ",Dichiarazioni.CasellaIntegrativa,Dichiarazioni.StatoDichiarazione,Dichiarazioni.CodiceFiscaleSostituto" & _
              ",Dichiarazioni.fIDFlusso,Dichiarazioni.TipoModello" & _
              ",Dichiarazioni.IdentificativoTelematico,Modelli.Descrizione AS DescrizioneModello" & _
              ",Flussi.Anno,'Persona fisica' AS TipoPersona,'' AS Presente" & _
              ",Dichiarazioni.CodiceFiscaleDichiarante,Dichiarazioni.Cognome AS Denominazione, Dichiarazioni.Nome"
        qry = qry & "," & DB.FormattaDataGGMMAAAA("Dichiarazioni.DataNascita") & " AS DataNascita, Comuni.comune AS ComuneNascita, Comuni.provincia AS ProvinciaNascita,Dichiarazioni.IndirizzoAttuale,comDomicilio.comune AS ComuneDomicilio,comDomicilio.provincia AS ProvinciaDomicilio "
        qry += " FROM ((((Dichiarazioni" & _
               "  LEFT JOIN Comuni ON Dichiarazioni.CodiceCatastaleNascita = Comuni.codice_catastale) " & _
               " LEFT JOIN Comuni comDomicilio ON Dichiarazioni.CodiceCatastaleDomicilio = comDomicilio.codice_catastale) " & _
               " LEFT JOIN Modelli ON Dichiarazioni.TipoModello = Modelli.CodiceModello) " & _
               " LEFT JOIN Flussi ON Dichiarazioni.fIDFlusso=Flussi.IDFlusso) " & _
               " LEFT JOIN DichiarazioniQuadri ON Dichiarazioni.IDDichiarazione=DichiarazioniQuadri.fIDDichiarazione  WHERE " & _
               " Dichiarazioni.TipoModello IN ('U','3','S') "

        If codiceFisca <> "" Then
            qry += " AND Dichiarazioni.CodiceFiscaleDichiarante LIKE " & DB.fStr("%" & codiceFisca & "%")
        End If

        If cognome <> "" Then
            qry += " AND Dichiarazioni.Cognome LIKE " & DB.fStr("%" & cognome & "%")
        End If

        If nome <> "" Then
            qry += " AND Dichiarazioni.Nome LIKE " & DB.fStr("%" & nome & "%")
        End If

        If comunedomicilio <> "" Then
            qry += " AND comDomicilio.comune LIKE " & DB.fStr("%" & comunedomicilio & "%")
        End If

        If indirizzo <> "" Then
            qry += " AND Dichiarazioni.IndirizzoAttuale LIKE " & DB.fStr("%" & indirizzo & "%")
        End If

        ' As in the other searches, tipopers 1 keeps only this branch, 2 only the company branch
        ' and 0 both.
        If tipopers <> 1 And tipopers <> 0 Then
            qry += " AND 1=0 "
        End If

        If modello <> "" Then
            qry += " AND Dichiarazioni.TipoModello=" & DB.fStr(modello)
        End If

        If anno <> "" Then
            qry += " AND Flussi.Anno=" & DB.fStr(anno)
        End If

        ' No ValoreFiltro column is selected here, so the quadro join only filters declarations,
        ' and DISTINCT still yields one row per declaration.
        If filtroTipoRed <> "" Then
            qry &= " AND " & FiltroTipoRedditoGenera("DichiarazioniQuadri.CodiceQuadro", filtroTipoRed)
            If valda.Trim <> "" Then
                qry = qry & " AND CLng(IIf(IsNumeric(DichiarazioniQuadri.ValoreContabile),DichiarazioniQuadri.ValoreContabile," & (Fn.cnInt(valda) - 1).ToString & "))>=" & Fn.cnInt(valda).ToString
            End If
            If vala.Trim <> "" Then
                qry = qry & " AND CLng(IIf(IsNumeric(DichiarazioniQuadri.ValoreContabile),DichiarazioniQuadri.ValoreContabile," & (Fn.cnInt(vala) + 1).ToString & "))<=" & Fn.cnInt(vala).ToString
            End If
        End If

        ' The second SELECT must repeat the first one's column order, including the duplicated
        ' IdentificativoTelematico and the empty Presente.
        qry += " UNION "
        qry += " SELECT DISTINCT Dichiarazioni.IDDichiarazione,Dichiarazioni.IdentificativoTelematico,Dichiarazioni.CasellaCorrettiva" & _
                ",Dichiarazioni.CasellaIntegrativa,Dichiarazioni.StatoDichiarazione,Dichiarazioni.CodiceFiscaleSostituto" & _
                ",Dichiarazioni.fIDFlusso,Dichiarazioni.TipoModello" & _
                ",Dichiarazioni.IdentificativoTelematico,Modelli.Descrizione AS DescrizioneModello" & _
                ",Flussi.Anno" & _
                ",'Persona giuridica' AS TipoPersona" & _
                ",'' AS Presente" & _
                ",Dichiarazioni.CodiceFiscaleDichiarante" & _
                ",Dichiarazioni.Denominazione,'-' AS Nome"
        qry += ",'-' AS DataNascita,'-' AS ComuneNascita,'-' AS ProvinciaNascita,Dichiarazioni.IndirizzoAttuale,comDomicilio.comune AS ComuneDomicilio,comDomicilio.provincia AS ProvinciaDomicilio "
        qry += " FROM (((Dichiarazioni" & _
                "  LEFT JOIN Comuni comDomicilio ON Dichiarazioni.CodiceCatastaleDomicilio = comDomicilio.codice_catastale) " & _
                " LEFT JOIN Modelli ON Dichiarazioni.TipoModello = Modelli.CodiceModello) " & _
                " LEFT JOIN Flussi ON Dichiarazioni.fIDFlusso=Flussi.IDFlusso) " & _
                " LEFT JOIN DichiarazioniQuadri ON Dichiarazioni.IDDichiarazione=DichiarazioniQuadri.fIDDichiarazione" & _
                " WHERE  Dichiarazioni.TipoModello IN ('5','6','8') "

        If codiceFisca <> "" Then
            qry = qry & " AND Dichiarazioni.CodiceFiscaleDichiarante LIKE " & DB.fStr("%" & codiceFisca & "%")
        End If

        If cognome <> "" Then
            qry = qry & " AND Dichiarazioni.Denominazione LIKE " & DB.fStr("%" & cognome & "%")
        End If


        If comunedomicilio <> "" Then
            qry += " AND comDomicilio.comune LIKE " & DB.fStr("%" & comunedomicilio & "%")
        End If

        If indirizzo <> "" Then
            qry += " AND Dichiarazioni.IndirizzoAttuale LIKE " & DB.fStr("%" & indirizzo & "%")
        End If

        If tipopers <> 2 And tipopers <> 0 Then
            qry += " AND 1=0 "
        End If

        ' Companies have no first name, so any nome filter leaves only natural persons in the
        ' export.
        If nome <> "" Then
            qry += " AND 1=0"
        End If
        If modello <> "" Then
            qry += " AND Dichiarazioni.TipoModello=" & DB.fStr(modello)
        End If

        If anno <> "" Then
            qry += " AND Flussi.Anno=" & DB.fStr(anno)
        End If

        ' A declaration is kept if any one of its quadro lines satisfies the code filter and the
        ' value bounds together.
        If filtroTipoRed <> "" Then
            qry &= " AND " & FiltroTipoRedditoGenera("DichiarazioniQuadri.CodiceQuadro", filtroTipoRed)
            If valda.Trim <> "" Then
                qry = qry & " AND CLng(IIf(IsNumeric(DichiarazioniQuadri.ValoreContabile),DichiarazioniQuadri.ValoreContabile," & (Fn.cnInt(valda) - 1).ToString & "))>=" & Fn.cnInt(valda).ToString
            End If
            If vala.Trim <> "" Then
                qry = qry & " AND CLng(IIf(IsNumeric(DichiarazioniQuadri.ValoreContabile),DichiarazioniQuadri.ValoreContabile," & (Fn.cnInt(vala) + 1).ToString & "))<=" & Fn.cnInt(vala).ToString
            End If
        End If

        ' Column 3 of the first SELECT is CasellaCorrettiva, so the export is ordered by that
        ' field.
        qry += " ORDER BY 3"

        DB.ExecQry(qry, dt)

        Return dt
    End Function

End Class
