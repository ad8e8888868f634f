' Stand-in for Microsoft SQL Server, which can't be had on these machines. An ADO.NET provider
' (factory, connection, command, data adapter, reader) registered in App.config under the
' invariant name TORREVIA.SqlServerStandIn, which the program reads into SQL_TUR. Each catalog is
' one SQLite file (Mono.Data.Sqlite): "<Data Source folder>/<Initial Catalog>.sqlite", made when
' missing; "Data Source=." is the current folder, and the other keys of a SQL Server / OLE DB
' connection string (Provider, User ID, Packet Size ...) are ignored. The T-SQL that the program
' sends is rewritten into SQLite's dialect in TSql.vb. Date columns are kept as text in one form
' ('yyyy-MM-dd HH:mm:ss') and read back as DateTime.

''' <summary>The provider factory that DbProviderFactories.GetFactory hands out.</summary>
Public NotInheritable Class SqlServerStandInFactory
    Inherits DbProviderFactory
    Public Shared ReadOnly Instance As New SqlServerStandInFactory()
    Private Sub New()
    End Sub
    Public Overrides Function CreateConnection() As DbConnection
        Return New StandInConnection()
    End Function
    Public Overrides Function CreateCommand() As DbCommand
        Return New StandInCommand()
    End Function
    Public Overrides Function CreateDataAdapter() As DbDataAdapter
        Return New StandInDataAdapter()
    End Function
    Public Overrides Function CreateParameter() As DbParameter
        Return New SqliteParameter()
    End Function
End Class

Public Class StandInDataAdapter
    Inherits DbDataAdapter
End Class

''' <summary>A connection to one catalog; USE and ChangeDatabase move it to another file in the
''' same folder.</summary>
Public Class StandInConnection
    Inherits DbConnection
    Friend Db As SqliteConnection
    Private Metin As String = "", Klasor As String = ".", Katalog As String = "master"

    Shared Sub New()
        For Each T As Type In {GetType(TurkishCI), GetType(DateCollation), GetType(DateFunction), GetType(TurkishLike)}
            SqliteFunction.RegisterFunction(T)
        Next
    End Sub

    Public Overrides Property ConnectionString As String
        Get
            Return Metin
        End Get
        Set(ByVal value As String)
            Metin = If(value, "")
            Dim B As New DbConnectionStringBuilder() With {.ConnectionString = Metin}
            Klasor = Deger(B, ".", "Data Source", "Server")
            Katalog = Deger(B, "master", "Initial Catalog", "Database")
        End Set
    End Property

    Private Shared Function Deger(ByVal B As DbConnectionStringBuilder, ByVal Yoksa As String, ByVal ParamArray Adlar() As String) As String
        For Each A As String In Adlar
            If B.ContainsKey(A) AndAlso B(A).ToString().Trim() <> "" Then Return B(A).ToString().Trim()
        Next
        Return Yoksa
    End Function

    Public Overrides ReadOnly Property Database As String
        Get
            Return Katalog
        End Get
    End Property
    Public Overrides ReadOnly Property DataSource As String
        Get
            Return Klasor
        End Get
    End Property
    Public Overrides ReadOnly Property ServerVersion As String
        Get
            ' A fixed version whatever the files hold, where SqlConnection reports the server's
            ' own.
            Return "09.00.0000"
        End Get
    End Property
    Public Overrides ReadOnly Property State As ConnectionState
        Get
            Return If(Db Is Nothing, ConnectionState.Closed, Db.State)
        End Get
    End Property

    Public Overrides Sub Open()
        Close()
        Dim Yol As String = Path.GetFullPath(Klasor)
        Directory.CreateDirectory(Yol)
        ' SQL Server fails to open a catalog it does not have; here that catalog is made as a new
        ' file instead.
        Db = New SqliteConnection("Data Source=" & Path.Combine(Yol, Katalog & ".sqlite"))
        Db.Open()
        ' sysobjects as the program asks it (IF EXISTS (SELECT * FROM sysobjects WHERE Name = 'V1'
        ' AND TYPE = 'v')): name and type, V for a view, U for a table.
        Using K As SqliteCommand = Db.CreateCommand()
            ' Only three columns and the kinds V, U, TR, or K for anything else, while SQL
            ' Server's sysobjects has more columns (id, crdate ...) and lists procedures and
            ' constraints too.
            K.CommandText = "CREATE TEMP VIEW sysobjects AS SELECT name, t AS type, t AS xtype FROM" &
                " (SELECT name COLLATE Turkish_CI_AS AS name, CASE type WHEN 'view' THEN 'V' WHEN 'table' THEN 'U'" &
                " WHEN 'trigger' THEN 'TR' ELSE 'K' END COLLATE Turkish_CI_AS AS t FROM main.sqlite_master)"
            K.ExecuteNonQuery()
        End Using
    End Sub

    Public Overrides Sub Close()
        If Db IsNot Nothing Then Db.Dispose()
        Db = Nothing
    End Sub

    Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
        ' On a closed connection this only changes the catalog for the next Open, while
        ' SqlConnection.ChangeDatabase throws when the connection is not open.
        Katalog = databaseName
        If Db IsNot Nothing Then Open()
    End Sub

    Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
        ' The isolation level is ignored, and on a closed connection this fails with
        ' NullReferenceException, where SqlConnection applies the level and throws
        ' InvalidOperationException.
        Return Db.BeginTransaction()
    End Function

    Protected Overrides Function CreateDbCommand() As DbCommand
        Return New StandInCommand() With {.Connection = Me}
    End Function

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then Close()
        MyBase.Dispose(disposing)
    End Sub
End Class

''' <summary>A T-SQL command: the batch is split into statements (TSql.Split), each rewritten and
''' run in turn on the connection's SQLite file; a reader comes from the last one. Parameters
''' (@name) go through to SQLite as they are.</summary>
Public Class StandInCommand
    Inherits DbCommand
    Private ReadOnly Q As New SqliteCommand()
    Private Baglanti As StandInConnection, Islem As DbTransaction, Etkilenen As Integer = -1

    Public Overrides Property CommandText As String = ""
    ''' <summary>
    ''' Only stored; no statement is stopped after this many seconds, unlike SqlCommand.
    ''' </summary>
    Public Overrides Property CommandTimeout As Integer = 30
    ''' <summary>
    ''' Only stored; the text always runs as a batch, while SqlCommand calls the named stored
    ''' procedure for StoredProcedure.
    ''' </summary>
    Public Overrides Property CommandType As CommandType = CommandType.Text
    Public Overrides Property DesignTimeVisible As Boolean
    Public Overrides Property UpdatedRowSource As UpdateRowSource
    Protected Overrides Property DbConnection As DbConnection
        Get
            Return Baglanti
        End Get
        Set(ByVal value As DbConnection)
            Baglanti = DirectCast(value, StandInConnection)
        End Set
    End Property
    Protected Overrides Property DbTransaction As DbTransaction
        Get
            Return Islem
        End Get
        Set(ByVal value As DbTransaction)
            Islem = value
        End Set
    End Property
    Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
        Get
            Return Q.Parameters
        End Get
    End Property
    ''' <summary>
    ''' Does nothing, while SqlCommand.Cancel tries to stop a running command.
    ''' </summary>
    Public Overrides Sub Cancel()
    End Sub
    Public Overrides Sub Prepare()
    End Sub
    Protected Overrides Function CreateDbParameter() As DbParameter
        Return New SqliteParameter()
    End Function

    Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
        Return Run(True, behavior)
    End Function
    ''' <summary>Rows changed by the batch's INSERT, UPDATE and DELETE statements; -1 when it has
    ''' none (DDL), as SQL Server counts.</summary>
    Public Overrides Function ExecuteNonQuery() As Integer
        Run(False, CommandBehavior.Default)
        Return Etkilenen
    End Function
    Public Overrides Function ExecuteScalar() As Object
        Using R As DbDataReader = Run(True, CommandBehavior.Default)
            If R.FieldCount > 0 AndAlso R.Read() Then Return R.GetValue(0)
        End Using
        Return Nothing
    End Function

    Private Function Run(ByVal Okur As Boolean, ByVal Davranis As CommandBehavior) As DbDataReader
        If Baglanti Is Nothing OrElse Baglanti.State <> ConnectionState.Open Then Throw New InvalidOperationException("The command needs an open connection.")
        If String.IsNullOrEmpty(CommandText) Then Throw New InvalidOperationException("The CommandText property has not been initialized.")
        Dim Cumleler As List(Of List(Of Tok)) = TSql.Split(TSql.Lex(CommandText))
        Etkilenen = -1
        Dim I As Integer = 0
        While I < Cumleler.Count
            Dim L As List(Of Tok) = Cumleler(I), Ilk As Tok = L(0)
            If Ilk.Iz("USE") AndAlso L.Count > 1 Then
                Baglanti.ChangeDatabase(L(1).T)
            ElseIf Ilk.Iz("IF") Then
                ' IF <condition> runs the next statement or BEGIN .. END block only when it holds.
                If Convert.ToInt64(Komut("SELECT CASE WHEN " & TSql.Emit(L.GetRange(1, L.Count - 1)) & " THEN 1 ELSE 0 END").ExecuteScalar()) = 0 Then I = Atla(Cumleler, I + 1)
            ElseIf Ilk.Iz("ALTER") AndAlso L.Exists(Function(K) K.Iz("ADD")) Then
                Ekle(L)
            ElseIf Not Ilk.Iz("BEGIN", "END") Then
                Dim Yarat As Boolean = Ilk.Iz("CREATE") AndAlso L.Count > 1 AndAlso L(1).Iz("TABLE")
                Dim Metin As String = TSql.Emit(If(Yarat, TSql.CreateTable(L), L))
                ' Only the last statement's rows reach the caller: an earlier SELECT in the batch
                ' goes through ExecuteNonQuery and its rows are dropped, while SQL Server returns
                ' one result set per SELECT and NextResult moves between them.
                If Okur AndAlso I = Cumleler.Count - 1 AndAlso Not Yarat Then Return New StandInReader(Komut(Metin).ExecuteReader(Davranis))
                Dim N As Integer = Komut(Metin).ExecuteNonQuery()
                If Ilk.Iz("INSERT", "UPDATE", "DELETE") Then Etkilenen = Math.Max(Etkilenen, 0) + N
                If Yarat Then Tetik(L(L.FindIndex(Function(K) K.Iz("(")) - 1).T)
            End If
            I += 1
        End While
        ' The batch ended on a statement with no result (USE, END ...): an empty reader.
        Return If(Okur, New StandInReader(Komut("PRAGMA sqlstub_none").ExecuteReader(Davranis)), Nothing)
    End Function

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then Q.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private Function Komut(ByVal Metin As String) As SqliteCommand
        ' The command's Transaction is never handed to SQLite, and nothing checks it, while
        ' SqlCommand throws when its connection has a pending transaction that the command does
        ' not carry.
        Q.Connection = Baglanti.Db
        Q.CommandText = Metin
        Return Q
    End Function

    Private Shared Function Atla(ByVal Cumleler As List(Of List(Of Tok)), ByVal J As Integer) As Integer
        If J >= Cumleler.Count OrElse Not Cumleler(J)(0).Iz("BEGIN") Then Return J
        Dim Derin As Integer = 0
        For K As Integer = J To Cumleler.Count - 1
            If Cumleler(K)(0).Iz("BEGIN") Then Derin += 1
            If Cumleler(K)(0).Iz("END") Then Derin -= 1
            If Derin = 0 Then Return K
        Next
        Return Cumleler.Count
    End Function

    ''' <summary>ALTER TABLE t ADD a .., b ..: all or nothing, as SQL Server applies it; if one
    ''' of the columns is there already, none is added and the statement fails.</summary>
    Private Sub Ekle(ByVal L As List(Of Tok))
        Dim A As Integer = L.FindIndex(Function(K) K.Iz("ADD"))
        Dim Tablo As String = TSql.Emit(L.GetRange(2, A - 2)), Var As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        Using R As SqliteDataReader = Komut("PRAGMA table_info(" & Tablo & ")").ExecuteReader()
            While R.Read()
                Var.Add(R.GetString(1))
            End While
        End Using
        Dim Tanimlar As List(Of List(Of Tok)) = TSql.Commas(L.GetRange(A + 1, L.Count - A - 1))
        For Each D As List(Of Tok) In Tanimlar
            ' The duplicate fails as a SqliteException carrying SQL Server's message text, not as
            ' the SqlException that SqlClient throws.
            If D.Count > 0 AndAlso Var.Contains(D(0).T) Then Throw New SqliteException("Column names in each table must be unique. Column name '" & D(0).T & "' in table '" & L(A - 1).T & "' is specified more than once.")
        Next
        Komut("SAVEPOINT sqlstub_add").ExecuteNonQuery()
        Try
            For Each D As List(Of Tok) In Tanimlar
                Komut("ALTER TABLE " & Tablo & " ADD COLUMN " & TSql.Emit(TSql.ColDef(D, False))).ExecuteNonQuery()
            Next
            Komut("RELEASE sqlstub_add").ExecuteNonQuery()
        Catch
            Komut("ROLLBACK TO sqlstub_add").ExecuteNonQuery()
            Komut("RELEASE sqlstub_add").ExecuteNonQuery()
            Throw
        End Try
        Tetik(L(A - 1).T)
    End Sub

    ''' <summary>Keeps a table's date columns in one form, as SQL Server stores them: after each
    ''' INSERT and UPDATE a trigger rewrites them as 'yyyy-MM-dd HH:mm:ss' (smalldatetime rounded
    ''' to the minute), and a value that is no date fails the statement.</summary>
    Private Sub Tetik(ByVal Tablo As String)
        Dim Ad As String = """" & Tablo & """", Hata As New List(Of String), Yaz As New List(Of String)
        Using R As SqliteDataReader = Komut("PRAGMA table_info(" & Ad & ")").ExecuteReader()
            While R.Read()
                Dim Tip As String = R.GetString(2).ToUpperInvariant(), Kolon As String = """" & R.GetString(1) & """"
                If Not Tip.Contains("DATE") Then Continue While
                Dim Kucuk As String = If(Tip.StartsWith("SMALL", StringComparison.Ordinal), ", 1)", ", 0)")
                Hata.Add("(NEW." & Kolon & " IS NOT NULL AND sqldate(NEW." & Kolon & Kucuk & " IS NULL)")
                Yaz.Add(Kolon & " = sqldate(" & Kolon & Kucuk)
            End While
        End Using
        If Yaz.Count = 0 Then Return
        For Each Olay As String In {"INSERT", "UPDATE"}
            Dim Tet As String = """sqlstub_" & Olay & "_" & Tablo & """"
            Komut("DROP TRIGGER IF EXISTS " & Tet).ExecuteNonQuery()
            Komut("CREATE TRIGGER " & Tet & " AFTER " & Olay & " ON " & Ad & " BEGIN SELECT RAISE(ABORT, 'Conversion failed when converting date and/or time from character string.') WHERE " &
                String.Join(" OR ", Hata) & "; UPDATE " & Ad & " SET " & String.Join(", ", Yaz) & " WHERE rowid = NEW.rowid; END").ExecuteNonQuery()
        Next
    End Sub
End Class

''' <summary>SQLite's reader, with the date columns (declared type holding DATE) read as DateTime,
''' as SQL Server gives smalldatetime and datetime.</summary>
Public Class StandInReader
    Inherits DbDataReader
    Private ReadOnly R As SqliteDataReader, Tarih() As Boolean

    Friend Sub New(ByVal R As SqliteDataReader)
        Me.R = R
        ReDim Tarih(Math.Max(R.FieldCount, 1) - 1)
        For I As Integer = 0 To R.FieldCount - 1
            Tarih(I) = If(R.GetDataTypeName(I), "").ToUpperInvariant().Contains("DATE")
        Next
    End Sub

    Public Overrides Function GetValue(ByVal i As Integer) As Object
        Return If(Tarih(i), TSql.ToDate(R.GetValue(i)), R.GetValue(i))
    End Function
    Public Overrides Function GetValues(ByVal values() As Object) As Integer
        Dim N As Integer = Math.Min(values.Length, R.FieldCount)
        For I As Integer = 0 To N - 1
            values(I) = GetValue(I)
        Next
        Return N
    End Function
    Public Overrides Function GetFieldType(ByVal i As Integer) As Type
        Return If(Tarih(i), GetType(DateTime), R.GetFieldType(i))
    End Function
    Public Overrides Function GetDateTime(ByVal i As Integer) As DateTime
        Return DirectCast(GetValue(i), DateTime)
    End Function
    Default Public Overrides ReadOnly Property Item(ByVal i As Integer) As Object
        Get
            Return GetValue(i)
        End Get
    End Property
    Default Public Overrides ReadOnly Property Item(ByVal name As String) As Object
        Get
            Return GetValue(R.GetOrdinal(name))
        End Get
    End Property
    Public Overrides ReadOnly Property Depth As Integer
        Get
            Return R.Depth
        End Get
    End Property
    Public Overrides ReadOnly Property FieldCount As Integer
        Get
            Return R.FieldCount
        End Get
    End Property
    Public Overrides ReadOnly Property HasRows As Boolean
        Get
            Return R.HasRows
        End Get
    End Property
    Public Overrides ReadOnly Property IsClosed As Boolean
        Get
            Return R.IsClosed
        End Get
    End Property
    Public Overrides ReadOnly Property RecordsAffected As Integer
        Get
            Return R.RecordsAffected
        End Get
    End Property
    Public Overrides Sub Close()
        R.Close()
    End Sub
    Public Overrides Function Read() As Boolean
        Return R.Read()
    End Function
    Public Overrides Function NextResult() As Boolean
        Return R.NextResult()
    End Function
    Public Overrides Function GetSchemaTable() As DataTable
        Return R.GetSchemaTable()
    End Function
    Public Overrides Function GetEnumerator() As IEnumerator
        Return New DbEnumerator(Me)
    End Function
    Public Overrides Function GetName(ByVal i As Integer) As String
        Return R.GetName(i)
    End Function
    Public Overrides Function GetOrdinal(ByVal name As String) As Integer
        Return R.GetOrdinal(name)
    End Function
    Public Overrides Function GetDataTypeName(ByVal i As Integer) As String
        Return R.GetDataTypeName(i)
    End Function
    Public Overrides Function IsDBNull(ByVal i As Integer) As Boolean
        Return R.IsDBNull(i)
    End Function
    Public Overrides Function GetBoolean(ByVal i As Integer) As Boolean
        Return R.GetBoolean(i)
    End Function
    Public Overrides Function GetByte(ByVal i As Integer) As Byte
        Return R.GetByte(i)
    End Function
    Public Overrides Function GetBytes(ByVal i As Integer, ByVal dataOffset As Long, ByVal buffer() As Byte, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
        Return R.GetBytes(i, dataOffset, buffer, bufferOffset, length)
    End Function
    Public Overrides Function GetChar(ByVal i As Integer) As Char
        Return R.GetChar(i)
    End Function
    Public Overrides Function GetChars(ByVal i As Integer, ByVal dataOffset As Long, ByVal buffer() As Char, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
        Return R.GetChars(i, dataOffset, buffer, bufferOffset, length)
    End Function
    Public Overrides Function GetDecimal(ByVal i As Integer) As Decimal
        Return R.GetDecimal(i)
    End Function
    Public Overrides Function GetDouble(ByVal i As Integer) As Double
        Return R.GetDouble(i)
    End Function
    Public Overrides Function GetFloat(ByVal i As Integer) As Single
        Return R.GetFloat(i)
    End Function
    Public Overrides Function GetGuid(ByVal i As Integer) As Guid
        Return R.GetGuid(i)
    End Function
    Public Overrides Function GetInt16(ByVal i As Integer) As Short
        Return R.GetInt16(i)
    End Function
    Public Overrides Function GetInt32(ByVal i As Integer) As Integer
        Return R.GetInt32(i)
    End Function
    Public Overrides Function GetInt64(ByVal i As Integer) As Long
        Return R.GetInt64(i)
    End Function
    Public Overrides Function GetString(ByVal i As Integer) As String
        Return R.GetString(i)
    End Function
End Class
