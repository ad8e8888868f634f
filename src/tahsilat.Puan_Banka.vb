' Records loyalty-point ledger rows and the account and bank postings for paying an invoice of
' type 10, where KESIN or kesin = 1 posts and 0 reverses. PUAN_KAYIT writes or deletes rows in the
' puancari table. PUAN_ODE books the points-paid amount to the customer account, then sends any
' remainder of Label8 to KASAYA_TAHSIL or BANKAYA_TAHSIL according to ComboBox15. BANKAYA_TAHSIL
' books the card amount and its commission, keeping the commission in Label48 so a later reversal
' on the same form can read it back. All three read the customer from CID.
Imports eyaz.eyazdll4

Partial Public Class tahsilat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' With KESIN = 1, adds a tip 1 row for points earned when Label59 is non-zero, and a tip 2 row
    ''' for points spent when ComboBox9 selects payment by points. With KESIN = 0, removes the
    ''' invoice's rows instead.
    ''' </summary>
    Sub PUAN_KAYIT(ByVal KESIN As Long, ByVal FATID As Long)
        Dim KOM As String = ""
        Dim dttt As New DataTable
        Dim PUAN_TUT As Double = 0
        Dim PUAN_TUR As Double = 0
        Dim PUAN_SIRA As Long = 0
        If KESIN = 1 Then
            If Val(Label59.Text) <> 0 Then
                KOM = ""
                ' The next a_sira is counted separately per customer and per tip, so earned and
                ' spent rows each run their own sequence.
                KOM = "SELECT MAX(a_sira) AS sira"
                KOM += " FROM " & KUL.tfrm & "puancari"
                KOM += " WHERE (a_cid = " & CID & " ) AND (a_tip = 1)"
                dttt = SQL_TABLO(KOM, "T", False, False, False)
                If dttt.Rows.Count > 0 Then PUAN_SIRA = NULN(dttt, 0, "sira")
                ' Both branches give MAX + 1: a maximum of 5 gives 6, and 0 gives 1.
                If PUAN_SIRA = 0 Then PUAN_SIRA = 1 Else PUAN_SIRA += 1
                KOM = ""
                KOM = "INSERT INTO " & KUL.tfrm & "puancari"
                KOM += " (a_cid, a_tip, a_sira, a_fattur, a_fatid, a_fattar, a_fattutar, a_fatodtur, a_kpuan, a_hpuan, a_kytl, a_hytl) "
                KOM += " Select "
                KOM += " " & Val(CID) & " as a_cid,"
                KOM += " 1 as a_tip,"
                KOM += " " & PUAN_SIRA & " as a_sira,"
                KOM += " 10 as a_fattur,"
                KOM += " " & FATID & " asa_fatid,"
                KOM += " '" & TTAR.TR2UK(TTAR.TARIH()) & "' as a_fattar,"
                KOM += " " & Val(Label8.Tag) & " as a_fattutar,"
                KOM += " " & Val(ComboBox2.Text) & " as a_fatodtur,"
                KOM += " " & Val(V_SIL(Label59.Text)) & " as a_kpuan,"
                KOM += " 0 as a_hpuan,"
                ' Earned points are converted with PYTL / PPUAN. For example, 200 points with PYTL
                ' = 1 and PPUAN = 100 gives a_kytl = 2.
                KOM += " " & Val(V_SIL(Label59.Text)) * PYTL / PPUAN & " as a_kytl,"
                KOM += " 0 as a_hytl;"
                SQL_KOS(KOM, False)
            End If
            ' This block reuses PUAN_SIRA and dttt, but recomputes the sequence from the tip 2
            ' rows.
            If ComboBox9.Text = "PUAN İLE ÖDEME" Then
                KOM = ""
                KOM = "SELECT MAX(a_sira) AS sira"
                KOM += " FROM " & KUL.tfrm & "puancari"
                KOM += " WHERE (a_cid = " & CID & " ) AND (a_tip = 2)"
                dttt = SQL_TABLO(KOM, "T", False, False, False)
                If dttt.Rows.Count > 0 Then PUAN_SIRA = NULN(dttt, 0, "sira")
                If PUAN_SIRA = 0 Then PUAN_SIRA = 1 Else PUAN_SIRA += 1
                KOM = ""
                KOM = "INSERT INTO " & KUL.tfrm & "puancari"
                KOM += " (a_cid, a_tip, a_sira, a_fattur, a_fatid, a_fattar, a_fattutar, a_fatodtur, a_kpuan, a_hpuan, a_kytl, a_hytl) "
                KOM += " Select "
                KOM += " " & Val(CID) & " as a_cid,"
                KOM += " 2 as a_tip,"
                KOM += " " & PUAN_SIRA & " as a_sira,"
                KOM += " 10 as a_fattur,"
                KOM += " " & FATID & " asa_fatid,"
                KOM += " '" & TTAR.TR2UK(TTAR.TARIH()) & "' as a_fattar,"
                KOM += " " & Val(Label8.Tag) & " as a_fattutar,"
                KOM += " " & Val(ComboBox2.Text) & " as a_fatodtur,"
                KOM += " 0 as a_kpuan,"
                ' The inverse conversion, PPUAN / PYTL, turns the amount in TextBox23 into points.
                ' For example, 5 with PPUAN = 100 and PYTL = 1 records a_hpuan = 500.
                KOM += " " & Val(V_SIL(TextBox23.Text)) * PPUAN / PYTL & " as a_hpuan,"
                KOM += " 0 as a_kytl,"
                KOM += " " & Val(V_SIL(TextBox23.Text)) & " as a_hytl;"
                SQL_KOS(KOM, False)
            End If
        End If
        ' The reversal matches only a_fattur = 10 and the invoice id, not the customer or tip, so
        ' it removes both the earned and the spent rows that the posting branch wrote for this
        ' invoice.
        If KESIN = 0 Then
            KOM = ""
            KOM = "DELETE FROM " & KUL.tfrm & "puancari"
            KOM += " WHERE (a_fattur = 10) AND (a_fatid = " & FATID & ")"
            SQL_KOS(KOM, False)
        End If
    End Sub


    ''' <summary>
    ''' FIS_TUR 23 is the entry type passed to TSAY.MAX_FIS_CH and to CARI_EKLE. The number it
    ''' returns is prefixed with "PÖ-" to form both the transaction number and the document number.
    ''' </summary>
    Sub PUAN_ODE(ByVal KESIN As Integer, ByVal TUTAR As Double, ByVal FATNO As String, ByVal FATID As Long)
        Dim KOM As String = ""
        Dim FIS_TUR As Long = 0
        Dim CRID As Long = 0
        Dim FISID As Long = 0
        Dim nid As Long = 0
        Dim dttt As New DataTable
        Dim MEBLAG As Double = 0
        Dim sonkap_t As Double
        CRID = CID
        FIS_TUR = 23
        If KESIN = 1 Then
            FISID = TSAY.MAX_FIS_CH(FIS_TUR, 1)
            Dim TERS As New TERS_ISLEM
            TERS.T03_T_ID = CRID
            TERS.T04_ISLEM_NO = "PÖ-" & FISID
            TERS.T05_BELGE_NO = "PÖ-" & FISID
            TERS.T06_REF_ID = CRID
            TERS.T07_TARIH = TTAR.TARIH()
            TERS.T08_ACK = "" & FATNO & " Nolu Faturanın Puan İle Ödeme"
            TERS.T09_MEBLA = Val(V_SIL(TUTAR))
            TERS.T10_YER = "FATURA"
            TERS.T11_YER_ID = FATID
            TERS.T12_YER_TUR = 10
            ' The balance update and the routing of the remainder run only when CARI_EKLE reports
            ' success. Otherwise nothing further is posted.
            If TERS.CARI_EKLE(FIS_TUR) Then
                cari_guncelle(CRID, Val(V_SIL(TUTAR)), "A+")
                ' The remainder is the invoice total in Label8 minus the points-paid TUTAR,
                ' rounded to 2 decimals. For example, 150 − 100 leaves 50 to collect in cash or by
                ' card. A zero or negative result routes nothing.
                If kurus(Val(V_SIL(Label8.Text)) - CDbl(V_SIL(TUTAR)), 2) > 0 Then
                    sonkap_t = kurus(Val(V_SIL(Label8.Text)) - CDbl(V_SIL(TUTAR)), 2)
                    If ComboBox15.Text = "NAKİT" Then KASAYA_TAHSIL(KESIN, ComboBox16_1.Text, sonkap_t, FATID)
                    If ComboBox15.Text = "KREDİ KARTI TEK" Or ComboBox15.Text = "KREDİ KARTI TAKSİT" Then BANKAYA_TAHSIL(KESIN, ComboBox15, ComboBox16_1.Text, TextBox27, sonkap_t, FATID)
                End If
            End If

        End If
        ' The reversal makes no CARI_EKLE call. It subtracts TUTAR from the account with "A-" and
        ' passes KESIN = 0 to the same collector chosen from ComboBox15, using the same remainder
        ' formula.
        If KESIN = 0 Then
            cari_guncelle(CRID, Val(V_SIL(TUTAR)), "A-")
            If kurus(Val(V_SIL(Label8.Text)) - CDbl(V_SIL(TUTAR)), 2) > 0 Then
                sonkap_t = kurus(Val(V_SIL(Label8.Text)) - CDbl(V_SIL(TUTAR)), 2)
                If ComboBox15.Text = "NAKİT" Then KASAYA_TAHSIL(KESIN, ComboBox16_1.Text, sonkap_t, FATID)
                If ComboBox15.Text = "KREDİ KARTI TEK" Or ComboBox15.Text = "KREDİ KARTI TAKSİT" Then BANKAYA_TAHSIL(KESIN, ComboBox15, ComboBox16_1.Text, TextBox27, sonkap_t, FATID)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Computes the card commission first, then, when kesin = 1, writes a type 65 'G' bank row, a
    ''' faturakapat line and a type 23 account entry. After that it writes a type 66 'C' commission
    ''' row and stores the commission on the invoice in stkcmas. Each later step depends on the
    ''' success of the step before it.
    ''' </summary>
    Sub BANKAYA_TAHSIL(ByVal kesin As Integer, ByVal CB As ComboBox, ByVal BNID As String, ByVal TSAYI As TextBox, ByVal TUTAR As Double, ByVal FATID As Long)
        Dim dtA As New DataTable
        Dim dtB As New DataTable
        Dim BN_TRH_GUN As Long = 0
        Dim CRID, BNID1, FISID As Long
        Dim sontar As Date
        Dim TUR, SIRA As Long
        Dim takskom As Double
        Dim sonhar, KOM As String
        Dim BN_KRTOR, BN_HESKOM, TAKOR As Double
        Dim TAK_SAY As Long = 0
        BNID1 = Val(BNID)
        CRID = CID
        TAK_SAY = Val(TSAYI.Text)
        If CB.Text = "KREDİ KARTI TEK" Then
            BN_KRTOR = Val(VT_BILGI(KUL.tfrm & "banka", "a_id", "a_tekor", BNID1))
            BN_HESKOM = Val(VT_BILGI(KUL.tfrm & "banka", "a_id", "a_serkdv", BNID1))
            BN_TRH_GUN = Val(VT_BILGI(KUL.tfrm & "banka", "a_id", "a_hesgun", BNID1))
            ' For a single-payment card, the commission is TUTAR × (a_tekor + a_serkdv) / 100. For
            ' example, 1000 at 1.5 and 0.5 gives 20.00. If CB holds neither card option, takskom
            ' and the day offset both stay 0.
            takskom = kurus(Val(V_SIL(TUTAR)) * (BN_KRTOR + BN_HESKOM) / 100, 2)
            Label48.Text = takskom
        End If
        If CB.Text = "KREDİ KARTI TAKSİT" Then
            KOM = ""
            KOM = "Select a_oran"
            KOM += " FROM " & KUL.tfrm & "bankatakor"
            KOM += " WHERE (a_bankaid = " & BNID1 & ") AND (a_taksay = " & TAK_SAY & ")"

            dtA = SQL_TABLO(KOM)
            ' A missing or empty rate row for this bank and installment count shows a warning but
            ' does not stop the posting. TAKOR then becomes 0, and only the bank's own rates
            ' apply.
            If dtA.Rows.Count > 0 Then
                If NULA(dtA, 0, "a_oran") = "" Then
                    MKUTU("Girdiğiniz Taksit Sayısının Oranı Tanıtılmamış!!!Lütfen Oranı Tanıtınız.", "T", "Dikkat!!!")
                    TAKOR = 0
                Else
                    TAKOR = NULD(dtA, 0, "a_oran")
                End If
            Else
                MKUTU("Girdiğiniz Taksit Sayısınız Oranı Tanıtılmamış!!!Taksit Sayısı veya Oranları Kontrol Ediniz", "T", "Dikkat!!!")
                TAKOR = 0
            End If

            BN_KRTOR = Val(VT_BILGI(KUL.tfrm & "banka", "a_id", "a_takor", BNID1))
            BN_HESKOM = Val(VT_BILGI(KUL.tfrm & "banka", "a_id", "a_serkdv", BNID1))
            BN_TRH_GUN = Val(VT_BILGI(KUL.tfrm & "banka", "a_id", "a_hesgun", BNID1))
            ' For installments, the installment rate is added to a_takor and a_serkdv. For
            ' example, 1000 × (3 + 0.5 + 1.5) / 100 = 50.00.
            takskom = kurus(Val(V_SIL(TUTAR)) * (TAKOR + BN_HESKOM + BN_KRTOR) / 100, 2)
            Label48.Text = takskom
        End If


        If kesin = 1 Then
            TUR = 65
            FISID = TSAY.MAX_FIS_BANKA(TUR, 1)

            KOM = ""
            KOM = "INSERT INTO " & KUL.tper & "nakitgc ( a_tur, a_id, a_gc, a_banka_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_ack, a_mebla, a_yer, a_yerid, a_yertur, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime )"
            KOM += " SELECT "
            KOM += " " & TUR & " AS a_tur, "
            KOM += " " & FISID & " AS a_id, "
            KOM += " 'G' AS a_gc, "
            KOM += " " & BNID1 & " AS a_banka_id, "
            KOM += " 'KKS-" & FISID & "' AS a_islemno, "
            KOM += " 'KKS-" & FISID & "' AS a_belgeno, "
            KOM += "  " & CRID & "  AS a_ref_id, "
            ' The bank value date is today moved forward by a_hesgun days, for example 30. Both
            ' nakitgc rows use this date, while the faturakapat row and the account entry use
            ' today's date.
            sontar = CDate(TTAR.TARIH())
            sontar = DateAdd(DateInterval.Day, BN_TRH_GUN, sontar)
            sonhar = CDate(sontar)
            KOM += " '" & TTAR.TR2UK(sonhar) & "' AS a_tarih, "

            KOM += " '" & ADID & "-" & ADBOL & " Nolu Faturanın " & Replace(CB.Text, "'", "''") & " Ödemesi' AS a_ack, "
            KOM += " " & Val(V_SIL(TUTAR)) & " AS a_mebla, "
            KOM += " 'FATURA' AS a_yer, "
            KOM += " " & FATID & " AS a_yerid, "
            KOM += " 10 AS a_yertur, "
            KOM += " " & Val(KUL.KOD) & " AS a_cuser, "
            KOM += " '" & TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "' AS a_cdate, "
            KOM += " '" & Date.Now.ToShortTimeString & "' AS a_ctime, "
            KOM += " '" & Replace(KUL.KOD, "'", "''") & "' AS a_muser, "
            KOM += " '" & TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "' AS a_mdate, "
            KOM += " '" & Date.Now.ToShortTimeString & "' AS a_mtime;"

            ' The faturakapat line, the balance updates and the account entry all depend on this
            ' insert succeeding.
            If SQL_KOS(KOM) Then
                KOM = ""
                KOM = "SELECT MAX(a_sira) AS EB"
                KOM += " FROM " & KUL.tper & "faturakapat"
                KOM += " WHERE(a_ftur = " & 10 & ") AND (a_fid = " & FATID & ")"
                dtB = SQL_TABLO(KOM, "T", False, False, False)
                ' The line number continues the invoice's existing closing lines, so a maximum of
                ' 2 gives 3.
                SIRA = NULN(dtB, 0, "EB") + 1
                KOM = "INSERT INTO " & KUL.tper & "faturakapat (a_ftur, a_fid, a_sira, a_evrak, a_refid, a_etur, a_eid, a_cstur, a_masterid, a_cihazid, a_tarih, a_ack, a_tutar)"
                KOM += " VALUES "
                KOM += " ( "
                KOM += " " & 10 & ", "
                KOM += " " & FATID & ", "
                KOM += " " & SIRA & ", "
                KOM += " 'Banka Tahsil', "
                KOM += " " & BNID1 & ", "
                KOM += " " & TUR & ", "
                KOM += " " & FISID & ", "
                KOM += " '', "
                KOM += " " & 0 & ", "
                KOM += " " & 0 & ", "
                KOM += " '" & TTAR.TR2UK(TTAR.TARIH()) & "' , "
                KOM += " 'Kasa Tahsilat Fatura İçin', "
                KOM += " " & Val(V_SIL(TUTAR)) & " "
                KOM += " ) "
                SQL_KOS(KOM, False)
                ' The bank balance rises by the full card amount with "B+". The commission is
                ' posted separately further down with "A+".
                banka_guncelle(BNID1, Val(V_SIL(TUTAR)), "B+")

                TUR = 23

                Dim TERS1 As New TERS_ISLEM
                TERS1.T03_T_ID = CRID
                ' The "KT-" numbers reuse the type 65 FISID. They must be built before FISID is
                ' replaced by the type 66 number.
                TERS1.T04_ISLEM_NO = "KT-" & FISID
                TERS1.T05_BELGE_NO = "KT-" & FISID
                TERS1.T06_REF_ID = CRID
                TERS1.T07_TARIH = TTAR.TARIH()
                TERS1.T08_ACK = ADID & "-" & ADBOL & "  Nolu Faturanın Kredi Kartı İle Ödeme"
                TERS1.T09_MEBLA = Val(V_SIL(TUTAR))
                TERS1.T10_YER = "FATURA"
                TERS1.T11_YER_ID = FATID
                TERS1.T12_YER_TUR = 10
                If TERS1.CARI_EKLE(TUR) Then
                    cari_guncelle(CRID, Val(V_SIL(TUTAR)), "A+")

                    ' The commission row takes its own number from TSAY.MAX_FIS_BANKA. Its amount
                    ' is takskom, not TUTAR.
                    TUR = 66
                    FISID = TSAY.MAX_FIS_BANKA(TUR, 1)

                    KOM = ""
                    KOM = "INSERT INTO " & KUL.tper & "nakitgc ( a_tur, a_id, a_gc, a_banka_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_ack, a_mebla, a_yer, a_yerid, a_yertur, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime )"
                    KOM += " SELECT "
                    KOM += " " & TUR & " AS a_tur, "
                    KOM += " " & FISID & " AS a_id, "
                    KOM += " 'C' AS a_gc, "
                    KOM += " " & BNID1 & " AS a_banka_id, "
                    KOM += " 'KKS-" & FISID & "' AS a_islemno, "
                    KOM += " 'KKS-" & FISID & "' AS a_belgeno, "
                    KOM += "  " & CRID & "  AS a_ref_id, "
                    KOM += " '" & TTAR.TR2UK(sonhar).ToString & "' AS a_tarih, "

                    KOM += " '" & ADID & "-" & ADBOL & "  Nolu Fatura " & Replace(CB.Text, "'", "''") & " Komisyon Tutarı ' AS a_ack, "
                    KOM += " " & takskom & " AS a_mebla, "
                    KOM += " 'FATURA' AS a_yer, "
                    KOM += " " & FATID & " AS a_yerid, "
                    KOM += " 10 AS a_yertur, "
                    KOM += " '" & Replace(KUL.KOD, "'", "''") & "' AS a_cuser, "
                    KOM += " '" & TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "' AS a_cdate, "
                    KOM += " '" & Date.Now.ToShortTimeString & "' AS a_ctime, "
                    KOM += " '" & Replace(KUL.KOD, "'", "''") & "' AS a_muser, "
                    KOM += " '" & TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "' AS a_mdate, "
                    KOM += " '" & Date.Now.ToShortTimeString & "' AS a_mtime;"

                    ' Only after the commission row is stored are the bank updated by takskom and
                    ' the commission written to a_komtut on the invoice's stkcmas row.
                    If SQL_KOS(KOM) Then
                        banka_guncelle(BNID1, takskom, "A+")
                        KOM = ""
                        KOM = "Update " & KUL.tper & "stkcmas"
                        KOM += " SET "
                        KOM += " a_komtut = " & takskom & ""
                        KOM += " WHERE a_tur = 10 AND a_id = " & FATID & ""
                        SQL_KOS(KOM)
                    End If
                End If
            End If
        End If
        ' The reversal adjusts balances only and inserts or deletes no rows here. It takes the
        ' commission from Label48, so the commission shown there must still be the one set when
        ' the posting was made.
        If kesin = 0 Then
            takskom = Val(Label48.Text)
            banka_guncelle(BNID1, Val(V_SIL(TUTAR)), "B-")
            cari_guncelle(CRID, Val(V_SIL(TUTAR)), "A-")

            banka_guncelle(BNID1, takskom, "A-")
        End If

    End Sub

End Class
