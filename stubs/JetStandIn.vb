' Stand-in for the Microsoft Jet (Access) engine and its OLE DB provider, which are Windows DLLs
' and can't be had here. It is an ADO.NET provider that keeps the database in an SQLite file
' through Mono.Data.Sqlite and runs the program's Access SQL there: `&` joins text, IsNumeric,
' CLng, CInt, Mid, Len and Right work as in Access, ALTER TABLE ... ALTER COLUMN does nothing
' (SQLite holds no text lengths) and #yyyy-MM-dd# date literals become text dates. Columns with
' no declared type are reported as Object, as Access variants are.
' Connection string: Data Source=<file>;Schema=<script>. When the file is missing and a schema
' script is named, the file is created from the script.
Imports System.Text
Imports Mono.Data.Sqlite

Namespace JetStandIn

    Public NotInheritable Class JetFactory
        Inherits DbProviderFactory

        Public Shared ReadOnly Instance As New JetFactory

        Public Overrides Function CreateConnection() As DbConnection
            Return New JetConnection
        End Function

        Public Overrides Function CreateCommand() As DbCommand
            Return New JetCommand
        End Function

        Public Overrides Function CreateParameter() As DbParameter
            ' Parameters are SqliteParameter objects rather than OleDbParameter, so no OleDbType
            ' can be set on them.
            Return New SqliteParameter
        End Function
    End Class

    Public Class JetConnection
        Inherits DbConnection

        Friend Inner As New SqliteConnection
        Private mConnectionString As String = ""

        Shared Sub New()
            For Each t In GetType(JetConnection).Assembly.GetTypes
                If t.IsSubclassOf(GetType(SqliteFunction)) Then SqliteFunction.RegisterFunction(t)
            Next
        End Sub

        Public Overrides Property ConnectionString As String
            Get
                Return mConnectionString
            End Get
            Set(value As String)
                mConnectionString = value
            End Set
        End Property

        ''' <summary>
        ''' Jet fails to open a database file that does not exist. Here, a missing file with no
        ''' Schema key is created empty by SQLite instead.
        ''' </summary>
        Public Overrides Sub Open()
            Dim b As New DbConnectionStringBuilder With {.ConnectionString = mConnectionString}
            Dim file As String = b("Data Source").ToString
            Dim creare As Boolean = Not IO.File.Exists(file) AndAlso b.ContainsKey("Schema")
            Inner.ConnectionString = "Data Source=" & file
            Inner.Open()
            Using c = Inner.CreateCommand
                ' Write-ahead logging has no Jet counterpart. SQLite keeps -wal and -shm files
                ' beside the database instead of a .ldb lock file.
                c.CommandText = "PRAGMA journal_mode=WAL; PRAGMA synchronous=NORMAL"
                c.ExecuteNonQuery()
            End Using
            If creare Then
                For Each istruzione In IO.File.ReadAllText(b("Schema").ToString).Split(";"c)
                    If istruzione.Trim <> "" Then
                        Using c = CreateCommand()
                            c.CommandText = istruzione
                            c.ExecuteNonQuery()
                        End Using
                    End If
                Next
            End If
        End Sub

        Public Overrides Sub Close()
            Inner.Close()
        End Sub

        Protected Overrides Function BeginDbTransaction(isolationLevel As IsolationLevel) As DbTransaction
            Return Inner.BeginTransaction(isolationLevel)
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New JetCommand With {.Connection = Me}
        End Function

        Public Overrides Sub ChangeDatabase(databaseName As String)
            Inner.ChangeDatabase(databaseName)
        End Sub

        Public Overrides ReadOnly Property Database As String
            Get
                Return Inner.Database
            End Get
        End Property

        Public Overrides ReadOnly Property DataSource As String
            Get
                Return Inner.DataSource
            End Get
        End Property

        ''' <summary>
        ''' Reports SQLite's version, not a Jet one.
        ''' </summary>
        Public Overrides ReadOnly Property ServerVersion As String
            Get
                Return Inner.ServerVersion
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return Inner.State
            End Get
        End Property

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then Inner.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public Class JetCommand
        Inherits DbCommand

        Private Inner As New SqliteCommand
        Private mConnection As JetConnection

        Public Overrides Property CommandText As String

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return mConnection
            End Get
            Set(value As DbConnection)
                mConnection = value
                Inner.Connection = If(value Is Nothing, Nothing, mConnection.Inner)
            End Set
        End Property

        Protected Overrides Property DbTransaction As DbTransaction
            Get
                Return Inner.Transaction
            End Get
            Set(value As DbTransaction)
                Inner.Transaction = value
            End Set
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return Inner.Parameters
            End Get
        End Property

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return Inner.CreateParameter
        End Function

        ''' <summary>
        ''' Turns Access SQL into SQLite SQL. Quoted text stays as it is; outside it `&` becomes ||,
        ''' #date# becomes a quoted date, and the keywords Right and Left called as functions are
        ''' quoted so that SQLite takes them as function names.
        ''' </summary>
        Public Shared Function Traduci(ByVal sql As String) As String
            Dim r As New StringBuilder
            Dim i As Integer = 0
            While i < sql.Length
                Dim c As Char = sql(i)
                If c = "'"c Then
                    Dim fine As Integer = i + 1
                    While fine < sql.Length
                        If sql(fine) = "'"c Then
                            If fine + 1 < sql.Length AndAlso sql(fine + 1) = "'"c Then fine += 1 Else Exit While
                        End If
                        fine += 1
                    End While
                    r.Append(sql, i, Math.Min(fine, sql.Length - 1) - i + 1)
                    i = fine + 1
                    Continue While
                ElseIf c = "&"c Then
                    ' In Access, & treats Null as empty text, so 'a' & Null gives 'a'. SQLite's ||
                    ' gives NULL when either side is NULL.
                    r.Append("||")
                ElseIf c = "#"c Then
                    Dim fine As Integer = sql.IndexOf("#"c, i + 1)
                    r.Append("'").Append(sql, i + 1, fine - i - 1).Append("'")
                    i = fine
                ElseIf Char.IsLetter(c) AndAlso (i = 0 OrElse Not (Char.IsLetterOrDigit(sql(i - 1)) Or sql(i - 1) = "_"c Or sql(i - 1) = "`"c)) Then
                    Dim fine As Integer = i
                    While fine < sql.Length AndAlso (Char.IsLetterOrDigit(sql(fine)) Or sql(fine) = "_"c)
                        fine += 1
                    End While
                    Dim parola As String = sql.Substring(i, fine - i)
                    Dim dopo As String = sql.Substring(fine).TrimStart
                    If (parola.ToUpper = "RIGHT" Or parola.ToUpper = "LEFT") And dopo.StartsWith("(") Then parola = """" & parola & """"
                    r.Append(parola)
                    i = fine
                    Continue While
                Else
                    r.Append(c)
                End If
                i += 1
            End While
            Return r.ToString
        End Function

        Private Function Prepara() As Boolean
            If Text.RegularExpressions.Regex.IsMatch(CommandText, "^\s*ALTER\s+TABLE\s+\S+\s+ALTER\s+COLUMN\s", Text.RegularExpressions.RegexOptions.IgnoreCase) Then Return False
            Inner.CommandText = Traduci(CommandText)
            Return True
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            If Not Prepara() Then Return 0
            Return Inner.ExecuteNonQuery
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Prepara()
            Return Inner.ExecuteScalar
        End Function

        Protected Overrides Function ExecuteDbDataReader(behavior As CommandBehavior) As DbDataReader
            Prepara()
            Return New JetDataReader(Inner.ExecuteReader(behavior), Inner)
        End Function

        Public Overrides Property CommandTimeout As Integer
            Get
                Return Inner.CommandTimeout
            End Get
            Set(value As Integer)
                Inner.CommandTimeout = value
            End Set
        End Property

        Public Overrides Property CommandType As CommandType
            Get
                Return Inner.CommandType
            End Get
            Set(value As CommandType)
                Inner.CommandType = value
            End Set
        End Property

        Public Overrides Property DesignTimeVisible As Boolean

        Public Overrides Property UpdatedRowSource As UpdateRowSource

        Public Overrides Sub Cancel()
            Inner.Cancel()
        End Sub

        ''' <summary>
        ''' Does nothing, not even the check with which OleDbCommand.Prepare throws on a command
        ''' that has no open connection.
        ''' </summary>
        Public Overrides Sub Prepare()
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then Inner.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>
    ''' The SQLite reader, with Object as the type of every column that has no declared type and no
    ''' keys nor size limits in its schema, so that a DataTable takes rows that mix numbers and text,
    ''' and a UNION's column takes values longer than those of its first half.
    ''' </summary>
    Public Class JetDataReader
        Inherits DbDataReader

        Private ReadOnly Inner As SqliteDataReader
        Private ReadOnly Comando As SqliteCommand

        ' The reader finalizes its command when it closes: SQLite can't close a connection that
        ' still has statements, and would keep the database locked.
        Public Sub New(inner As SqliteDataReader, comando As SqliteCommand)
            Me.Inner = inner
            Me.Comando = comando
        End Sub

        Private mSenzaTipo As Boolean()

        ' A column that comes from no table column (an expression, a literal) has no declared type.
        Private Function SenzaTipo(ordinal As Integer) As Boolean
            If mSenzaTipo Is Nothing Then
                mSenzaTipo = (From r As DataRow In Inner.GetSchemaTable.Rows Select r("BaseColumnName") Is DBNull.Value).ToArray
            End If
            Return mSenzaTipo(ordinal)
        End Function

        Public Overrides Function GetFieldType(ordinal As Integer) As Type
            If SenzaTipo(ordinal) Then Return GetType(Object)
            Return Inner.GetFieldType(ordinal)
        End Function

        Public Overrides Function GetSchemaTable() As DataTable
            Dim schema As DataTable = Inner.GetSchemaTable.Copy
            For Each colonna As String In {"DataType", "ColumnSize", "IsKey", "IsUnique", "IsAutoIncrement", "AllowDBNull", "IsReadOnly"}
                schema.Columns(colonna).ReadOnly = False
            Next
            For i As Integer = 0 To schema.Rows.Count - 1
                schema.Rows(i)("DataType") = GetFieldType(i)
                schema.Rows(i)("ColumnSize") = -1
                schema.Rows(i)("IsKey") = False
                schema.Rows(i)("IsUnique") = False
                schema.Rows(i)("IsAutoIncrement") = False
                schema.Rows(i)("AllowDBNull") = True
                schema.Rows(i)("IsReadOnly") = False
            Next
            Return schema
        End Function

        Public Overrides Function GetValue(ordinal As Integer) As Object
            Return Inner.GetValue(ordinal)
        End Function

        Public Overrides Function GetValues(values() As Object) As Integer
            Dim n As Integer = Math.Min(values.Length, FieldCount)
            For i As Integer = 0 To n - 1
                values(i) = GetValue(i)
            Next
            Return n
        End Function

        Public Overrides Function GetName(ordinal As Integer) As String
            Return Inner.GetName(ordinal)
        End Function

        Public Overrides Function GetOrdinal(name As String) As Integer
            Return Inner.GetOrdinal(name)
        End Function

        Public Overrides Function GetDataTypeName(ordinal As Integer) As String
            Return Inner.GetDataTypeName(ordinal)
        End Function

        Public Overrides Function Read() As Boolean
            Return Inner.Read
        End Function

        Public Overrides Function NextResult() As Boolean
            Return Inner.NextResult
        End Function

        Public Overrides Sub Close()
            Inner.Close()
            Comando.Dispose()
        End Sub

        Public Overrides Function IsDBNull(ordinal As Integer) As Boolean
            Return Inner.IsDBNull(ordinal)
        End Function

        Public Overrides Function GetBoolean(ordinal As Integer) As Boolean
            Return Convert.ToBoolean(GetValue(ordinal))
        End Function

        Public Overrides Function GetByte(ordinal As Integer) As Byte
            Return Convert.ToByte(GetValue(ordinal))
        End Function

        Public Overrides Function GetBytes(ordinal As Integer, dataOffset As Long, buffer() As Byte, bufferOffset As Integer, length As Integer) As Long
            Return Inner.GetBytes(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetChar(ordinal As Integer) As Char
            Return Convert.ToChar(GetValue(ordinal))
        End Function

        Public Overrides Function GetChars(ordinal As Integer, dataOffset As Long, buffer() As Char, bufferOffset As Integer, length As Integer) As Long
            Return Inner.GetChars(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetDateTime(ordinal As Integer) As Date
            Return Convert.ToDateTime(GetValue(ordinal))
        End Function

        Public Overrides Function GetDecimal(ordinal As Integer) As Decimal
            Return Convert.ToDecimal(GetValue(ordinal))
        End Function

        Public Overrides Function GetDouble(ordinal As Integer) As Double
            Return Convert.ToDouble(GetValue(ordinal))
        End Function

        Public Overrides Function GetFloat(ordinal As Integer) As Single
            Return Convert.ToSingle(GetValue(ordinal))
        End Function

        Public Overrides Function GetGuid(ordinal As Integer) As Guid
            Return Inner.GetGuid(ordinal)
        End Function

        Public Overrides Function GetInt16(ordinal As Integer) As Short
            Return Convert.ToInt16(GetValue(ordinal))
        End Function

        Public Overrides Function GetInt32(ordinal As Integer) As Integer
            Return Convert.ToInt32(GetValue(ordinal))
        End Function

        Public Overrides Function GetInt64(ordinal As Integer) As Long
            Return Convert.ToInt64(GetValue(ordinal))
        End Function

        Public Overrides Function GetString(ordinal As Integer) As String
            Return Convert.ToString(GetValue(ordinal))
        End Function

        Public Overrides Function GetEnumerator() As IEnumerator
            Return New DbEnumerator(Me)
        End Function

        Default Public Overrides ReadOnly Property Item(ordinal As Integer) As Object
            Get
                Return GetValue(ordinal)
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(name As String) As Object
            Get
                Return GetValue(GetOrdinal(name))
            End Get
        End Property

        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return Inner.FieldCount
            End Get
        End Property

        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return Inner.HasRows
            End Get
        End Property

        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return Inner.IsClosed
            End Get
        End Property

        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return Inner.Depth
            End Get
        End Property

        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return Inner.RecordsAffected
            End Get
        End Property
    End Class

End Namespace
