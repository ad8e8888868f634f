''' <summary>
''' The helper module that every screen of the program calls: the database (SQL_TABLO, SQL_KOS and
''' their 2005 forms), null-safe cell readers, message boxes, and text and number helpers. The
''' nested classes are in KUL.vb (KUL, TTAR) and TSAY.vb (TSAY, BG, TERS_ISLEM, STOK_BILGI).
''' </summary>
Partial Public Module eyazdll4

    ''' <summary>The answers MKUTU and SORU give back, also stored as yes/no values in the tables.</summary>
    Public Const XL_Evet As String = "Evet"
    Public Const XL_Hayir As String = "Hayır"
    ''' <summary>A free table (men_masa.a_durum).</summary>
    Public Const XL_BOS As String = "BOŞ"

    ''' <summary>Connection string of the main database, set by the start.</summary>
    Public B_SQL As String = ""
    ''' <summary>
    ''' Invariant name of the ADO.NET provider the connections open through
    ''' (DbProviderFactories): the program's appSettings key SQL_TUR, else the SQL Server client.
    ''' </summary>
    Public SQL_TUR As String = SQL_TUR_Oku()

    ' One open connection per provider and connection string, so that a USE in one call holds
    ' for the next call on the same connection, as it does on one SQL Server session.
    Private ReadOnly Baglantilar As New Dictionary(Of String, Common.DbConnection)
    Private ReadOnly Kilit As New Object

    Private Function SQL_TUR_Oku() As String
        Dim TUR As String = ""
        Try
            TUR = System.Configuration.ConfigurationManager.AppSettings("SQL_TUR")
        Catch ex As Exception
        End Try
        If TUR Is Nothing OrElse TUR.Trim = "" Then TUR = "System.Data.SqlClient"
        Return TUR
    End Function

    Private Function Baglan(ByVal TUR As String, ByVal BAGLANTI As String) As Common.DbConnection
        Dim ANAHTAR As String = TUR & "|" & BAGLANTI
        Dim CON As Common.DbConnection = Nothing
        If Baglantilar.TryGetValue(ANAHTAR, CON) Then
            If CON.State = ConnectionState.Open Then Return CON
            Try
                CON.Dispose()
            Catch ex As Exception
            End Try
            Baglantilar.Remove(ANAHTAR)
        End If
        CON = Common.DbProviderFactories.GetFactory(TUR).CreateConnection()
        CON.ConnectionString = BAGLANTI
        CON.Open()
        Baglantilar(ANAHTAR) = CON
        Return CON
    End Function

    Private Function Komut(ByVal CON As Common.DbConnection, ByVal SORGU As String, ByVal DEGERLER As Object()) As Common.DbCommand
        Dim CMD As Common.DbCommand = CON.CreateCommand()
        CMD.CommandText = SORGU
        If DEGERLER IsNot Nothing Then
            For I As Integer = 0 To DEGERLER.Length - 1
                Dim P As Common.DbParameter = CMD.CreateParameter()
                P.ParameterName = "@p" & I
                P.Value = If(DEGERLER(I) Is Nothing, DBNull.Value, DEGERLER(I))
                CMD.Parameters.Add(P)
            Next
        End If
        Return CMD
    End Function

    ' Runs a query and gives its first result set as a plain table: every column writable and
    ' nullable, no keys or constraints, so callers may edit it, add rows and bind it to grids.
    ' On any error the table comes back empty. Duplicate column names get 1, 2 ... appended and
    ' unnamed ones are named Column1, Column2 ..., as a data adapter names them.
    Private Function Tablo_Oku(ByVal BAGLANTI As String, ByVal SORGU As String, ByVal AD As String, ByVal DEGERLER As Object()) As DataTable
        Dim DT As New DataTable(AD)
        Try
            SyncLock Kilit
                Using CMD As Common.DbCommand = Komut(Baglan(SQL_TUR, BAGLANTI), SORGU, DEGERLER)
                    Using RD As Common.DbDataReader = CMD.ExecuteReader()
                        Do While RD.FieldCount = 0
                            If Not RD.NextResult() Then Return DT
                        Loop
                        For I As Integer = 0 To RD.FieldCount - 1
                            Dim ADI As String = RD.GetName(I)
                            If ADI = "" Then ADI = "Column" & (I + 1)
                            Dim KOK As String = ADI, EK As Integer = 0
                            Do While DT.Columns.Contains(ADI)
                                EK += 1 : ADI = KOK & EK
                            Loop
                            Dim TIP As Type = RD.GetFieldType(I)
                            DT.Columns.Add(ADI, If(TIP, GetType(Object)))
                        Next
                        Dim SATIR(RD.FieldCount - 1) As Object
                        DT.BeginLoadData()
                        Do While RD.Read()
                            RD.GetValues(SATIR)
                            DT.Rows.Add(SATIR)
                        Loop
                        DT.EndLoadData()
                    End Using
                End Using
            End SyncLock
        Catch ex As Exception
            DT = New DataTable(AD)
        End Try
        Return DT
    End Function

    ' Runs a statement. SATIR_SART = True also counts a statement that touched no row as failed,
    ' so a DELETE of a record someone else removed reports False.
    Private Function Calistir(ByVal BAGLANTI As String, ByVal SORGU As String, ByVal SATIR_SART As Boolean, ByVal DEGERLER As Object()) As Boolean
        Try
            If SORGU Is Nothing OrElse SORGU.Trim = "" Then Return False
            SyncLock Kilit
                Using CMD As Common.DbCommand = Komut(Baglan(SQL_TUR, BAGLANTI), SORGU, DEGERLER)
                    Dim SAY As Integer = CMD.ExecuteNonQuery()
                    If SATIR_SART AndAlso SAY = 0 Then Return False
                End Using
            End SyncLock
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Runs a query on the main database and returns its rows as a table named TabloAdi; an empty
    ''' table on any error, never Nothing. Every table already comes back as the flags' callers
    ''' use it (columns writable and nullable, no keys, rows can be added), so the flags change
    ''' nothing.
    ''' </summary>
    Public Function SQL_TABLO(ByVal Sorgu As String, Optional ByVal TabloAdi As String = "T", Optional ByVal P1 As Boolean = False, Optional ByVal P2 As Boolean = False, Optional ByVal P3 As Boolean = False) As DataTable
        Return Tablo_Oku(B_SQL, Sorgu, TabloAdi, Nothing)
    End Function

    ''' <summary>
    ''' The same for new SQL with values: Degerler(0), Degerler(1) ... are bound to @p0, @p1 ...
    ''' as the provider's parameters.
    ''' </summary>
    Public Function SQL_TABLO(ByVal Sorgu As String, ByVal TabloAdi As String, ByVal Degerler As Object()) As DataTable
        Return Tablo_Oku(B_SQL, Sorgu, TabloAdi, Degerler)
    End Function

    ''' <summary>SQL_TABLO against the given connection string (e.g. the web shop's ET_SQL).</summary>
    Public Function SQL_TABLO_2005(ByVal Baglanti As String, ByVal Sorgu As String, ByVal TabloAdi As String, ByVal P1 As Boolean, ByVal P2 As Boolean, ByVal P3 As Boolean, ByVal P4 As Boolean) As DataTable
        Return Tablo_Oku(Baglanti, Sorgu, TabloAdi, Nothing)
    End Function

    ''' <summary>
    ''' Runs a statement on the main database: True when it ran, False on any error (never
    ''' throws). With Kontrol = True (the screens' single-record inserts, updates and deletes) a
    ''' statement that touched no row is False too. Kontrol is an Object so that the callers'
    ''' SQL_KOS(sql, 0) binds here and SQL_KOS(connection, sql) to the overload below.
    ''' </summary>
    Public Function SQL_KOS(ByVal Sorgu As String, Optional ByVal Kontrol As Object = False) As Boolean
        Return Calistir(B_SQL, Sorgu, CBool(Kontrol), Nothing)
    End Function

    ''' <summary>SQL_KOS against the given connection string.</summary>
    Public Function SQL_KOS(ByVal Baglanti As String, ByVal Sorgu As String, Optional ByVal Kontrol As Boolean = False) As Boolean
        Return Calistir(Baglanti, Sorgu, Kontrol, Nothing)
    End Function

    ''' <summary>SQL_KOS for new SQL with values: Degerler(0), Degerler(1) ... bound to @p0, @p1 ...</summary>
    Public Function SQL_KOS(ByVal Sorgu As String, ByVal Kontrol As Boolean, ByVal Degerler As Object()) As Boolean
        Return Calistir(B_SQL, Sorgu, Kontrol, Degerler)
    End Function

    Public Function SQL_KOS_2005(ByVal Baglanti As String, ByVal Sorgu As String, ByVal Kontrol As Boolean) As Boolean
        Return Calistir(Baglanti, Sorgu, Kontrol, Nothing)
    End Function

    ''' <summary>
    ''' Gives the connection string back when a connection opens with it through the provider Tur,
    ''' else "".
    ''' </summary>
    Public Function sql_con_Text(ByVal Tur As String, ByVal Baglanti As String) As String
        Try
            SyncLock Kilit
                Baglan(Tur, Baglanti)
            End SyncLock
            Return Baglanti
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' One value: Donen_Alan of the first row of Tablo whose Alan equals Deger, as text; "" when
    ''' no row matches.
    ''' </summary>
    Public Function VT_BILGI(ByVal Tablo As String, ByVal Alan As String, ByVal Donen_Alan As String, ByVal Deger As Object) As String
        Dim DT As DataTable = SQL_TABLO("SELECT " & Donen_Alan & " FROM " & Tablo & " WHERE " & Alan & " = @p0", "T", New Object() {Deger})
        If DT.Columns.Count = 0 Then Return ""
        Return NULA(DT, 0, DT.Columns(0).ColumnName)
    End Function

    ' ---- Null-safe readers: DBNull, a missing column or a row outside the table give "" / 0 ----

    Private Function Hucre(ByVal T As DataTable, ByVal Satir As Integer, ByVal Alan As String) As Object
        If T Is Nothing OrElse Satir < 0 OrElse Satir >= T.Rows.Count OrElse Not T.Columns.Contains(Alan) Then Return Nothing
        Return T.Rows(Satir)(Alan)
    End Function

    Private Function Hucre(ByVal DGV As DataGridView, ByVal Satir As Integer, ByVal Alan As String) As Object
        If DGV Is Nothing OrElse Satir < 0 OrElse Satir >= DGV.Rows.Count OrElse Not DGV.Columns.Contains(Alan) Then Return Nothing
        Return DGV(Alan, Satir).Value
    End Function

    Private Function Metin(ByVal V As Object) As String
        If V Is Nothing OrElse IsDBNull(V) Then Return ""
        Return CStr(V)
    End Function

    Private Function Sayi(ByVal V As Object) As Double
        If V Is Nothing OrElse IsDBNull(V) Then Return 0
        Try
            If TypeOf V Is String Then Return Val(V)
            Return CDbl(V)
        Catch ex As Exception
            Return 0
        End Try
    End Function

    Private Function Tamsayi(ByVal V As Object) As Long
        Try
            Return CLng(Sayi(V))
        Catch ex As Exception
            Return 0
        End Try
    End Function

    Public Function NULA(ByVal T As DataTable, ByVal Satir As Integer, ByVal Alan As String) As String
        Return Metin(Hucre(T, Satir, Alan))
    End Function

    Public Function NULN(ByVal T As DataTable, ByVal Satir As Integer, ByVal Alan As String) As Long
        Return Tamsayi(Hucre(T, Satir, Alan))
    End Function

    Public Function NULD(ByVal T As DataTable, ByVal Satir As Integer, ByVal Alan As String) As Double
        Return Sayi(Hucre(T, Satir, Alan))
    End Function

    Public Function NULA(ByVal DGV As DataGridView, ByVal Satir As Integer, ByVal Alan As String) As String
        Return Metin(Hucre(DGV, Satir, Alan))
    End Function

    Public Function NULN(ByVal DGV As DataGridView, ByVal Satir As Integer, ByVal Alan As String) As Long
        Return Tamsayi(Hucre(DGV, Satir, Alan))
    End Function

    Public Function NULA(ByVal G As XGrid, ByVal Satir As Integer, ByVal Alan As String) As String
        Return Metin(G.Hucre(Satir, Alan))
    End Function

    Public Function NULN(ByVal G As XGrid, ByVal Satir As Integer, ByVal Alan As String) As Long
        Return Tamsayi(G.Hucre(Satir, Alan))
    End Function

    Public Function NULD(ByVal G As XGrid, ByVal Satir As Integer, ByVal Alan As String) As Double
        Return Sayi(G.Hucre(Satir, Alan))
    End Function

    ' ---- Messages and screen helpers ----

    ''' <summary>
    ''' Modal message box. Tip "T": Tamam only; "HE": Hayır / Evet with Hayır as the default;
    ''' "EH": Evet / Hayır with Evet as the default; "HATA": Tamam with the error icon. Returns
    ''' XL_Evet or XL_Hayir (Tamam gives XL_Evet, closing the box XL_Hayir).
    ''' </summary>
    Public Function MKUTU(ByVal Mesaj As String, ByVal Tip As String, ByVal Baslik As String) As String
        Using K As New MesajKutusu(Mesaj, Tip, Baslik)
            K.ShowDialog()
            Return K.Cevap
        End Using
    End Function

    ''' <summary>MKUTU with the title first.</summary>
    Public Function SORU(ByVal Baslik As String, ByVal Mesaj As String, ByVal Tip As String) As String
        Return MKUTU(Mesaj, Tip, Baslik)
    End Function

    ''' <summary>Durum 1 shows the wait cursor on the form, 0 puts the normal one back.</summary>
    Public Sub FARE(ByVal F As Form, ByVal Durum As Integer)
        If Durum = 1 Then
            F.Cursor = Cursors.WaitCursor
        Else
            F.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Binds a combo to a table (values from DegerAlan, texts from GosterAlan). IlkSatir, when
    ''' given, is put first with the value 0 (e.g. "Tümü"); Secili, when given, is selected.
    ''' </summary>
    Public Sub LCD_doldur(ByVal T As DataTable, ByVal DegerAlan As String, ByVal GosterAlan As String, ByVal CB As ComboBox, Optional ByVal Secili As Object = Nothing, Optional ByVal IlkSatir As String = "")
        Dim DT As DataTable = T.Copy()
        If IlkSatir <> "" Then
            Dim R As DataRow = DT.NewRow()
            R(DegerAlan) = 0
            R(GosterAlan) = IlkSatir
            DT.Rows.InsertAt(R, 0)
        End If
        CB.DataSource = Nothing
        CB.DisplayMember = GosterAlan
        CB.ValueMember = DegerAlan
        CB.DataSource = DT
        If Secili IsNot Nothing Then CB.SelectedValue = Secili
    End Sub

    ' The key under which the program's grid layouts are stored (STOK_Y_0.vb reads the same rows).
    Private Const KOLON_PROJE As String = "T-SET"

    ''' <summary>
    ''' Applies this user's saved layout of grid Ad on form F (tbl_DGV_COL_SET): column order and
    ''' widths. Columns with no saved row stay as they are.
    ''' </summary>
    Public Sub KOLON_OKU(ByVal Ad As String, ByVal DGV As DataGridView, ByVal F As Form)
        Dim DT As DataTable = SQL_TABLO("SELECT a_colname, a_sira, a_genislik FROM tbl_DGV_COL_SET WHERE a_proje = @p0 AND a_form = @p1 AND a_dgvname = @p2 AND a_userid = @p3 ORDER BY a_sira", "T", New Object() {KOLON_PROJE, F.Name, Ad, CLng(Val(KUL.KOD))})
        For I As Integer = 0 To DT.Rows.Count - 1
            Dim KOLON As String = NULA(DT, I, "a_colname")
            If DGV.Columns.Contains(KOLON) Then
                DGV.Columns(KOLON).DisplayIndex = Math.Max(0, Math.Min(CInt(NULN(DT, I, "a_sira")), DGV.Columns.Count - 1))
                If NULN(DT, I, "a_genislik") > 0 Then DGV.Columns(KOLON).Width = NULN(DT, I, "a_genislik")
            End If
        Next
    End Sub

    ''' <summary>Saves the grid's column order and widths for this user, one row per column.</summary>
    Public Sub KOLON_KAYDET(ByVal Ad As String, ByVal DGV As DataGridView, ByVal F As Form)
        Dim KULLANICI As Long = CLng(Val(KUL.KOD))
        SQL_KOS("DELETE FROM tbl_DGV_COL_SET WHERE a_proje = @p0 AND a_form = @p1 AND a_dgvname = @p2 AND a_userid = @p3", False, New Object() {KOLON_PROJE, F.Name, Ad, KULLANICI})
        For Each K As DataGridViewColumn In DGV.Columns
            SQL_KOS("INSERT INTO tbl_DGV_COL_SET (a_proje, a_form, a_dgvname, a_colname, a_userid, a_sira, a_genislik) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6)", False, New Object() {KOLON_PROJE, F.Name, Ad, K.Name, KULLANICI, K.DisplayIndex, K.Width})
        Next
    End Sub

    Public Sub Tablo_Kolon_Kaydet(ByVal Ad As String, ByVal DGV As DataGridView, ByVal F As Form)
        KOLON_KAYDET(Ad, DGV, F)
    End Sub

    ''' <summary>Reads the text Color.ToString gives back: "Color [Black]" or "Color [A=.., R=.., G=.., B=..]".</summary>
    Public Function ColorFromString(ByVal S As String) As Color
        Dim ICI As String = Trim(S)
        If ICI.StartsWith("Color [") AndAlso ICI.EndsWith("]") Then ICI = ICI.Substring(7, ICI.Length - 8)
        If ICI = "" OrElse ICI = "Empty" Then Return Color.Empty
        If ICI.Contains("=") Then
            Dim D As New Dictionary(Of String, Integer)
            For Each PARCA As String In ICI.Split(","c)
                Dim KV() As String = PARCA.Split("="c)
                If KV.Length = 2 Then D(Trim(KV(0))) = CInt(Val(KV(1)))
            Next
            Dim A As Integer = 255, R As Integer = 0, G As Integer = 0, B As Integer = 0
            D.TryGetValue("A", A) : D.TryGetValue("R", R) : D.TryGetValue("G", G) : D.TryGetValue("B", B)
            Return Color.FromArgb(A, R, G, B)
        End If
        Return Color.FromName(ICI)
    End Function

    ' ---- Text and numbers ----

    ''' <summary>
    ''' Pads or cuts S to exactly Boy characters: "SOL" left-aligned, "SAG" right-aligned, "ORT"
    ''' centred. A longer text keeps its first Boy characters.
    ''' </summary>
    Public Function Yasla(ByVal S As String, ByVal Boy As Integer, ByVal Yon As String) As String
        If S Is Nothing Then S = ""
        If Boy <= 0 Then Return ""
        If S.Length >= Boy Then Return S.Substring(0, Boy)
        Select Case UCase(Yon)
            Case "SAG"
                Return S.PadLeft(Boy)
            Case "ORT"
                Return S.PadLeft(S.Length + (Boy - S.Length) \ 2).PadRight(Boy)
            Case Else
                Return S.PadRight(Boy)
        End Select
    End Function

    ''' <summary>
    ''' Makes a shown number readable by Val: drops the group separators and writes the decimal
    ''' separator as ".". "1,234.50" gives "1234.50".
    ''' </summary>
    Public Function V_SIL(ByVal S As String) As String
        If S Is Nothing Then Return ""
        Dim NF As Globalization.NumberFormatInfo = Globalization.CultureInfo.CurrentCulture.NumberFormat
        S = S.Replace(NF.NumberGroupSeparator, "")
        If NF.NumberDecimalSeparator <> "." Then S = S.Replace(NF.NumberDecimalSeparator, ".")
        Return S
    End Function

    ''' <summary>Doubles the single quotes, for text put between '...' in SQL.</summary>
    Public Function TIRNAK(ByVal S As String) As String
        If S Is Nothing Then Return ""
        Return S.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Text for the print server's plain text column: Tur 0 writes the Turkish letters as their
    ''' Latin neighbours (ş → s, İ → I ...). Any other Tur leaves the text as it is.
    ''' </summary>
    Public Function TURK(ByVal S As String, ByVal Tur As Integer) As String
        If S Is Nothing Then Return ""
        If Tur <> 0 Then Return S
        Dim TR As String = "çÇğĞıİöÖşŞüÜ"
        Dim EN As String = "cCgGiIoOsSuU"
        Dim SB As New System.Text.StringBuilder(S)
        For I As Integer = 0 To TR.Length - 1
            SB.Replace(TR(I), EN(I))
        Next
        Return SB.ToString()
    End Function

    ''' <summary>
    ''' Rounds half away from zero to Basamak decimals (at most 8), on the decimal value as it is
    ''' written: Kurus(2.345, 2) = 2.35. Basamak 0 or less leaves the value as it is.
    ''' </summary>
    Public Function Kurus(ByVal Deger As Double, ByVal Basamak As Integer) As Double
        If Basamak <= 0 Then Return Deger
        If Basamak > 8 Then Basamak = 8
        Try
            Return CDbl(Math.Round(CDec(Deger), Basamak, MidpointRounding.AwayFromZero))
        Catch ex As OverflowException
            Return Math.Round(Deger, Basamak, MidpointRounding.AwayFromZero)
        End Try
    End Function

    ''' <summary>Two upper-case hex digits of a byte.</summary>
    Public Function Hexd(ByVal B As Byte) As String
        Return B.ToString("X2")
    End Function

    ''' <summary>True when the file exists.</summary>
    Public Function VAR_MI(ByVal Dosya As String) As Boolean
        Return IO.File.Exists(Dosya)
    End Function

    ''' <summary>
    ''' Next code for Tablo.Alan after the text typed so far: its letters stay as the prefix and the
    ''' number after it is one above the highest that the column holds with that prefix, as wide
    ''' as the widest of them ("IPT007" after "IPT006"; an id column with nothing typed gives
    ''' MAX + 1).
    ''' </summary>
    Public Function Kod_URET(ByVal Kod As String, ByVal Tablo As String, ByVal Alan As String) As String
        Dim ON_EK As String = Trim(Kod)
        Do While ON_EK <> "" AndAlso Char.IsDigit(ON_EK(ON_EK.Length - 1))
            ON_EK = ON_EK.Substring(0, ON_EK.Length - 1)
        Loop
        Dim DT As DataTable = SQL_TABLO("SELECT " & Alan & " AS KOD FROM " & Tablo & " WHERE " & Alan & " LIKE @p0", "T", New Object() {ON_EK & "%"})
        Dim ENBUYUK As Long = 0, GENISLIK As Integer = 1
        For I As Integer = 0 To DT.Rows.Count - 1
            Dim S As String = Trim(NULA(DT, I, "KOD"))
            If S.Length > ON_EK.Length AndAlso S.StartsWith(ON_EK, StringComparison.CurrentCultureIgnoreCase) Then
                Dim KUYRUK As String = S.Substring(ON_EK.Length)
                If KUYRUK.Length <= 18 AndAlso Not KUYRUK Like "*[!0-9]*" Then
                    ENBUYUK = Math.Max(ENBUYUK, CLng(KUYRUK))
                    GENISLIK = Math.Max(GENISLIK, KUYRUK.Length)
                End If
            End If
        Next
        Return ON_EK & (ENBUYUK + 1).ToString().PadLeft(GENISLIK, "0"c)
    End Function

End Module
