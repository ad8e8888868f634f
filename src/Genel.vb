Imports eyaz.eyazdll4

Partial Module Genel

    Public Declare Auto Function PlaySound Lib "winmm.dll" (ByVal name As String, ByVal hmod As Integer, ByVal flags As Integer) As Integer

    Public Const SND_SYNC As Integer = &H0
    Public Const SND_ASYNC As Integer = &H1
    Public Const SND_FILENAME As Integer = &H20000
    Public Const SND_RESOURCE As Integer = &H40004


    Public demo_mod As Boolean
    Public AFRM As String = ""
    Public APER As String = ""

    Public UR As New urunler
    Public F_URUNLER As New urunler
    Public ET_SQL As String = ""

    Public PRNADI As String = ""
    Public PRNcm0 As Integer = 0
    Public PRNcm1 As String = ""
    Public PRNbek As Integer = 0
    Public paket_mod As String = "3"
    Public RAP_YOL As String = "C:\PROJELER\ELVODEX\RAPOR\"
    Public YUK As Integer = 80
    Public GEN As Integer = 135
    Public HIZ As Integer = 32
    Public F2 As Font = New Font("Century Gothic", 12, FontStyle.Bold)

    Public F_Ana As New ANA

    Public nesne As Object = New Object
    ''' <summary>
    ''' Returns a table id that is always negative and not yet used as an a_mid in men_adisyon. It
    ''' draws a random number and checks it against the table, drawing again until the query finds
    ''' no row. The loop has no attempt limit.
    ''' </summary>
    Public Function Sanal_Masa() As Long
        Dim sanal As Long = 0
        Dim S_SQL As String = ""
        Dim VERI As New DataTable
        Do
            ' Rnd() is in [0,1), so Int(1000000 * Rnd() + 1) is 1 to 1000000. Adding the current
            ' second (0 to 59) and negating gives a value from -1000059 to -1. For example, Rnd
            ' 0.25 at second 7 gives 250001 + 7, which becomes -250008.
            sanal = CInt(Int(1000000 * Rnd() + 1))
            sanal = sanal + Now.Second
            sanal = sanal * (-1)
            S_SQL = ""
            S_SQL = "SELECT TOP 1 a_mid"
            S_SQL = S_SQL & " FROM " & KUL.tfrm & "men_adisyon"
            S_SQL = S_SQL & " Where a_mid = " & sanal & ""
            VERI = SQL_TABLO(S_SQL, "EK", False, False, False)
            If VERI.Rows.Count = 0 Then Return sanal
        Loop

    End Function
    ''' <summary>
    ''' Scrambles G with Karistir a random number of times and prefixes that count as a single
    ''' digit, which Sifre_Coz reads back.
    ''' </summary>
    Public Function Sifre_olustur(ByVal G As String) As String
        Dim SNO As String = ""
        Dim I As Integer = 0
        Dim X As Integer = 0
        ' Rnd() * 8 + 1 lies in [1,9), and assigning it to an Integer rounds it, so X is 1 to 9.
        ' For example, 0.4 gives 4.2, which becomes 4, and 0.95 gives 8.6, which becomes 9. X
        ' always stays one digit, and Sifre_Coz depends on that.
        X = Rnd() * 8 + 1
        SNO = G
        For I = 1 To X
            SNO = Karistir(SNO, "SIFRELE")
        Next I
        SNO = CStr(X) + SNO
        Return SNO
    End Function
    ''' <summary>
    ''' Maps each character of G through a 256-row table. Column 1 is the original code and column 2
    ''' the replacement, and only codes 32 to 126 get a replacement different from the identity.
    ''' Column 0 is never used. Each character's Asc code must fall within 0 to 255, because it
    ''' indexes the table directly. Any ISLEM other than "SIFRELE" or "COZ" returns an empty string.
    ''' </summary>
    Public Function Karistir(ByVal G As String, ByVal ISLEM As String) As String
        Dim TUZ(255, 2) As Integer
        Dim S As String = ""
        Dim INDEX As Integer = 0
        Dim X As Integer = 0
        Dim TEMP As Integer = 0
        TEMP = 0
        For INDEX = 0 To 255
            TUZ(INDEX, 1) = INDEX
            TUZ(INDEX, 2) = INDEX
        Next INDEX
        TUZ(32, 1) = 32 : TUZ(32, 2) = 99
        TUZ(33, 1) = 33 : TUZ(33, 2) = 82
        TUZ(34, 1) = 34 : TUZ(34, 2) = 86
        TUZ(35, 1) = 35 : TUZ(35, 2) = 59
        TUZ(36, 1) = 36 : TUZ(36, 2) = 60
        TUZ(37, 1) = 37 : TUZ(37, 2) = 105
        TUZ(38, 1) = 38 : TUZ(38, 2) = 33
        TUZ(39, 1) = 39 : TUZ(39, 2) = 104
        TUZ(40, 1) = 40 : TUZ(40, 2) = 109
        TUZ(41, 1) = 41 : TUZ(41, 2) = 36
        TUZ(42, 1) = 42 : TUZ(42, 2) = 71
        TUZ(43, 1) = 43 : TUZ(43, 2) = 113
        TUZ(44, 1) = 44 : TUZ(44, 2) = 106
        TUZ(45, 1) = 45 : TUZ(45, 2) = 67
        TUZ(46, 1) = 46 : TUZ(46, 2) = 122
        TUZ(47, 1) = 47 : TUZ(47, 2) = 114
        TUZ(48, 1) = 48 : TUZ(48, 2) = 37
        TUZ(49, 1) = 49 : TUZ(49, 2) = 121
        TUZ(50, 1) = 50 : TUZ(50, 2) = 66
        TUZ(51, 1) = 51 : TUZ(51, 2) = 81
        TUZ(52, 1) = 52 : TUZ(52, 2) = 88
        TUZ(53, 1) = 53 : TUZ(53, 2) = 76
        TUZ(54, 1) = 54 : TUZ(54, 2) = 91
        TUZ(55, 1) = 55 : TUZ(55, 2) = 93
        TUZ(56, 1) = 56 : TUZ(56, 2) = 57
        TUZ(57, 1) = 57 : TUZ(57, 2) = 58
        TUZ(58, 1) = 58 : TUZ(58, 2) = 110
        TUZ(59, 1) = 59 : TUZ(59, 2) = 87
        TUZ(60, 1) = 60 : TUZ(60, 2) = 125
        TUZ(61, 1) = 61 : TUZ(61, 2) = 118
        TUZ(62, 1) = 62 : TUZ(62, 2) = 53
        TUZ(63, 1) = 63 : TUZ(63, 2) = 97
        TUZ(64, 1) = 64 : TUZ(64, 2) = 124
        TUZ(65, 1) = 65 : TUZ(65, 2) = 55
        TUZ(66, 1) = 66 : TUZ(66, 2) = 42
        TUZ(67, 1) = 67 : TUZ(67, 2) = 126
        TUZ(68, 1) = 68 : TUZ(68, 2) = 96
        TUZ(69, 1) = 69 : TUZ(69, 2) = 41
        TUZ(70, 1) = 70 : TUZ(70, 2) = 107
        TUZ(71, 1) = 71 : TUZ(71, 2) = 68
        TUZ(72, 1) = 72 : TUZ(72, 2) = 70
        TUZ(73, 1) = 73 : TUZ(73, 2) = 47
        TUZ(74, 1) = 74 : TUZ(74, 2) = 63
        TUZ(75, 1) = 75 : TUZ(75, 2) = 92
        TUZ(76, 1) = 76 : TUZ(76, 2) = 52
        TUZ(77, 1) = 77 : TUZ(77, 2) = 49
        TUZ(78, 1) = 78 : TUZ(78, 2) = 40
        TUZ(79, 1) = 79 : TUZ(79, 2) = 75
        TUZ(80, 1) = 80 : TUZ(80, 2) = 117
        TUZ(81, 1) = 81 : TUZ(81, 2) = 72
        TUZ(82, 1) = 82 : TUZ(82, 2) = 85
        TUZ(83, 1) = 83 : TUZ(83, 2) = 34
        TUZ(84, 1) = 84 : TUZ(84, 2) = 83
        TUZ(85, 1) = 85 : TUZ(85, 2) = 79
        TUZ(86, 1) = 86 : TUZ(86, 2) = 80
        TUZ(87, 1) = 87 : TUZ(87, 2) = 65
        TUZ(88, 1) = 88 : TUZ(88, 2) = 38
        TUZ(89, 1) = 89 : TUZ(89, 2) = 69
        TUZ(90, 1) = 90 : TUZ(90, 2) = 78
        TUZ(91, 1) = 91 : TUZ(91, 2) = 77
        TUZ(92, 1) = 92 : TUZ(92, 2) = 56
        TUZ(93, 1) = 93 : TUZ(93, 2) = 120
        TUZ(94, 1) = 94 : TUZ(94, 2) = 94
        TUZ(95, 1) = 95 : TUZ(95, 2) = 103
        TUZ(96, 1) = 96 : TUZ(96, 2) = 39
        TUZ(97, 1) = 97 : TUZ(97, 2) = 44
        TUZ(98, 1) = 98 : TUZ(98, 2) = 32
        TUZ(99, 1) = 99 : TUZ(99, 2) = 50
        TUZ(100, 1) = 100 : TUZ(100, 2) = 46
        TUZ(101, 1) = 101 : TUZ(101, 2) = 98
        TUZ(102, 1) = 102 : TUZ(102, 2) = 119
        TUZ(103, 1) = 103 : TUZ(103, 2) = 48
        TUZ(104, 1) = 104 : TUZ(104, 2) = 74
        TUZ(105, 1) = 105 : TUZ(105, 2) = 95
        TUZ(106, 1) = 106 : TUZ(106, 2) = 35
        TUZ(107, 1) = 107 : TUZ(107, 2) = 62
        TUZ(108, 1) = 108 : TUZ(108, 2) = 54
        TUZ(109, 1) = 109 : TUZ(109, 2) = 64
        TUZ(110, 1) = 110 : TUZ(110, 2) = 51
        TUZ(111, 1) = 111 : TUZ(111, 2) = 43
        TUZ(112, 1) = 112 : TUZ(112, 2) = 90
        TUZ(113, 1) = 113 : TUZ(113, 2) = 112
        TUZ(114, 1) = 114 : TUZ(114, 2) = 100
        TUZ(115, 1) = 115 : TUZ(115, 2) = 115
        TUZ(116, 1) = 116 : TUZ(116, 2) = 102
        TUZ(117, 1) = 117 : TUZ(117, 2) = 108
        TUZ(118, 1) = 118 : TUZ(118, 2) = 73
        TUZ(119, 1) = 119 : TUZ(119, 2) = 101
        TUZ(120, 1) = 120 : TUZ(120, 2) = 123
        TUZ(121, 1) = 121 : TUZ(121, 2) = 45
        TUZ(122, 1) = 122 : TUZ(122, 2) = 84
        TUZ(123, 1) = 123 : TUZ(123, 2) = 116
        TUZ(124, 1) = 124 : TUZ(124, 2) = 89
        TUZ(125, 1) = 125 : TUZ(125, 2) = 111
        TUZ(126, 1) = 126 : TUZ(126, 2) = 61
        ' Forward pass: each character code c becomes Chr(TUZ(c, 2)).
        If ISLEM = "SIFRELE" Then
            S = ""
            For INDEX = 1 To Len(G)
                TEMP = Asc(Mid(G, INDEX, 1))
                S = S & Chr(TUZ(TEMP, 2))
            Next INDEX
        End If
        ' Reverse pass: for each character, every row whose column-2 value equals its code
        ' contributes that row's column-1 character. This undoes "SIFRELE" exactly when each
        ' column-2 value occurs in only one row. A character found in no row is dropped.
        If ISLEM = "COZ" Then
            S = ""
            For INDEX = 1 To Len(G)
                TEMP = Asc(Mid(G, INDEX, 1))
                For X = 0 To 255
                    If TUZ(X, 2) = TEMP Then S = S & Chr(TUZ(X, 1))
                Next X
            Next INDEX
        End If
        Return S
    End Function
    ''' <summary>
    ''' Reverses Sifre_olustur. The first character gives the number of Karistir "COZ" passes to run
    ''' on the rest; for example, "3abc" runs three passes on "abc". If the first character is not a
    ''' digit, Val returns 0, no pass runs, and the remainder comes back unchanged.
    ''' </summary>
    Public Function Sifre_Coz(ByVal G As String) As String
        Dim SNO As String = ""
        Dim I As Integer = 0
        Dim TUR As Integer = 0
        SNO = G
        TUR = Val(Mid(SNO, 1, 1))
        SNO = Mid(SNO, 2, Len(SNO))
        For I = 1 To TUR
            SNO = Karistir(SNO, "COZ")
        Next I
        Return SNO

    End Function

    ''' <summary>
    ''' XOR-encodes a string with one random key character when Islem is 1, and decodes it when
    ''' Islem is 0. The key is stored as the first character of the encoded text, and decoding reads
    ''' it back from there. Any other Islem value returns an empty string.
    ''' </summary>
    Public Function Kripto(ByVal veri As String, ByVal Islem As Long) As String
        Dim XB As Long = 0
        Dim X, CNR, SON As Long
        Dim SRC, DST, XC, TMP As String
        SRC = ""
        SON = 0
        XC = ""
        TMP = ""
        DST = ""
        Do
            ' Randomize reseeds from the timer on every pass, so a retry draws a new key.
            Randomize()
            If Islem = 1 Then
                ' Rnd() * 93 + 33 is assigned to a Long and rounded, so the key code is 33 to 126,
                ' a printable character that is never 0, 10 or 13.
                CNR = Rnd() * 93 + 33
                SRC = veri
                XC = Chr(CNR)
                DST = XC
                For X = 1 To Len(SRC)
                    TMP = Mid$(SRC, X, 1)
                    TMP = Chr(Asc(TMP) Xor Asc(XC))
                    ' A character whose XOR result would be 0, LF or CR is kept as it is. The
                    ' decoder applies the same test, so the round trip still holds. With key "A"
                    ' (65), "B" (66) becomes Chr(3) and decodes back to 66. "K" (75) XORs to 10,
                    ' so it is kept, and decoding "K" again gives 10 and keeps "K".
                    If TMP = Chr(0) Then TMP = Mid$(SRC, X, 1)
                    If TMP = Chr(10) Then TMP = Mid$(SRC, X, 1)
                    If TMP = Chr(13) Then TMP = Mid$(SRC, X, 1)
                    DST = DST + TMP
                Next
                ' An encoded string containing LF or CR sends control to A1, which repeats the
                ' loop with a fresh key.
                If InStr(DST, Chr(10)) > 0 Then GoTo A1
                If InStr(DST, Chr(13)) > 0 Then GoTo A1
            End If
            Exit Do
A1:     Loop
        If Islem = 0 Then
            SRC = Mid(veri, 2, Len(veri))
            XC = Mid(veri, 1, 1)
            DST = ""
            For X = 1 To Len(SRC)
                TMP = Mid$(SRC, X, 1)
                TMP = Chr(Asc(TMP) Xor Asc(XC))
                If TMP = Chr(0) Then TMP = Mid$(SRC, X, 1)
                If TMP = Chr(10) Then TMP = Mid$(SRC, X, 1)
                If TMP = Chr(13) Then TMP = Mid$(SRC, X, 1)
                DST = DST + TMP
            Next
        End If
        Return DST
    End Function
    ''' <summary>
    ''' Hands out the next number of a per-type counter stored in men_max_id. The first call for a
    ''' type inserts a row with 1 and returns 1. Later calls read a_sayac, write back a_sayac + 1
    ''' and return it; for example, 41 becomes 42.
    ''' </summary>
    Public Function Max_Bul(ByVal Tur As Long) As Long
        Dim S_SQL As String = ""
        Dim VERI As New DataTable
        Dim A_S As Long = 0
        S_SQL = ""
        S_SQL = "SELECT a_tur, a_sayac"
        S_SQL = S_SQL & " FROM " & KUL.tfrm & "men_max_id"
        S_SQL = S_SQL & " WHERE a_tur = " & Tur & ""
        VERI = SQL_TABLO(S_SQL, "T", False, False, False)
        If VERI.Rows.Count = 0 Then
            S_SQL = ""
            S_SQL = "INSERT INTO " & KUL.tfrm & "men_max_id (a_tur, a_sayac)"
            S_SQL = S_SQL & " VALUES "
            S_SQL = S_SQL & " ("
            S_SQL = S_SQL & " " & Tur & ","
            S_SQL = S_SQL & " " & 1 & ""
            S_SQL = S_SQL & " )"
            SQL_KOS(S_SQL, False)
            Return 1
        Else
            A_S = NULA(VERI, 0, "a_sayac")
            A_S = A_S + 1
            S_SQL = "UPDATE " & KUL.tfrm & "men_max_id "
            S_SQL = S_SQL & " SET "
            S_SQL = S_SQL & " a_sayac = " & A_S & ""
            S_SQL = S_SQL & " WHERE a_tur = " & Tur & ""
            SQL_KOS(S_SQL, False)
            Return A_S
        End If
    End Function
    ''' <summary>
    ''' Builds a text slip for a cancelled product and queues it as a row in men_pserver instead of
    ''' printing it directly. The branch comes from the table's a_sube if that is non-zero;
    ''' otherwise it comes from the a_subeid of the order row with this table and product. The
    ''' kitchen is found from that branch and the product, and only the first matching kitchen row
    ''' is used.
    ''' </summary>
    Public Sub Mutfak_Yazdir_Iptal(ByVal Masa_Id As Long, ByVal SID As Long, ByVal SADI As String, ByVal MIK As Double)
        Dim S_SQL As String = ""
        Dim VERI As New DataTable
        Dim TEMP_F As Integer = 0
        Dim yazdir As String = ""
        Dim X As New DataTable
        Dim Y As New DataTable
        Dim I As Integer = 0
        Dim K As Integer = 0
        Dim CRLF As String = ""
        Dim TEMP As String
        Dim mutfak_adi As String = ""
        Dim MASA_SUBE As Long = 0
        S_SQL = "SELECT a_id, a_kod, a_adi, a_sube "
        S_SQL = S_SQL & " FROM " & KUL.tfrm & "men_masa"
        S_SQL = S_SQL & " WHERE(a_id = " & Masa_Id & ")"
        VERI = SQL_TABLO(S_SQL, "VERI", False, False, False)
        If NULN(VERI, 0, "a_sube") <> 0 Then
            MASA_SUBE = NULN(VERI, 0, "a_sube")
            GoTo SUBELI_SISTEM
        End If
        S_SQL = "SELECT a_yildiz, a_mid, a_sira, a_sid, a_mik, a_brf, a_tut, a_tarih, a_saat, a_userid, a_not, a_durum, a_yer, a_cid, a_subeid, a_mutfakid"
        S_SQL = S_SQL & " FROM " & KUL.tfrm & "men_adisyon"
        S_SQL = S_SQL & " WHERE(a_mid = " & Masa_Id & ")" & " AND (a_sid = " & SID & ")"
        VERI = SQL_TABLO(S_SQL, "VERI", False, False, False)
        MASA_SUBE = NULN(VERI, 0, "a_subeid")
SUBELI_SISTEM:
        S_SQL = "SELECT M.a_id, M.a_sube, M.a_yazyol, U.a_sid, M.a_adi"
        S_SQL = S_SQL & " FROM " & KUL.tfrm & "men_mutfak AS M INNER JOIN"
        S_SQL = S_SQL & " " & KUL.tfrm & "men_urunmutfak AS U ON M.a_id = U.a_mid"
        S_SQL = S_SQL & " WHERE (M.a_sube = " & MASA_SUBE & ")" & " AND (U.a_sid = " & SID & ")"
        Y = SQL_TABLO(S_SQL, "T", False, False, False)
        ' The kitchen's a_yazyol is held in CRLF and later stored in a_komut of the queued row.
        CRLF = NULA(Y, 0, "a_yazyol")
        YAZDIR = ""
        YAZDIR = YAZDIR & "!! ÜRÜN İPTAL FİŞİ !! " & vbCrLf
        YAZDIR = YAZDIR & "İPTAL Mutfak : " & NULA(Y, 0, "a_adi") & vbCrLf
        YAZDIR = YAZDIR & "İPTAL Masa No: " & NULA(VERI, 0, "a_kod") & vbCrLf
        YAZDIR = YAZDIR & "Tarih          : " & Now.ToShortDateString & vbCrLf
        YAZDIR = YAZDIR & "Saat           : " & Now.ToLongTimeString & vbCrLf
        YAZDIR = YAZDIR & "Garson         : " & KUL.ADI & vbCrLf
        YAZDIR = YAZDIR & "------------------------------ ---------- " & vbCrLf
        YAZDIR = YAZDIR & "İPTAL Edilen Ürün              İPTAL Adet " & vbCrLf
        YAZDIR = YAZDIR & "------------------------------ ---------- " & vbCrLf
        ' Yasla pads the name to 30 characters and the quantity to 10, matching the two dashed
        ' column widths above.
        YAZDIR = YAZDIR & Yasla(SADI, 30, "SOL") & " "
        YAZDIR = YAZDIR & Yasla(Str(MIK), 10, "SAG") & vbCrLf
        YAZDIR = YAZDIR & "------------------------------ ---------- " & vbCrLf
        For I = 1 To 10
            YAZDIR = YAZDIR & vbCrLf
        Next
        ' If PRNcm0 is set, that character code and PRNcm1 are added after the ten blank lines, so
        ' they come last in the queued text.
        If PRNcm0 <> 0 Then YAZDIR = YAZDIR & Chr(PRNcm0) & PRNcm1 & vbCrLf
        YAZDIR = TURK(YAZDIR, 0)
        TEMP = ""
        ' The row id joins the user code, the date and time parts without zero padding, and 8
        ' characters from sifre_uret. The extra characters separate ids made within the same
        ' second.
        TEMP = KUL.KOD & "-" & Now.Year & "-" & Now.Month & "-" & Now.Day & " " & Now.Hour & ":" & Now.Minute & ":" & Now.Second & ":" & sifre_uret(8)
        S_SQL = ""
        S_SQL = "INSERT INTO " & KUL.tfrm & "men_pserver (a_id, a_tur, a_pda, a_user, a_tarih, a_saat, a_komut, a_veri, a_durum, a_sube, a_masa)"
        S_SQL = S_SQL & " VALUES "
        S_SQL = S_SQL & " ( "
        ' Each text value has its single quotes doubled so it stays inside its SQL string literal.
        S_SQL = S_SQL & " '" & Replace(TEMP, "'", "''") & "', "
        S_SQL = S_SQL & " 'SİPARİŞ', "
        S_SQL = S_SQL & " '" & Replace(NULA(Y, 0, "a_pda"), "'", "''") & "', "
        S_SQL = S_SQL & "  " & NULN(Y, 0, "Garson_Id") & " , "
        S_SQL = S_SQL & " '" & TTAR.TR2UK(TTAR.TARIH()) & "', "
        S_SQL = S_SQL & " '" & TTAR.TR2UK(TTAR.TARIH()) & " " & TTAR.SAAT() & "', "
        S_SQL = S_SQL & " '" & Replace(CRLF, "'", "''") & "', "
        S_SQL = S_SQL & " '" & Replace(YAZDIR, "'", "''") & "', "
        S_SQL = S_SQL & " 'H', "
        S_SQL = S_SQL & "  " & MASA_SUBE & " , "
        S_SQL = S_SQL & "  " & Masa_Id & " "
        S_SQL = S_SQL & " ) "
        SQL_KOS(S_SQL, False)
    End Sub

    ''' <summary>
    ''' The Sira-th SQL of report RaporId (0 = a_sql, 1 to 5 = a_sql1 to a_sql5) with its criteria
    ''' (TBL_FR_RAPKR) put in: @n@ and @n-1@ take criterion n's a_deg1, @n-2@ its a_deg2, each
    ''' written as an SQL value of the criterion's type: "Sayı" a number, "Tarih" a date, otherwise
    ''' quoted text, which with the condition "Benzer" matches what starts with it (LIKE 'x%').
    ''' </summary>
    Public Function Kosul_Uret(ByVal RaporId As Long, ByVal Sira As Integer) As String
        Dim SQL As String = ""
        Dim T As New DataTable
        Dim I As Integer = 0
        Dim N As String = ""
        Dim DEGER1 As String = ""
        Dim ALAN As String = "a_sql"
        ' Sira picks the column name, so 0 gives a_sql and 3 gives a_sql3. The name is joined into
        ' the SQL text, while the report id goes in as a parameter.
        If Sira > 0 Then ALAN = "a_sql" & Sira
        T = SQL_TABLO("SELECT " & ALAN & " AS a_sql FROM TBL_FR_RAPOR WHERE a_id = @p0", "T", New Object() {RaporId})
        SQL = NULA(T, 0, "a_sql")
        T = SQL_TABLO("SELECT a_sira, a_tur, a_kos, a_deg1, a_deg2 FROM TBL_FR_RAPKR WHERE a_id = @p0 ORDER BY a_sira", "T", New Object() {RaporId})
        For I = 0 To T.Rows.Count - 1
            N = NULN(T, I, "a_sira")
            DEGER1 = Kriter_Degeri(NULA(T, I, "a_tur"), NULA(T, I, "a_kos"), NULA(T, I, "a_deg1"))
            ' The @ on both sides keeps placeholders apart, so "@1@" is not found inside "@11@" or
            ' "@1-1@". Placeholders with no matching criterion stay in the SQL unchanged.
            SQL = SQL.Replace("@" & N & "@", DEGER1)
            SQL = SQL.Replace("@" & N & "-1@", DEGER1)
            SQL = SQL.Replace("@" & N & "-2@", Kriter_Degeri(NULA(T, I, "a_tur"), NULA(T, I, "a_kos"), NULA(T, I, "a_deg2")))
        Next
        Return SQL
    End Function

    ''' <summary>
    ''' Formats one criterion value as an SQL literal. For "Sayı", Val("12abc") gives 12, and Trim
    ''' drops the leading space that Str adds to positive numbers. For text with "Benzer", "AB"
    ''' becomes 'AB%', and a quote is doubled, so O'Neil becomes 'O''Neil'.
    ''' </summary>
    Private Function Kriter_Degeri(ByVal Tur As String, ByVal Kos As String, ByVal Deger As String) As String
        If Tur = "Sayı" Then Return Trim(Str(Val(Deger)))
        If Tur = "Tarih" Then Return "'" & Replace(TTAR.TR2UK(Deger), "'", "''") & "'"
        If Kos = "Benzer" Then Deger = Deger & "%"
        Return "'" & Replace(Deger, "'", "''") & "'"
    End Function

    ''' <summary>
    ''' Puts the working company into a report's SQL: @tper@ and @tfrm@ become the period and company
    ''' table prefixes (the reverse of Fr_Rapor's "SQL Dönüşüm"), @frmkod@ and @frmadi@ the company's
    ''' code and name.
    ''' </summary>
    Public Function SQL_Donusum(ByVal SQL As String) As String
        ' The table prefixes are replaced first, so a company code or name added later is not
        ' rescanned for the prefix placeholders.
        SQL = SQL.Replace("@tper@", KUL.tper)
        SQL = SQL.Replace("@tfrm@", KUL.tfrm)
        ' Appending "" turns a Nothing value into a string before Replace doubles its quotes.
        SQL = SQL.Replace("@frmkod@", Replace(KUL.FIRMA & "", "'", "''"))
        SQL = SQL.Replace("@frmadi@", Replace(KUL.FIRAD & "", "'", "''"))
        Return SQL
    End Function
End Module
