' Stand-in for Microsoft SQL Server (see SqlServerStandIn.vb): reads the T-SQL that the program
' sends and rewrites it into SQLite's dialect, one statement at a time, changing only what SQLite
' reads otherwise. Also holds the collations and the LIKE that give SQL Server's case-insensitive
' Turkish comparison (Turkish_CI_AS) and the date column comparison.
' All keyword matching and casing here is culture-invariant: the program runs under tr-TR, where
' "i".ToUpper() is "İ".

''' <summary>One token of a T-SQL text. Kind: w word, i quoted name ([x] or "x"), s string
''' literal (N'..' too; T holds the text without quotes), n number, o operator.</summary>
Friend Class Tok
    Public Kind As Char, T As String
    Public Sub New(ByVal Kind As Char, ByVal T As String)
        Me.Kind = Kind : Me.T = T
    End Sub
    Public Function Iz(ByVal ParamArray Words() As String) As Boolean
        If Kind <> "w"c AndAlso Kind <> "o"c Then Return False
        For Each W As String In Words
            If String.Equals(T, W, StringComparison.OrdinalIgnoreCase) Then Return True
        Next
        Return False
    End Function
End Class

Friend Module TSql
    Friend ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
    Friend ReadOnly Tr As CultureInfo = CultureInfo.GetCultureInfo("tr-TR")
    Private ReadOnly Baslar() As String = {"USE", "IF", "BEGIN", "END", "DROP", "CREATE", "ALTER", "INSERT", "UPDATE", "DELETE"}

    ''' <summary>Cuts T-SQL into tokens; blanks and comments are dropped.</summary>
    Friend Function Lex(ByVal S As String) As List(Of Tok)
        Dim L As New List(Of Tok), I As Integer = 0, N As Integer = S.Length
        While I < N
            Dim C As Char = S(I), C2 As Char = If(I + 1 < N, S(I + 1), ChrW(0)), J As Integer
            If Char.IsWhiteSpace(C) Then
                I += 1
            ElseIf C = "-"c AndAlso C2 = "-"c Then
                J = S.IndexOf(ControlChars.Lf, I) : I = If(J < 0, N, J + 1)
            ElseIf C = "/"c AndAlso C2 = "*"c Then
                J = S.IndexOf("*/", I + 2, StringComparison.Ordinal) : I = If(J < 0, N, J + 2)
            ElseIf C = "'"c OrElse ((C = "N"c OrElse C = "n"c) AndAlso C2 = "'"c) Then
                I = Quoted(S, If(C = "'"c, I, I + 1), "'"c, "s"c, L)
            ElseIf C = "["c Then
                I = Quoted(S, I, "]"c, "i"c, L)
            ElseIf C = """"c Then
                I = Quoted(S, I, """"c, "i"c, L)
            ElseIf Char.IsLetter(C) OrElse C = "_"c OrElse C = "@"c OrElse C = "#"c Then
                J = I + 1
                While J < N AndAlso (Char.IsLetterOrDigit(S(J)) OrElse "_@#$".IndexOf(S(J)) >= 0)
                    J += 1
                End While
                L.Add(New Tok("w"c, S.Substring(I, J - I))) : I = J
            ElseIf Char.IsDigit(C) OrElse (C = "."c AndAlso Char.IsDigit(C2)) Then
                J = I + 1
                While J < N AndAlso (Char.IsLetterOrDigit(S(J)) OrElse S(J) = "."c)
                    J += 1
                End While
                L.Add(New Tok("n"c, S.Substring(I, J - I))) : I = J
            ElseIf "<>!|".IndexOf(C) >= 0 AndAlso "=>|".IndexOf(C2) >= 0 Then
                L.Add(New Tok("o"c, C & C2)) : I += 2
            Else
                L.Add(New Tok("o"c, C.ToString())) : I += 1
            End If
        End While
        Return L
    End Function

    Private Function Quoted(ByVal S As String, ByVal I As Integer, ByVal Son As Char, ByVal Kind As Char, ByVal L As List(Of Tok)) As Integer
        Dim B As New StringBuilder, J As Integer = I + 1
        While J < S.Length
            If S(J) = Son Then
                If J + 1 < S.Length AndAlso S(J + 1) = Son Then J += 1 Else Exit While
            End If
            B.Append(S(J)) : J += 1
        End While
        L.Add(New Tok(Kind, B.ToString()))
        Return J + 1
    End Function

    ''' <summary>Splits a batch into statements, as SQL Server reads one: at ';' and where a new
    ''' statement starts without one (`INSERT .. VALUES (..) SELECT SCOPE_IDENTITY()`,
    ''' `USE x IF EXISTS (..) BEGIN DROP VIEW v END`).</summary>
    Friend Function Split(ByVal L As List(Of Tok)) As List(Of List(Of Tok))
        Dim R As New List(Of List(Of Tok)), Cur As New List(Of Tok)
        Dim Derin As Integer = 0, CaseDerin As Integer = 0, Secildi As Boolean = False
        For Each K As Tok In L
            Dim Yeni As Boolean = False
            If Cur.Count > 0 AndAlso Derin = 0 Then
                Dim Ilk As Tok = Cur(0)
                If Ilk.Iz("BEGIN", "END") OrElse (Ilk.Iz("USE") AndAlso Cur.Count = 2) Then
                    Yeni = True
                ElseIf K.Iz(Baslar) Then
                    Yeni = Not (CaseDerin > 0 AndAlso K.Iz("END"))
                ElseIf K.Iz("SELECT") Then
                    Dim Onceki As Tok = Cur(Cur.Count - 1)
                    Yeni = Not (Onceki.Iz("AS", "UNION", "ALL", "EXCEPT", "INTERSECT") OrElse (Ilk.Iz("INSERT") AndAlso Not Secildi))
                End If
            End If
            If Yeni OrElse (K.Iz(";") AndAlso Derin = 0) Then
                If Cur.Count > 0 Then R.Add(Cur)
                Cur = New List(Of Tok) : CaseDerin = 0 : Secildi = False
                If K.Iz(";") Then Continue For
            End If
            If K.Iz("(") Then Derin += 1
            If K.Iz(")") Then Derin -= 1
            If K.Iz("CASE") Then CaseDerin += 1
            If K.Iz("END") AndAlso CaseDerin > 0 Then CaseDerin -= 1
            If Derin = 0 AndAlso K.Iz("SELECT", "VALUES") Then Secildi = True
            Cur.Add(K)
        Next
        If Cur.Count > 0 Then R.Add(Cur)
        Return R
    End Function

    ''' <summary>Splits a list at the commas that stand outside parentheses.</summary>
    Friend Function Commas(ByVal L As List(Of Tok)) As List(Of List(Of Tok))
        Dim R As New List(Of List(Of Tok)) From {New List(Of Tok)}, Derin As Integer = 0
        For Each K As Tok In L
            If K.Iz("(") Then Derin += 1
            If K.Iz(")") Then Derin -= 1
            If K.Iz(",") AndAlso Derin = 0 Then R.Add(New List(Of Tok)) Else R(R.Count - 1).Add(K)
        Next
        Return R
    End Function

    ''' <summary>One column definition of CREATE TABLE / ALTER TABLE ADD in SQLite's terms:
    ''' IDENTITY becomes an autoincrement key; a date column is stored as text and compares as a
    ''' date (collation SQLDATE); a text column without COLLATE takes the database default
    ''' Turkish_CI_AS.</summary>
    Friend Function ColDef(ByVal D As List(Of Tok), ByRef Kimlik As Boolean) As List(Of Tok)
        If D.Count < 2 OrElse D(0).Iz("CONSTRAINT", "PRIMARY", "UNIQUE", "CHECK", "FOREIGN") Then Return D
        Dim Tip As String = D(1).T.ToUpperInvariant(), R As New List(Of Tok) From {D(0)}
        Dim Kalan As List(Of Tok) = D.GetRange(2, D.Count - 2), J As Integer = Kalan.FindIndex(Function(K) K.Iz("IDENTITY"))
        If J >= 0 Then
            Dim Son As Integer = J
            If J + 1 < Kalan.Count AndAlso Kalan(J + 1).Iz("(") Then Son = Kalan.FindIndex(J, Function(K) K.Iz(")"))
            Kalan.RemoveRange(J, Son - J + 1)
            R.Add(New Tok("w"c, "INTEGER PRIMARY KEY AUTOINCREMENT")) : Kimlik = True
        ElseIf Tip.Contains("DATE") Then
            R.Add(New Tok("w"c, Tip.ToLowerInvariant() & " text COLLATE SQLDATE"))
        Else
            R.Add(New Tok("w"c, D(1).T))
            If (Tip.Contains("CHAR") OrElse Tip.Contains("TEXT")) AndAlso Not Kalan.Exists(Function(K) K.Iz("COLLATE")) Then
                Kalan.Add(New Tok("w"c, "COLLATE Turkish_CI_AS"))
            End If
        End If
        R.AddRange(Kalan)
        Return R
    End Function

    ''' <summary>CREATE TABLE with each column definition through ColDef; with an IDENTITY column
    ''' the table's own PRIMARY KEY becomes UNIQUE (SQLite takes one key, the identity's).</summary>
    Friend Function CreateTable(ByVal L As List(Of Tok)) As List(Of Tok)
        Dim A As Integer = L.FindIndex(Function(K) K.Iz("(")), Derin As Integer = 0, B As Integer
        For B = A To L.Count - 1
            If L(B).Iz("(") Then Derin += 1
            If L(B).Iz(")") Then Derin -= 1
            If Derin = 0 Then Exit For
        Next
        If A < 0 OrElse B >= L.Count Then Return L
        Dim Kimlik As Boolean = False, Icerik As New List(Of Tok)
        For Each D As List(Of Tok) In Commas(L.GetRange(A + 1, B - A - 1))
            If Icerik.Count > 0 Then Icerik.Add(New Tok("o"c, ","))
            Icerik.AddRange(ColDef(D, Kimlik))
        Next
        If Kimlik Then
            For I As Integer = 0 To Icerik.Count - 2
                If Icerik(I).Iz("PRIMARY") AndAlso Icerik(I + 1).Iz("KEY") Then Icerik(I) = New Tok("w"c, "UNIQUE") : Icerik.RemoveAt(I + 1)
            Next
        End If
        Dim R As List(Of Tok) = L.GetRange(0, A + 1)
        R.AddRange(Icerik)
        R.AddRange(L.GetRange(B, L.Count - B))
        Return R
    End Function

    ''' <summary>Writes tokens back as SQLite text: `dbo.` and a catalog before it go, `TOP n`
    ''' becomes `LIMIT n` (`TOP 100 PERCENT` goes), `+` next to a string literal becomes `||`,
    ''' `SCOPE_IDENTITY()` is `last_insert_rowid()`, `CLUSTERED` and `ON [PRIMARY]` go.</summary>
    Friend Function Emit(ByVal L As List(Of Tok)) As String
        Dim O As New List(Of String), Derin As Integer = 0, Limit As New Stack(Of KeyValuePair(Of Integer, String))
        Dim I As Integer = 0
        While I < L.Count
            Dim K As Tok = L(I), Sonra As Tok = If(I + 1 < L.Count, L(I + 1), New Tok("o"c, ""))
            If K.Kind <> "s"c AndAlso K.T.Equals("dbo", StringComparison.OrdinalIgnoreCase) AndAlso Sonra.Iz(".") Then
                If O.Count >= 2 AndAlso O(O.Count - 1) = "." Then O.RemoveRange(O.Count - 2, 2)
                I += 2 : Continue While
            End If
            If K.Iz("TOP") AndAlso I > 0 AndAlso L(I - 1).Iz("SELECT", "DISTINCT", "ALL") Then
                Dim Sayi As String = If(Sonra.Iz("("), L(I + 2).T, Sonra.T)
                I += If(Sonra.Iz("("), 4, 2)
                If I < L.Count AndAlso L(I).Iz("PERCENT") Then I += 1 Else Limit.Push(New KeyValuePair(Of Integer, String)(Derin, Sayi))
                Continue While
            End If
            If K.Iz(")") Then
                If Limit.Count > 0 AndAlso Limit.Peek().Key = Derin Then O.Add("LIMIT " & Limit.Pop().Value)
                Derin -= 1
            End If
            If K.Iz("(") Then Derin += 1
            If K.Iz("ON", "TEXTIMAGE_ON") AndAlso Sonra.T.Equals("PRIMARY", StringComparison.OrdinalIgnoreCase) Then
                I += 2 : Continue While
            End If
            Select Case K.Kind
                Case "s"c : O.Add("'" & K.T.Replace("'", "''") & "'")
                Case "i"c : O.Add("""" & K.T.Replace("""", """""") & """")
                Case Else
                    If K.Iz("+") AndAlso ((I > 0 AndAlso L(I - 1).Kind = "s"c) OrElse Sonra.Kind = "s"c) Then
                        O.Add("||")
                    ElseIf K.Iz("SCOPE_IDENTITY") Then
                        O.Add("last_insert_rowid")
                    ElseIf Not K.Iz("CLUSTERED", "NONCLUSTERED") Then
                        O.Add(K.T)
                    End If
            End Select
            I += 1
        End While
        While Limit.Count > 0
            O.Add("LIMIT " & Limit.Pop().Value)
        End While
        Return String.Join(" ", O)
    End Function

    ''' <summary>A value of a date column as SQL Server gives it: 'yyyyMMdd', 'yyyyMMdd HH:mm',
    ''' 'yyyy-MM-dd HH:mm:ss' (how a DateTime parameter arrives), 'dd.MM.yyyy'; a time alone is on
    ''' 1900-01-01 and '' is 1900-01-01. Anything else comes back unchanged.</summary>
    Friend Function ToDate(ByVal V As Object) As Object
        If V Is Nothing OrElse TypeOf V Is DBNull OrElse TypeOf V Is DateTime Then Return V
        Dim S As String = Convert.ToString(V, Inv).Trim(), D As DateTime
        If S.Length > 10 AndAlso S(10) = "T"c Then S = S.Substring(0, 10) & " " & S.Substring(11)
        If S = "" Then Return New DateTime(1900, 1, 1)
        If Not DateTime.TryParseExact(S, Bicimler, Inv, DateTimeStyles.NoCurrentDateDefault, D) Then Return V
        If D.Date = DateTime.MinValue Then D = New DateTime(1900, 1, 1).Add(D.TimeOfDay)
        Return D
    End Function

    Private ReadOnly Bicimler() As String = Bicim()
    Private Function Bicim() As String()
        Dim R As New List(Of String)
        For Each Gun As String In {"yyyy-MM-dd", "yyyyMMdd", "d.M.yyyy", ""}
            For Each Saat As String In {"H:mm:ss", "", "H:mm", "H:mm:ss.FFFFFFF"}
                If Gun & Saat <> "" Then R.Add((Gun & " " & Saat).Trim())
            Next
        Next
        Return R.ToArray()
    End Function
End Module

''' <summary>COLLATE Turkish_CI_AS: Turkish order, case-insensitive (I/ı, İ/i), trailing blanks
''' ignored, as SQL Server compares.</summary>
<SqliteFunction(Name:="Turkish_CI_AS", FuncType:=FunctionType.Collation)>
Friend Class TurkishCI
    Inherits SqliteFunction
    Public Overrides Function Compare(ByVal A As String, ByVal B As String) As Integer
        Return TSql.Tr.CompareInfo.Compare(A.TrimEnd(" "c).ToUpper(TSql.Tr), B.TrimEnd(" "c).ToUpper(TSql.Tr), CompareOptions.None)
    End Function
End Class

''' <summary>The collation of date columns: both sides read as dates (ToDate) and compared as
''' such, so the literal '20240115' matches the stored '2024-01-15 00:00:00' in WHERE, BETWEEN,
''' ORDER BY and joins.</summary>
<SqliteFunction(Name:="SQLDATE", FuncType:=FunctionType.Collation)>
Friend Class DateCollation
    Inherits SqliteFunction
    Public Overrides Function Compare(ByVal A As String, ByVal B As String) As Integer
        Dim X As Object = TSql.ToDate(A), Y As Object = TSql.ToDate(B)
        If TypeOf X Is DateTime AndAlso TypeOf Y Is DateTime Then Return DateTime.Compare(X, Y)
        Return String.CompareOrdinal(A, B)
    End Function
End Class

''' <summary>sqldate(value, small): a date column's value in the one form it is kept in,
''' 'yyyy-MM-dd HH:mm:ss' (small = 1: rounded to the minute, as smalldatetime); NULL when the value
''' is no date.</summary>
<SqliteFunction(Name:="sqldate", Arguments:=2, FuncType:=FunctionType.Scalar)>
Friend Class DateFunction
    Inherits SqliteFunction
    Public Overrides Function Invoke(ByVal Args() As Object) As Object
        Dim D As Object = TSql.ToDate(Args(0))
        If Not TypeOf D Is DateTime Then Return DBNull.Value
        If Convert.ToInt32(Args(1)) = 1 Then D = New DateTime((CDate(D).AddSeconds(30).Ticks \ TimeSpan.TicksPerMinute) * TimeSpan.TicksPerMinute)
        Return CDate(D).ToString("yyyy-MM-dd HH:mm:ss.FFF", TSql.Inv)
    End Function
End Class

''' <summary>LIKE as SQL Server's case-insensitive Turkish default reads it: % _ and [..].</summary>
<SqliteFunction(Name:="like", Arguments:=2, FuncType:=FunctionType.Scalar)>
Friend Class TurkishLike
    Inherits SqliteFunction
    Public Overrides Function Invoke(ByVal Args() As Object) As Object
        If Args(0) Is Nothing OrElse Args(1) Is Nothing OrElse TypeOf Args(0) Is DBNull OrElse TypeOf Args(1) Is DBNull Then Return DBNull.Value
        Dim P As String = Convert.ToString(Args(0), TSql.Inv).ToUpper(TSql.Tr), B As New StringBuilder("^")
        Dim I As Integer = 0
        While I < P.Length
            Dim J As Integer = If(P(I) = "["c, P.IndexOf("]"c, I + 1), -1)
            If P(I) = "%"c Then
                B.Append(".*")
            ElseIf P(I) = "_"c Then
                B.Append(".")
            ElseIf J > I + 1 Then
                B.Append("[" & P.Substring(I + 1, J - I - 1).Replace("\", "\\") & "]") : I = J
            Else
                B.Append(Regex.Escape(P(I).ToString()))
            End If
            I += 1
        End While
        Return If(Regex.IsMatch(Convert.ToString(Args(1), TSql.Inv).ToUpper(TSql.Tr), B.Append("$").ToString(), RegexOptions.Singleline), 1, 0)
    End Function
End Class
