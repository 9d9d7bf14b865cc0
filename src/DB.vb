Imports System.Configuration
Imports System.Data.Common
Imports System.Globalization

Namespace DLL

    ''' <summary>
    ''' Accesso al database. La connessione è la stringa "LeggiRedditi" dell'App.config: il suo
    ''' providerName sceglie il provider ADO.NET registrato in DbProviderFactories. Ogni errore SQL
    ''' risale al chiamante.
    ''' </summary>
    Public Class DB

        Public Shared Function OttieniConnessione() As DbConnection
            Dim cs As ConnectionStringSettings = ConfigurationManager.ConnectionStrings("LeggiRedditi")
            Dim conn As DbConnection = DbProviderFactories.GetFactory(cs.ProviderName).CreateConnection
            conn.ConnectionString = cs.ConnectionString
            conn.Open()
            Return conn
        End Function

        Public Shared Sub ExecQry(ByVal sql As String)
            ExecQry(sql, Nothing, Nothing)
        End Sub

        ''' <summary>
        ''' Riempie dt con il risultato; dt viene creata quando è Nothing.
        ''' </summary>
        Public Shared Sub ExecQry(ByVal sql As String, ByRef dt As DataTable)
            If dt Is Nothing Then dt = New DataTable
            ExecQry(sql, dt, Nothing, Nothing)
        End Sub

        ''' <summary>
        ''' Con conn Nothing apre e chiude una connessione propria.
        ''' </summary>
        Public Shared Sub ExecQry(ByVal sql As String, ByVal dt As DataTable, ByVal conn As DbConnection, ByVal trans As DbTransaction)
            Dim propria As Boolean = conn Is Nothing
            If propria Then conn = OttieniConnessione()
            Try
                Using dr As DbDataReader = ExecDataReader(sql, conn, trans)
                    dt.Load(dr)
                End Using
            Finally
                If propria Then conn.Close()
            End Try
        End Sub

        Public Shared Sub ExecQry(ByVal sql As String, ByVal conn As DbConnection, ByVal trans As DbTransaction)
            Dim propria As Boolean = conn Is Nothing
            If propria Then conn = OttieniConnessione()
            Try
                Using cmd As DbCommand = conn.CreateCommand
                    cmd.CommandText = sql
                    cmd.Transaction = trans
                    cmd.ExecuteNonQuery()
                End Using
            Finally
                If propria Then conn.Close()
            End Try
        End Sub

        Public Shared Function ExecDataReader(ByVal sql As String, ByVal conn As DbConnection, ByVal trans As DbTransaction) As DbDataReader
            Dim cmd As DbCommand = conn.CreateCommand
            cmd.CommandText = sql
            cmd.Transaction = trans
            Return cmd.ExecuteReader
        End Function

        ''' <summary>
        ''' Il valore successivo al massimo della colonna campo, 1 per una tabella vuota.
        ''' </summary>
        Public Shared Function ProssimoID(ByVal campo As String, ByVal tabella As String, ByVal conn As DbConnection, ByVal trans As DbTransaction) As String
            Dim dt As New DataTable
            ExecQry("SELECT MAX(" & campo & ") FROM " & tabella, dt, conn, trans)
            If dt.Rows(0)(0) Is DBNull.Value Then Return "1"
            Return (CLng(dt.Rows(0)(0)) + 1).ToString
        End Function

        ''' <summary>
        ''' I valori della prima colonna come elenco per IN (...): testi se flagTesto, altrimenti
        ''' numeri. Un risultato vuoto dà un elenco che non trova nulla.
        ''' </summary>
        Public Shared Function ElencaRisultati(ByVal dt As DataTable, ByVal flagTesto As Boolean) As String
            Dim valori As New List(Of String)
            For Each r As DataRow In dt.Rows
                valori.Add(If(flagTesto, fStr(r(0).ToString), fNum(r(0).ToString)))
            Next
            If valori.Count = 0 Then Return "(NULL)"
            Return "(" & String.Join(",", valori) & ")"
        End Function

        Public Shared Function fStr(ByVal valore As String) As String
            Return "'" & If(valore, "").Replace("'", "''") & "'"
        End Function

        Public Shared Function fNum(ByVal valore As String) As String
            If String.IsNullOrWhiteSpace(valore) Then Return "NULL"
            Return valore.Trim
        End Function

        ''' <summary>
        ''' Una data GG/MM/AAAA come letterale di data dell'SQL di Access.
        ''' </summary>
        Public Shared Function fDate(ByVal valore As String) As String
            Return "#" & Date.ParseExact(valore, "dd/MM/yyyy", CultureInfo.InvariantCulture).ToString("yyyy-MM-dd") & "#"
        End Function

        Public Shared Function fDateCmp(ByVal valore As String) As String
            Return fDate(valore)
        End Function

        Public Shared Function Mid(ByVal campo As String, ByVal inizio As String, ByVal lunghezza As String) As String
            Return "Mid(" & campo & "," & inizio & "," & lunghezza & ")"
        End Function

        Public Shared Function Len(ByVal campo As String) As String
            Return "Len(" & campo & ")"
        End Function

        ''' <summary>
        ''' L'espressione che mostra come GG/MM/AAAA una data salvata come GGMMAAAA.
        ''' </summary>
        Public Shared Function FormattaDataGGMMAAAA(ByVal campo As String) As String
            Return Mid(campo, "1", "2") & " & '/' & " & Mid(campo, "3", "2") & " & '/' & " & Mid(campo, "5", "4")
        End Function

    End Class

End Namespace
