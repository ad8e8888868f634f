' Creates the program's core SQL tables and supplies helpers for version text, record locking and
' price lookup. Each helper builds SQL text by concatenation and hands it to eyazdll4 to run or
' query. The three locking methods share one lock table, named by prepending KUL.tfrm to kilit and
' keyed by form name, type, id and line number. Belge_Kilitli_mi only checks for a row,
' Belge_Kilitle checks and then inserts a row for the current user, and Belge_Ac deletes that
' user's row, undoing what Belge_Kilitle added.
Imports eyaz
Imports eyaz.eyazdll4

Partial Module Genel
    ''' <summary>
    ''' Issues six CREATE TABLE statements one after another. The result of SQL_KOS is never
    ''' checked, so each later statement is still sent whatever happened to an earlier one. No id
    ''' column is an identity column, so whoever inserts rows must supply the a_id values.
    ''' </summary>
    Public Sub Tablo_Olustur()
        Dim SQL As String = ""
        SQL = ""
        SQL = "CREATE TABLE [tbl_mstok] ("
        SQL = SQL & " [a_id]     [int] NOT NULL ,"
        SQL = SQL & " [a_kod]    [nvarchar] (30) NOT NULL ,"
        SQL = SQL & " [a_adi]    [nvarchar] (100) NULL ,"
        SQL = SQL & " [a_birim]  [nvarchar] (10) NULL ,"
        SQL = SQL & " [a_barkod] [nvarchar] (30) NULL ,"
        SQL = SQL & " [a_sisk]   [float] NULL ,"
        SQL = SQL & " [a_skdv]   [float] NULL ,"
        SQL = SQL & " [a_sfiyat] [float] NULL ,"
        SQL = SQL & " [a_giren]  [float] NULL ,"
        SQL = SQL & " [a_cikan]  [float] NULL ,"
        SQL = SQL & " [a_kalan]  [float] NULL ,"
        SQL = SQL & " CONSTRAINT [PK_tbl_mstok] PRIMARY KEY "
        SQL = SQL & " ("
        SQL = SQL & " [a_id]"
        SQL = SQL & " )"
        SQL = SQL & " )"
        eyazdll4.SQL_KOS(SQL)
        SQL = ""
        SQL = "CREATE TABLE [tbl_mcari] ("
        SQL = SQL & " [a_id]      [int] NOT NULL ,"
        SQL = SQL & " [a_kod]     [nvarchar] (20) NOT NULL ,"
        SQL = SQL & " [a_adi]     [nvarchar] (50) NULL ,"
        SQL = SQL & " [a_fadres1] [nvarchar] (100) NULL ,"
        SQL = SQL & " [a_fadres2] [nvarchar] (100) NULL ,"
        SQL = SQL & " [a_fadres3] [nvarchar] (100) NULL ,"
        SQL = SQL & " [a_ftel]    [nvarchar] (50) NULL ,"
        SQL = SQL & " [a_ffax]    [nvarchar] (50) NULL ,"
        SQL = SQL & " [a_fgsm]    [nvarchar] (50) NULL ,"
        SQL = SQL & " [a_vn]      [nvarchar] (50) NULL ,"
        SQL = SQL & " [a_vd]      [nvarchar] (50) NULL ,"
        SQL = SQL & " [a_bbakiye] [float] NULL ,"
        SQL = SQL & " [a_abakiye] [float] NULL ,"
        SQL = SQL & " [a_bakiye]  [float] NULL ,"
        SQL = SQL & " CONSTRAINT [PK_tbl_mcari] PRIMARY KEY "
        SQL = SQL & " ("
        SQL = SQL & " [a_id]"
        SQL = SQL & " )"
        SQL = SQL & " )"
        eyazdll4.SQL_KOS(SQL)
        SQL = ""
        ' The key is (a_tur, a_id), so the same a_id may appear once under each a_tur value; for
        ' example, rows (1, 5) and (2, 5) can coexist.
        SQL = "CREATE TABLE [tbl_mfatmas] ("
        SQL = SQL & " [a_tur]   [int] NOT NULL ,"
        SQL = SQL & " [a_id]    [int] NOT NULL ,"
        SQL = SQL & " [a_cid]   [int] NULL ,"
        SQL = SQL & " [a_tarih] [datetime] NULL ,"
        SQL = SQL & " [a_belge] [nvarchar] (10) NULL ,"
        SQL = SQL & " [a_tkdv]  [float] NULL ,"
        SQL = SQL & " [a_tisk]  [float] NULL ,"
        SQL = SQL & " [a_tara]  [float] NULL ,"
        SQL = SQL & " [a_ttop]  [float] NULL ,"
        SQL = SQL & " CONSTRAINT [PK_tbl_mfatmas] PRIMARY KEY "
        SQL = SQL & " ("
        SQL = SQL & " [a_tur], "
        SQL = SQL & " [a_id]"
        SQL = SQL & " )"
        SQL = SQL & " )"
        eyazdll4.SQL_KOS(SQL)
        SQL = ""
        ' The key extends the (a_tur, a_id) pair of tbl_mfatmas with a_sira, so one such pair can
        ' hold many rows told apart by a_sira.
        SQL = "CREATE TABLE [tbl_mfatdet] ("
        SQL = SQL & " [a_tur]     [int] NOT NULL ,"
        SQL = SQL & " [a_id]      [int] NOT NULL ,"
        SQL = SQL & " [a_sira]    [int] NOT NULL ,"
        SQL = SQL & " [a_sid]     [int] NULL ,"
        SQL = SQL & " [a_mik]     [float] NULL ,"
        SQL = SQL & " [a_brfiy]   [float] NULL ,"
        SQL = SQL & " [a_kdvy]    [float] NULL ,"
        SQL = SQL & " [a_isky]    [float] NULL ,"
        SQL = SQL & " [a_kdvt]    [float] NULL ,"
        SQL = SQL & " [a_iskt]    [float] NULL ,"
        SQL = SQL & " [a_tutar]   [float] NULL ,"
        SQL = SQL & " CONSTRAINT [PK_tbl_mfatdet] PRIMARY KEY "
        SQL = SQL & " ("
        SQL = SQL & " [a_tur], "
        SQL = SQL & " [a_id], "
        SQL = SQL & " [a_sira] "
        SQL = SQL & " )"
        SQL = SQL & " )"
        eyazdll4.SQL_KOS(SQL)
        SQL = ""
        ' Uses the same two-part (a_tur, a_id) key as tbl_mfatmas, so ids are unique only within
        ' one a_tur value.
        SQL = "CREATE TABLE [tbl_mnakitgc] ("
        SQL = SQL & " [a_tur]    [int] NOT NULL ,"
        SQL = SQL & " [a_id]     [int] NOT NULL ,"
        SQL = SQL & " [a_cid]    [int] NULL ,"
        SQL = SQL & " [a_tarih]  [datetime] NULL ,"
        SQL = SQL & " [a_belge]  [nvarchar] (10) NULL ,"
        SQL = SQL & " [a_ack]    [nvarchar] (30) NULL ,"
        SQL = SQL & " [a_tutar]  [float] NULL ,"
        SQL = SQL & " CONSTRAINT [PK_tbl_mnakitgc] PRIMARY KEY "
        SQL = SQL & " ("
        SQL = SQL & " [a_tur], "
        SQL = SQL & " [a_id] "
        SQL = SQL & " )"
        SQL = SQL & " )"
        eyazdll4.SQL_KOS(SQL)
        SQL = ""
        SQL = "CREATE TABLE [tbl_mtanim] ("
        SQL = SQL & " [a_id]     [int] NOT NULL ,"
        SQL = SQL & " [a_baslik] [nvarchar] (20) NULL ,"
        SQL = SQL & " [a_adeger] [nvarchar] (50) NULL ,"
        SQL = SQL & " [a_sdeger] [int] NULL ,"
        SQL = SQL & " CONSTRAINT [PK_tbl_mtanim] PRIMARY KEY "
        SQL = SQL & " ("
        SQL = SQL & " [a_id] "
        SQL = SQL & " )"
        SQL = SQL & " )"
        eyazdll4.SQL_KOS(SQL)
    End Sub

    ''' <summary>
    ''' Reads the major, minor and build parts of the running assembly's file version and joins them
    ''' with dots. The revision part is not used.
    ''' </summary>
    Public Function PVersiyon() As String
        Dim METIN As String
        Dim MAJOR As Integer
        Dim MINOR As Integer
        Dim BUILD As Integer

        MAJOR = Diagnostics.FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location).FileMajorPart
        MINOR = Diagnostics.FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location).FileMinorPart
        BUILD = Diagnostics.FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location).FileBuildPart
        METIN = Diagnostics.FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location).ProductVersion

        ' Str reserves a leading space for the sign of a non-negative number, so version parts 1,
        ' 2 and 3 produce " 1. 2. 3".
        Return Str(MAJOR) & "." & Str(MINOR) & "." & Str(BUILD)
    End Function

    ''' <summary>
    ''' Returns True when any lock row matches all four key values, whichever user owns it, so the
    ''' current user's own lock also counts as locked.
    ''' </summary>
    Public Function Belge_Kilitli_mi(ByVal AD As String, ByVal tur As Long, ByVal id As Long, ByVal sira As Long) As Boolean
        Dim TABLO As New DataTable
        Dim SQL As String = ""

        SQL = "SELECT a_form, a_tur, a_id, a_sira, a_user, a_tarih, a_saat"
        SQL = SQL & " FROM " & KUL.tfrm & "kilit"
        ' Single quotes in AD are doubled before quoting, so a form name O'X becomes the literal
        ' 'O''X'. The numeric keys are appended as plain numbers.
        SQL = SQL & " WHERE (a_form = '" & Replace(AD, "'", "''") & "')" & _
                    " AND (a_tur = " & tur & ")" & _
                    " AND (a_id = " & id & ")" & _
                    " AND (a_sira = " & sira & ")"
        TABLO = eyazdll4.SQL_TABLO(SQL, "T")
        If TABLO.Rows.Count <> 0 Then Return True
        Return False
    End Function

    ''' <summary>
    ''' Returns True only when no lock row existed for the key, the insert succeeded, and the row
    ''' can be read back for KUL.KOD. An existing row shows the busy warning through SORU and
    ''' returns False. A failed insert, or a read-back that finds nothing, returns False without a
    ''' message.
    ''' </summary>
    Public Function Belge_Kilitle(ByVal AD As String, ByVal tur As Long, ByVal id As Long, ByVal sira As Long) As Boolean
        Dim TABLO As New DataTable
        Dim SQL As String = ""

        SQL = "SELECT a_form, a_tur, a_id, a_sira, a_user, a_tarih, a_saat"
        SQL = SQL & " FROM " & KUL.tfrm & "kilit"
        SQL = SQL & " WHERE (a_form = '" & Replace(AD, "'", "''") & "')" & _
                    " AND (a_tur = " & tur & ")" & _
                    " AND (a_id = " & id & ")" & _
                    " AND (a_sira = " & sira & ")"
        TABLO = eyazdll4.SQL_TABLO(SQL, "T")
        If TABLO.Rows.Count <> 0 Then
            eyazdll4.SORU("Uyarı", "Belge başka bir kullanıcı tarafından kullanılıyor. Lütfen tekrar deneyin", "T")
            Return False
        End If
        SQL = ""
        SQL = "INSERT INTO " & KUL.tfrm & "kilit"
        SQL = SQL & " (a_form, a_tur, a_id, a_sira, a_user, a_tarih, a_saat)"
        SQL = SQL & " VALUES  " & _
              "('" & Replace(AD, "'", "''") & "'" & _
              ", " & tur & _
              ", " & id & _
              ", " & sira & _
              ", " & KUL.KOD & _
              ", '" & TTAR.TR2UK(System.DateTime.Now.ToShortDateString).ToString & "'" & _
              ", '" & System.DateTime.Now.ToShortTimeString & "'" & _
              ")"
        If eyazdll4.SQL_KOS(SQL) = False Then Return False
        SQL = ""
        ' Reads the row back, also filtered by a_user, to confirm the lock now belongs to this
        ' user and not just to the key.
        SQL = "SELECT a_form, a_tur, a_id, a_sira, a_user, a_tarih, a_saat"
        SQL = SQL & " FROM " & KUL.tfrm & "kilit"
        SQL = SQL & " WHERE (a_form = '" & Replace(AD, "'", "''") & "')" & _
                    " AND (a_tur = " & tur & ")" & _
                    " AND (a_id = " & id & ")" & _
                    " AND (a_sira = " & sira & ")" & _
                    " AND (a_user = " & KUL.KOD & ")"
        TABLO = eyazdll4.SQL_TABLO(SQL, "T")
        If TABLO.Rows.Count = 0 Then Return False
        ' Checks the stored form name against AD once more. A mismatch shows the same busy warning
        ' and returns False.
        If eyazdll4.NULA(TABLO, 0, "a_form") <> AD Then
            eyazdll4.SORU("Uyarı", "Belge başka bir kullanıcı tarafından kullanılıyor. Lütfen tekrar deneyin", "T")
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Deletes only the current user's lock for the given key, so a lock held by another user stays
    ''' in place. The returned value is the success flag from SQL_KOS.
    ''' </summary>
    Public Function Belge_Ac(ByVal AD As String, ByVal tur As Long, ByVal id As Long, ByVal sira As Long) As Boolean
        Dim SQL As String = ""

        SQL = "DELETE FROM " & KUL.tfrm & "kilit"
        SQL = SQL & " WHERE (a_form = '" & Replace(AD, "'", "''") & "')" & _
                    " AND (a_tur = " & tur & ")" & _
                    " AND (a_id = " & id & ")" & _
                    " AND (a_sira = " & sira & ")" & _
                    " AND (a_user = " & KUL.KOD & ")"
        If eyazdll4.SQL_KOS(SQL) Then Return True
        Return False
    End Function

    ''' <summary>
    ''' Looks up the price-list row for the given list id and stock id. It returns a_afiyat when
    ''' Fiyat_Tur is "A" and a_sfiyat when it is "S"; any other Fiyat_Tur keeps the preset 0.
    ''' </summary>
    Public Function FIYAT_BUL_Liste(ByVal Liste_Id As Long, ByVal Stok_Id As Long, ByVal Fiyat_Tur As String) As Double
        Dim SQL As String = ""
        Dim TABLO As New DataTable

        FIYAT_BUL_Liste = 0
        SQL = ""
        SQL = "SELECT a_fid, a_sid, a_afiyat, a_sfiyat"
        SQL = SQL & " FROM " & KUL.tfrm & "flisted"
        SQL = SQL & " WHERE (a_fid = " & Liste_Id & ")" & _
            " AND (a_sid = " & Stok_Id & ")"
        TABLO = eyazdll4.SQL_TABLO(SQL, "T")

        ' Only row 0 is read, so if several rows share the same a_fid and a_sid, the first one
        ' returned is used.
        If Fiyat_Tur = "A" Then FIYAT_BUL_Liste = eyazdll4.NULD(TABLO, 0, "a_afiyat")
        If Fiyat_Tur = "S" Then FIYAT_BUL_Liste = eyazdll4.NULD(TABLO, 0, "a_sfiyat")
    End Function

End Module
