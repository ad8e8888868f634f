Partial Public Module eyazdll4

    ' A date text (dd.MM.yyyy) as a parameter value; DBNull when it holds no date.
    Private Function Tarih_Degeri(ByVal Tarih As String) As Object
        Dim D As Date
        If Tarih Is Nothing OrElse Not TTAR.Coz(Tarih, D) Then Return DBNull.Value
        Return D.Date
    End Function

    ''' <summary>
    ''' Next numbers of documents and cards. Each document type keeps its last number in
    ''' tper maxid (a_id = type, a_max); customer cards keep theirs in tfrm maxid (a_tur 'KART',
    ''' a_id 1), the counter SiparisWeb also takes by hand. Artis is the step: the number given
    ''' back is the last one plus Artis, and it becomes the last one.
    ''' </summary>
    Public Class TSAY

        ' Anahtar binds to @p0, @p1 ... of Kosul; the new number comes after them, and Ekle is the
        ' INSERT (key columns, then a_max) for a counter that has no row yet.
        Private Shared Function Sayac(ByVal Tablo As String, ByVal Kosul As String, ByVal Anahtar As Object(), ByVal Ekle As String, ByVal Artis As Long) As Long
            Dim DT As DataTable = SQL_TABLO("SELECT a_max FROM " & Tablo & " WHERE " & Kosul, "T", Anahtar)
            Dim YENI As Long = NULN(DT, 0, "a_max") + Artis
            Dim DEGERLER As New List(Of Object)(Anahtar)
            DEGERLER.Add(YENI)
            If DT.Rows.Count = 0 Then
                SQL_KOS(Ekle, False, DEGERLER.ToArray())
            Else
                SQL_KOS("UPDATE " & Tablo & " SET a_max = @p" & Anahtar.Length & " WHERE " & Kosul, False, DEGERLER.ToArray())
            End If
            Return YENI
        End Function

        Private Shared Function Fis(ByVal Tur As Long, ByVal Artis As Long) As Long
            Dim TABLO As String = KUL.tper & "maxid"
            Return Sayac(TABLO, "a_id = @p0", New Object() {Tur}, "INSERT INTO " & TABLO & " (a_id, a_max) VALUES (@p0, @p1)", Artis)
        End Function

        ''' <summary>Sales invoice (stkcmas / stkcdet).</summary>
        Public Shared Function MAX_FIS_SCFAT(ByVal Tur As Long, ByVal Artis As Long) As Long
            Return Fis(Tur, Artis)
        End Function

        ''' <summary>Stock exit slip (stkhmas 'C').</summary>
        Public Shared Function MAX_FIS_SC(ByVal Tur As Long, ByVal Artis As Long) As Long
            Return Fis(Tur, Artis)
        End Function

        ''' <summary>Stock entry slip (stkhmas 'G').</summary>
        Public Shared Function MAX_FIS_SG(ByVal Tur As Long, ByVal Artis As Long) As Long
            Return Fis(Tur, Artis)
        End Function

        ''' <summary>Production entry (uretimgc).</summary>
        Public Shared Function MAX_FIS_URETGC(ByVal Tur As Long, ByVal Artis As Long) As Long
            Return Fis(Tur, Artis)
        End Function

        ''' <summary>Cash box slip (nakitgc).</summary>
        Public Shared Function MAX_FIS_KASA(ByVal Tur As Long, ByVal Artis As Long) As Long
            Return Fis(Tur, Artis)
        End Function

        ''' <summary>Bank slip (nakitgc).</summary>
        Public Shared Function MAX_FIS_BANKA(ByVal Tur As Long, ByVal Artis As Long) As Long
            Return Fis(Tur, Artis)
        End Function

        ''' <summary>Customer slip.</summary>
        Public Shared Function MAX_FIS_CH(ByVal Tur As Long, ByVal Artis As Long) As Long
            Return Fis(Tur, Artis)
        End Function

        ''' <summary>A new customer id (tfrm cari.a_id).</summary>
        Public Shared Function MAX_Cari(ByVal Artis As Long) As Long
            Dim TABLO As String = KUL.tfrm & "maxid"
            Return Sayac(TABLO, "a_tur = @p0 AND a_id = @p1", New Object() {"KART", 1}, "INSERT INTO " & TABLO & " (a_tur, a_id, a_max) VALUES (@p0, @p1, @p2)", Artis)
        End Function

    End Class

    ''' <summary>
    ''' Balance updates. Tur is the side and the direction: A = alacak (credit), B = borç (debit),
    ''' G = giriş (in), C = çıkış (out); "+" books the amount, "-" takes it back.
    ''' </summary>
    Public Class BG

        ' The account rule: a_bakiye = |B - A|, a_bakiyetur "B" when the debit side is larger,
        ' "A" when the credit side is, "" when they are equal. A missing row is left alone.
        Private Shared Sub Bakiye(ByVal Tablo As String, ByVal Id As Long, ByVal Mebla As Double, ByVal Tur As String)
            Dim DT As DataTable = SQL_TABLO("SELECT a_bbakiye, a_abakiye FROM " & Tablo & " WHERE a_id = @p0", "T", New Object() {Id})
            If DT.Rows.Count = 0 Then Exit Sub
            Dim B As Double = NULD(DT, 0, "a_bbakiye")
            Dim A As Double = NULD(DT, 0, "a_abakiye")
            Select Case Tur
                Case "A+" : A += Mebla
                Case "A-" : A -= Mebla
                Case "B+" : B += Mebla
                Case "B-" : B -= Mebla
            End Select
            Dim FARK As Double = B - A
            Dim YON As String = If(FARK > 0, "B", If(FARK < 0, "A", ""))
            SQL_KOS("UPDATE " & Tablo & " SET a_bbakiye = @p0, a_abakiye = @p1, a_bakiye = @p2, a_bakiyetur = @p3 WHERE a_id = @p4", False, New Object() {B, A, Math.Abs(FARK), YON, Id})
        End Sub

        Public Shared Sub cari_guncelle(ByVal Id As Long, ByVal Mebla As Double, ByVal Tur As String)
            Bakiye(KUL.tfrm & "cari", Id, Mebla, Tur)
        End Sub

        Public Shared Sub kasa_guncelle(ByVal Id As Long, ByVal Mebla As Double, ByVal Tur As String)
            Bakiye(KUL.tfrm & "kasa", Id, Mebla, Tur)
        End Sub

        Public Shared Sub banka_guncelle(ByVal Id As Long, ByVal Mebla As Double, ByVal Tur As String)
            Bakiye(KUL.tfrm & "banka", Id, Mebla, Tur)
        End Sub

        ' Moves a_giren (G) or a_cikan (C) of the row and writes a_kalan = a_giren - a_cikan.
        ' Anahtar binds to @p0, @p1 ... of Kosul; Ekle, when given, makes a missing row (key
        ' columns, then a_giren, a_cikan, a_kalan).
        Private Shared Sub Miktar(ByVal Tablo As String, ByVal Kosul As String, ByVal Anahtar As Object(), ByVal Mik As Double, ByVal Tur As String, ByVal Ekle As String)
            Dim DT As DataTable = SQL_TABLO("SELECT a_giren, a_cikan FROM " & Tablo & " WHERE " & Kosul, "T", Anahtar)
            If DT.Rows.Count = 0 AndAlso Ekle = "" Then Exit Sub
            Dim GIREN As Double = NULD(DT, 0, "a_giren")
            Dim CIKAN As Double = NULD(DT, 0, "a_cikan")
            Select Case Tur
                Case "G+" : GIREN += Mik
                Case "G-" : GIREN -= Mik
                Case "C+" : CIKAN += Mik
                Case "C-" : CIKAN -= Mik
            End Select
            Dim DEGERLER As New List(Of Object)(Anahtar)
            DEGERLER.AddRange(New Object() {GIREN, CIKAN, GIREN - CIKAN})
            Dim N As Integer = Anahtar.Length
            If DT.Rows.Count = 0 Then
                SQL_KOS(Ekle, False, DEGERLER.ToArray())
            Else
                SQL_KOS("UPDATE " & Tablo & " SET a_giren = @p" & N & ", a_cikan = @p" & (N + 1) & ", a_kalan = @p" & (N + 2) & " WHERE " & Kosul, False, DEGERLER.ToArray())
            End If
        End Sub

        ''' <summary>The stock's totals in tfrm stok.</summary>
        Public Shared Sub stok_miktar(ByVal StokId As Long, ByVal Mik As Double, ByVal Tur As String)
            Miktar(KUL.tfrm & "stok", "a_id = @p0", New Object() {StokId}, Mik, Tur, "")
        End Sub

        ''' <summary>The stock's quantity in one warehouse (tfrm stokambar); the row is made when missing.</summary>
        Public Shared Sub depo_stok_miktar(ByVal DepoId As Long, ByVal StokId As Long, ByVal Mik As Double, ByVal Tur As String)
            Dim TABLO As String = KUL.tfrm & "stokambar"
            Miktar(TABLO, "a_ambar_id = @p0 AND a_stok_id = @p1", New Object() {DepoId, StokId}, Mik, Tur,
                   "INSERT INTO " & TABLO & " (a_ambar_id, a_stok_id, a_giren, a_cikan, a_kalan) VALUES (@p0, @p1, @p2, @p3, @p4)")
        End Sub

    End Class

    ''' <summary>
    ''' One entry of the customer ledger (tper carihar): the counter entry that an invoice, a cash
    ''' or bank collection or a customer slip leaves on the customer account T03_T_ID. The balance
    ''' itself is moved by BG.cari_guncelle.
    ''' </summary>
    Public Class TERS_ISLEM
        Public T03_T_ID As Long
        Public T04_ISLEM_NO As String = ""
        Public T05_BELGE_NO As String = ""
        Public T06_REF_ID As Long
        Public T07_TARIH As String = ""
        Public T08_ACK As String = ""
        Public T09_MEBLA As Double
        Public T10_YER As String = ""
        Public T11_YER_ID As Long
        Public T12_YER_TUR As Long
        Public T13_TIP As String = ""
        Public T14_VTARIH As String = ""

        ''' <summary>Writes the entry under type Tur (10 invoice, 29 cash, 65 bank ...); True when written.</summary>
        Public Function EKLE(ByVal Tur As Long) As Boolean
            Return SQL_KOS("INSERT INTO " & KUL.tper & "carihar (a_tur, a_cari_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_ack, a_mebla, a_yer, a_yerid, a_yertur, a_tip, a_vtarih)" &
                           " VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11, @p12)", False,
                           New Object() {Tur, T03_T_ID, T04_ISLEM_NO, T05_BELGE_NO, T06_REF_ID, Tarih_Degeri(T07_TARIH), T08_ACK, T09_MEBLA, T10_YER, T11_YER_ID, T12_YER_TUR, T13_TIP, Tarih_Degeri(T14_VTARIH)})
        End Function

        ''' <summary>The customer's own slip (type 23): the same ledger entry.</summary>
        Public Function CARI_EKLE(ByVal Tur As Long) As Boolean
            Return EKLE(Tur)
        End Function

        ''' <summary>Removes the entries of type Tur with this slip number; True when one was removed.</summary>
        Public Function ISLEM_SIL(ByVal Tur As Long, ByVal Islem_No As String) As Boolean
            Return SQL_KOS("DELETE FROM " & KUL.tper & "carihar WHERE a_tur = @p0 AND a_islemno = @p1", True, New Object() {Tur, Islem_No})
        End Function
    End Class

    ''' <summary>A stock card read by its code (STOKFIYAT's price lists).</summary>
    Public Class STOK_BILGI

        Public Class KART
            Public S00_id As Long
            ''' <summary>"E" when the card takes its prices from price lists.</summary>
            Public S16_fliste As String = ""
            Public S17_afliste As Long
            Public S18_sfliste As Long
        End Class

        Public SKART As New KART

        ''' <summary>Reads the card with code Kod from tfrm stok into SKART; False when there is none.</summary>
        Public Function BUL(ByVal Kod As String) As Boolean
            Dim DT As DataTable = SQL_TABLO("SELECT a_id, a_fliste, a_afliste, a_sfliste FROM " & KUL.tfrm & "stok WHERE a_kod = @p0", "T", New Object() {Kod})
            SKART = New KART
            If DT.Rows.Count = 0 Then Return False
            SKART.S00_id = NULN(DT, 0, "a_id")
            SKART.S16_fliste = NULA(DT, 0, "a_fliste")
            SKART.S17_afliste = NULN(DT, 0, "a_afliste")
            SKART.S18_sfliste = NULN(DT, 0, "a_sfliste")
            Return True
        End Function

    End Class

End Module
