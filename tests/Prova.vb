<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The tests' database: a new one, brought up to date by the program's own update code, with the
''' crafted file of returns imported once.
''' </summary>
Public Module Prova

    Private pronta As Boolean
    Public IDFlusso As String
    Public IDFlusso2009 As String
    Public Const DenominazioneSocieta As String = "ALFA SNC DI GIALLI PAOLO, BRUNI CARLO E FERRI ELENA"

    ''' <summary>
    ''' A record of 525 characters with the given values at the given positions (pairs).
    ''' </summary>
    Public Function Riga(ParamArray campi() As Object) As String
        Dim c As Char() = New String(" "c, 525).ToCharArray
        For i As Integer = 0 To campi.Length - 1 Step 2
            CStr(campi(i + 1)).CopyTo(0, c, campi(i), CStr(campi(i + 1)).Length)
        Next
        Return New String(c)
    End Function

    ''' <summary>
    ''' A file of returns: a person of model U, a joint 730 of two spouses, a 770/S return, a
    ''' company of model 5, one of model 6 and a body of model 8.
    ''' </summary>
    Public Function FileDichiarazioni(ByVal progressivo As String, Optional ByVal anno As String = "2013") As String
        Dim righe As String() = {
            Riga(0, "A", 1, "H501", 5, "U", 6, anno, 10, progressivo, 14, "20130615"),
            Riga(0, "B", 1, "U", 2, "IDTELU", 30, "RSSMRA70A01H501U", 46, "D", 47, "ROSSI", 71, "MARIO", 91, "H501", 95, "01011970", 103, "M", 104, "620100", 122, "H501", 126, "H501", 130, "VIA ROMA 1", 170, "RN004001000000250000", 189, "RN001001000000300000"),
            Riga(0, "B", 1, "3", 2, "IDTEL730", 30, "BNCLCU80A01F205X", 46, "D", 47, "BIANCHI", 71, "LUCA", 91, "F205", 95, "01011980", 103, "M", 122, "F205", 126, "F205", 130, "VIA MILANO 2", 170, "PL014001000000180000", 189, "PL07500100000000150"),
            Riga(0, "B", 1, "3", 2, "IDTEL730", 30, "VRDANN82A41F205Y", 46, "C", 47, "VERDI", 71, "ANNA", 91, "Z404", 95, "01011982", 103, "F", 122, "F205", 126, "F205", 130, "VIA MILANO 2", 170, "PL014002000000120000"),
            Riga(0, "B", 1, "S", 2, "IDTELS", 30, "NREGPP60A01L219Z", 46, "D", 47, "NERI", 71, "GIUSEPPE", 91, "L219", 95, "01011960", 103, "M", 104, "SSTTRR60A01L219X", 122, "L219", 126, "L219", 130, "VIA TORINO 4", 170, "DB001001ABC", 189, "DB00100300000000012"),
            Riga(0, "B", 1, "5", 2, "IDTEL5", 30, "01234567890", 46, DenominazioneSocieta, 97, "01", 99, "1", 100, "1", 101, "0", 102, "00", 104, "431100", 122, "A944", 126, "A944", 130, "VIA BOLOGNA 3", 170, "RN007001000001000000"),
            Riga(0, "B", 1, "6", 2, "IDTEL6", 30, "09876543210", 46, "BETA COSTRUZIONI GENERALI SOCIETA' PER AZIONI", 97, "22", 99, "1", 100, "1", 101, "0", 102, "00", 104, "691000", 122, "A944", 126, "A944", 130, "VIA EMILIA PONENTE 1234", 170, "RN010001000000400000"),
            Riga(0, "B", 1, "8", 2, "IDTEL8", 30, "97012345678", 46, "ASSOCIAZIONE DELTA ONLUS - ASSISTENZA AGLI ANZIANI", 97, "12", 99, "1", 100, "1", 101, "1", 102, "01", 104, "011100", 122, "L219", 126, "L219", 130, "CORSO FRANCIA 5", 170, "RN017001000000050000"),
            Riga(0, "Z", 22, "000000009")}
        Dim nome As String = IO.Path.GetFullPath("dichiarazioni" & progressivo & ".txt")
        IO.File.WriteAllText(nome, String.Join(vbCrLf, righe) & vbCrLf, Text.Encoding.ASCII)
        Return nome
    End Function

    ''' <summary>
    ''' Imports the file through Import as the main window does, and gives the new flow's ID.
    ''' </summary>
    Public Function Importa(ByVal nomeFile As String) As String
        Dim imp As New Import
        Assert.True(imp.CaricaFile(nomeFile))
        Assert.False(imp.FlussoImportato)
        imp.ImportaDati()
        Dim dt As DataTable = Nothing
        DB.ExecQry("SELECT MAX(IDFlusso) FROM Flussi", dt)
        Return dt.Rows(0)(0).ToString
    End Function

    ''' <summary>
    ''' Runs azione on the form of type T, other than tranne, once the modal loop that the next
    ''' ShowDialog starts shows it, then closes that form.
    ''' </summary>
    Public Function AlProssimoDialogo(Of T As Form)(ByVal tranne As Form, ByVal azione As Action(Of T)) As Timer
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim f As T = Application.OpenForms.OfType(Of T).LastOrDefault
                                   If f Is Nothing OrElse f Is tranne Then Return
                                   timer.Stop()
                                   azione(f)
                                   f.Close()
                               End Sub
        timer.Start()
        Return timer
    End Function

    Public Function Valore(ByVal sql As String) As Object
        Dim dt As DataTable = Nothing
        DB.ExecQry(sql, dt)
        Return dt.Rows(0)(0)
    End Function

    Public Sub Prepara()
        If pronta Then Return
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        For Each file As String In IO.Directory.GetFiles(".", "LeggiRedditiTest.db*")
            IO.File.Delete(file)
        Next
        AggiornamentiVersione.ApplicaPrimaLogin()
        AggiornamentiVersione.Applica()
        IDFlusso = Importa(FileDichiarazioni("0001"))
        IDFlusso2009 = Importa(FileDichiarazioni("0009", "2009"))
        pronta = True
    End Sub

End Module
