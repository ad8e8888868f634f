' Turns the rows of grid DGV2 into a type-10 document and then applies it to accounts, payments
' and stock. EVRAK_EKLE writes one stkcdet line per grid row and then the stkcmas header under a
' single new number. Only when the header insert reports success does it call belge_yansit and
' stok_yansit and link the closed-adisyon rows to that number. Both helpers take kesin: 1 posts
' the effects and 0 runs the reverse path. ADISYON_BITIR removes the settled rows from men_adisyon
' and advances ADBOL. The methods share form state: CID, MAID, ADID, ADBOL, FIS_NO, the grid, and
' the total held in Label8.
Imports System.Data.OleDb
Imports System.IO.Ports
Imports eyaz
Imports eyaz.eyazdll4

Partial Public Class tahsilat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the document from the current grid. Every line is inserted before the header, and the
    ''' follow-up steps run only if the header insert succeeds. kesin is stored on both tables and
    ''' passed on to the helpers. TIP selects the a_ka flag and, in belge_yansit, whether a payment
    ''' is booked.
    ''' </summary>
    Public Sub EVRAK_EKLE(ByVal kesin As Long, ByVal TIP As String)
        Dim KDVSIZTOP As Double
        Dim SCMAX1 As Double
        Dim SQLCMD As String = ""
        Dim dtA As New DataTable
        Dim STOPLAMBRM As Double = 0
        Dim SISK1 As Integer = 0
        Dim stutar As Double = 0
        Dim sisktop As Double = 0
        Dim skdvh As Double = 0
        Dim SCPRM As Double = 0
        Dim sKDV As Double = 0
        Dim skdvtut As Double = 0
        Dim sisktut As Double = 0
        Dim SIMA As Double = 0
        Dim sbrm As Double = 0
        ' One number is taken for the whole document. It becomes a_id and a_fatid of every line
        ' and the a_id and a_kod of the header, and it is the ISLNO that both helpers use to find
        ' the rows again.
        SCMAX1 = TSAY.MAX_FIS_SCFAT(10, 1)
        skdvh = 0
        sisktop = 0
        ' One discount percentage from TNsayi1 is applied to every row. An empty box gives 0
        ' through Val, which means no discount.
        SCPRM = Val(TNsayi1.TextBox1.Text)
        For i As Integer = 0 To DGV2.RowCount - 1
            ' The VAT rate is read per stock item, so rows in the same document can carry
            ' different rates.
            sKDV = CDbl(VT_BILGI("" + KUL.tfrm + "stok", "a_id", "a_sakdvor", Val(DGV2.Item("a_sid", i).Value)))
            sbrm = Val(DGV2.Item("a_mik", i).Value)
            SIMA = Val(DGV2.Item("a_brf", i).Value)
            ' The discount is taken on the VAT-exclusive amount and rounded per line. Example: qty
            ' 2, price 118, VAT 18, discount 10 gives 236 / 1.18 / 100 * 10 = 20.
            sisktut = sbrm * SIMA / (1 + (sKDV / 100)) / 100 * SCPRM
            sisktut = kurus(sisktut, 2)
            sisktop += sisktut
            '------------------------------------------------
            STOPLAMBRM = (1 + (sKDV / 100))
            KDVSIZTOP = SIMA / STOPLAMBRM
            '------------------------------------------------
            skdvtut = (sbrm * KDVSIZTOP - sisktut) / 100 * sKDV
            skdvtut = kurus(skdvtut, 2)
            skdvh += skdvtut
            ' The line total is the VAT-inclusive gross less the percentage. With the same row:
            ' 236 - 23.6 = 212.4, which equals the net of 180 plus 32.4 VAT.
            stutar = sbrm * SIMA - (sbrm * SIMA) / 100 * SCPRM
            '------------------------
            SQLCMD = ""
            ' Looks up the a_perid of the user recorded on the grid row. NULN reads row 0 of the
            ' result and supplies a_perid for the line.
            SQLCMD = "SELECT a_id, a_perid"
            SQLCMD = SQLCMD & " FROM tbl_user"
            SQLCMD = SQLCMD & " WHERE(a_id = " & Val(DGV2.Item("a_userid", i).Value) & ")"
            dtA = SQL_TABLO(SQLCMD, "T", False, False, False)
            '------------------------
            SQLCMD = ""
            ' The INSERT ... SELECT with literal values writes exactly one stkcdet row per grid
            ' row. a_sira comes from the row's a_adsira.
            SQLCMD = "INSERT INTO " & KUL.tper & "stkcdet"
            SQLCMD += " (a_tur, a_id, a_fattur, a_fatid, a_sira, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2, a_isktut, a_tutar, a_ack, a_otv, a_otvtut, a_bloke, a_kesin, a_perid, "
            SQLCMD += " a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy)"
            SQLCMD += " Select "
            SQLCMD += " 10 as a_tur,"
            SQLCMD += " " & SCMAX1 & " as a_id,"
            SQLCMD += " 10 as a_fattur,"
            SQLCMD += " " & SCMAX1 & " as a_fatid,"
            SQLCMD += " " & Val(DGV2.Item("a_adsira", i).Value) & " as a_sira,"
            SQLCMD += " '" & TTAR.TR2UK(TTAR.TARIH()) & "' as a_tarih,"
            SQLCMD += " " & CID & " as a_cari_id,"
            SQLCMD += " " & Val(DGV2.Item("a_sid", i).Value) & " as a_stok_id,"
            ' The depot is that of the logged-in user (KUL.KOD), not of the row's user. The header
            ' uses the same lookup, so lines and header name the same depot.
            SQLCMD += " " & Val(VT_BILGI("tbl_user", "a_id", "a_depoid", Val(KUL.KOD))) & " as a_ambar_id,"
            SQLCMD += " " & sbrm & " as a_mik,"
            SQLCMD += " " & SIMA & " as a_brmfiy,"
            SQLCMD += " " & sKDV & " as a_kdv,"
            SQLCMD += " " & skdvtut & " as a_kdvtut,"
            SQLCMD += " " & SCPRM & " as a_isk,"
            SQLCMD += " 0 as a_isk1,"
            SQLCMD += " 0 as a_isk2,"
            SQLCMD += " " & sisktut & " as a_isktut,"
            SQLCMD += " " & stutar & " as a_tutar,"
            ' Single quotes in the stock name are doubled so the name stays inside the SQL string
            ' literal. a_sbrm below does the same.
            SQLCMD += " '" & Replace(VT_BILGI("" + KUL.tfrm + "stok", "a_id", "a_adi", Val(DGV2.Item("a_sid", i).Value)), "'", "''") & "' as a_ack,"
            SQLCMD += " 0 as a_otv,"
            SQLCMD += " 0 as a_otvtut,"
            SQLCMD += " 0 as a_bloke,"
            SQLCMD += " " & kesin & " as a_kesin,"
            SQLCMD += " " & NULN(dtA, 0, "a_perid") & " as a_perid,"
            SQLCMD += " '" & Replace(VT_BILGI("" + KUL.tfrm + "stok", "a_id", "a_birim", Val(DGV2.Item("a_sid", i).Value)), "'", "''") & "' as a_sbrm,"
            SQLCMD += " 1 as a_sbrmcrp,"
            SQLCMD += " " & sbrm & " as a_sbrmmik,"
            ' The sale unit mirrors the base quantity and price with a conversion factor of 1.
            SQLCMD += " " & SIMA & " as a_sbrmfiy;"
            SQL_KOS(SQLCMD, False)
        Next
        ' The header goes in after all lines. Its totals depend on sisktop and skdvh, which are
        ' complete only once the loop has finished.
        SQLCMD = ""
        SQLCMD = "INSERT INTO " & KUL.tper & "stkcmas"
        SQLCMD += " (a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_giskonto, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_fcari, a_fadres1, a_fadres2, a_fvno, a_fvda, a_ka, a_irsaliye, a_irsaliyetar, a_vadetarihi, a_fattur, a_katur, a_kayer, a_taksay, a_dkatur, a_dkayer, a_dtaksay, a_harpuan, a_kdvtevora, a_kdvtevtut, a_otvtop) "
        SQLCMD += " Select "
        SQLCMD += " 10 as a_tur,"
        SQLCMD += " " & SCMAX1 & " as a_id,"
        SQLCMD += " '" & SCMAX1 & "' as a_kod,"
        ' With no receipt number, the document number falls back to "M-" plus the table id.
        If FIS_NO = 0 Then
            SQLCMD += " 'M-" & MAID & "' as a_bno,"
        Else
            SQLCMD += " '" & FIS_NO & "' as a_bno,"
        End If
        SQLCMD += " '" & MAID & " Nolu masanın " & FIS_NO & " Nolu adisyonudur.' as a_ack,"
        SQLCMD += " '" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_tarih,"
        SQLCMD += " " & CID & " as a_cari_id,"
        SQLCMD += " " & VT_BILGI("tbl_user", "a_id", "a_depoid", Val(KUL.KOD)) & " as a_ambar_id,"
        SQLCMD += " 0 as a_giskonto,"
        ' The discount and VAT totals are sums of the per-line values that were already rounded.
        ' The grand total a_tuttop is read from Label8.Text, not summed from stutar.
        SQLCMD += " " & Val(V_SIL(sisktop)) & " as a_isktop,"
        SQLCMD += " " & Val(V_SIL(skdvh)) & " as a_kdvtop,"
        SQLCMD += " " & Val(V_SIL(Label8.Text)) & " as a_tuttop,"
        SQLCMD += " " & Val(KUL.KOD) & " as a_cuser,"
        SQLCMD += " '" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
        SQLCMD += " '" & Date.Now.ToShortTimeString & "' as a_ctime,"
        SQLCMD += " " & Val(KUL.KOD) & " as a_muser,"
        SQLCMD += " '" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
        SQLCMD += " '" & Date.Now.ToShortTimeString & "' as a_mtime,"
        SQLCMD += " 0 as a_bloke,"
        SQLCMD += " " & kesin & " as a_kesin,"
        SQLCMD += " '' as a_fcari,"
        SQLCMD += " ' ' as a_fadres1,"
        SQLCMD += " ' ' as a_fadres2,"
        SQLCMD += " ' ' as a_fvno,"
        SQLCMD += " ' ' as a_fvda,"
        ' A TIP of "Açık" writes 'A' and "Kapalı" writes 'K'.
        If TIP = "Açık" Then SQLCMD += " 'A' as a_ka,"
        If TIP = "Kapalı" Then SQLCMD += " 'K' as a_ka,"
        SQLCMD += " ' ' as a_irsaliye,"
        SQLCMD += " '" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_irsaliyetar,"
        SQLCMD += " '" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_vadetarihi,"
        SQLCMD += " 0 as a_fattur,"
        ' The payment fields are read straight from the form controls through Val, so empty or
        ' non-numeric text becomes 0.
        SQLCMD += " " & Val(ComboBox2.Text) & " as a_katur,"
        SQLCMD += " " & Val(ComboBox3.Text) & " as a_kayer,"
        SQLCMD += " " & Val(TextBox23.Text) & " as a_taksay,"
        SQLCMD += " " & Val(ComboBox15_1.Text) & " as a_dkatur,"
        SQLCMD += " " & Val(ComboBox16_1.Text) & " as a_dkayer,"
        SQLCMD += " " & Val(TextBox27.Text) & " as a_dtaksay,"
        SQLCMD += " " & Val(TextBox23.Text) & " as a_harpuan,"
        SQLCMD += " 0 as a_kdvtevora,"
        SQLCMD += " 0 as a_kdvtevtut,"
        SQLCMD += " 0 as a_otvtop;"

        ' Only a successful header insert triggers the account, payment and stock postings and the
        ' adisyon cleanup.
        If SQL_KOS(SQLCMD) = True Then
            Call belge_yansit(kesin, CLng(SCMAX1), TIP)
            Call stok_yansit(kesin, CLng(SCMAX1))
            SQLCMD = ""
            ' Stamps the new document number onto this adisyon's closed rows that are not yet
            ' linked. The IS NULL test leaves rows linked to earlier documents unchanged.
            SQLCMD = "Update " & KUL.tfrm & "men_adskapat"
            SQLCMD += " SET "
            SQLCMD += " a_fatid = " & SCMAX1 & ", "
            SQLCMD += " a_adsnosu = " & FIS_NO & " "
            SQLCMD += " WHERE (a_adid = " & ADID & ") AND (a_fatid IS NULL)"
            SQL_KOS(SQLCMD, False)
            '------------------ADISYON SATIRLARI SIFIRLANIR------------------
            SQLCMD = ""
            ' Removes this adisyon's closed rows whose a_adsira is 0.
            SQLCMD = "DELETE "
            SQLCMD = SQLCMD & " FROM " & KUL.tfrm & "men_adskapat "
            SQLCMD = SQLCMD & " WHERE (a_adid = " & ADID & ") AND (a_adsira = 0)"
            SQL_KOS(SQLCMD, False)
            '----------------------------------------------------------------
        End If
    End Sub
    ''' <summary>
    ''' Posts or removes the account movement for document ISLNO. The amount comes from Label8.Tag,
    ''' and a payment is booked only for "Kapalı" documents. A kesin value other than 0 or 1 does
    ''' nothing.
    ''' </summary>
    Public Sub belge_yansit(ByVal kesin As Long, ByVal ISLNO As Long, ByVal TIP As String)
        Dim TI As New TERS_ISLEM
        Dim dtS As New DataTable
        Dim CMD As String = ""
        TI.T03_T_ID = CID
        TI.T04_ISLEM_NO = ISLNO
        ' The document number combines ADID and the part counter ADBOL, so each part closed by
        ' ADISYON_BITIR gets a distinct number.
        TI.T05_BELGE_NO = ADID & "-" & ADBOL
        TI.T06_REF_ID = CID
        TI.T07_TARIH = TTAR.TARIH()
        TI.T08_ACK = MAID & " Nolu masanın " & ADID & " Nolu adisyonudur."
        TI.T09_MEBLA = Val(Label8.Tag)
        TI.T10_YER = "FATURA"
        TI.T11_YER_ID = ISLNO
        TI.T12_YER_TUR = 10
        TI.T13_TIP = "FATURA"
        TI.T14_VTARIH = TTAR.TARIH
        '-------------------
        If kesin = 1 Then
            If TI.EKLE(10) = True Then
                Call cari_guncelle(CID, Val(Label8.Tag), "B+")
                ' The payment route is chosen by the exact text of ComboBox9: "NAKİT", the two
                ' credit card entries, or "PUAN İLE ÖDEME". Any other text books no payment.
                If TIP = "Kapalı" Then
                    If ComboBox9.Text = "NAKİT" Then
                        Call KASAYA_TAHSIL(kesin, ComboBox3.Text, Val(Label8.Tag), ISLNO)
                    End If
                    If ComboBox9.Text = "KREDİ KARTI TEK" Or ComboBox9.Text = "KREDİ KARTI TAKSİT" Then
                        Call BANKAYA_TAHSIL(kesin, ComboBox9, ComboBox3.Text, TextBox23, Val(Label8.Tag), ISLNO)
                    End If
                    If ComboBox9.Text = "PUAN İLE ÖDEME" Then
                        Call PUAN_ODE(1, Val(V_SIL(TextBox23.Text)), ADID & "-" & ADBOL, ISLNO)
                    End If
                End If
            End If
        End If
        ' This mirrors the kesin = 1 branch: it removes the entry with ISLNO, applies "B-" instead
        ' of "B+", and passes kesin = 0 into the same payment calls.
        If kesin = 0 Then
            If TI.ISLEM_SIL(10, ISLNO) = True Then
                Call cari_guncelle(CID, Val(V_SIL(Label8.Tag)), "B-")

                If TIP = "Kapalı" Then
                    If ComboBox9.Text = "NAKİT" Then
                        Call KASAYA_TAHSIL(kesin, ComboBox3.Text, Val(Label8.Tag), ISLNO)
                    End If
                    If ComboBox9.Text = "KREDİ KARTI TEK" Or ComboBox9.Text = "KREDİ KARTI TAKSİT" Then
                        Call BANKAYA_TAHSIL(kesin, ComboBox9, ComboBox3.Text, TextBox23, Val(Label8.Tag), ISLNO)
                    End If
                    If ComboBox9.Text = "PUAN İLE ÖDEME" Then
                        Call PUAN_ODE(kesin, Val(V_SIL(TextBox23.Text)), ADID & "-" & ADBOL, ISLNO)
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Mirrors document ISLNO into stkhmas/stkhdet and changes stock quantities (kesin = 1), or
    ''' deletes that mirror and reverses the quantities (kesin = 0). It relies on the
    ''' stkcmas/stkcdet rows that EVRAK_EKLE wrote.
    ''' </summary>
    Public Sub stok_yansit(ByVal kesin As Long, ByVal ISLNO As Long)
        Dim CMD As String = ""
        Dim dtS As New DataTable
        ' gc is fixed to "C". It is written into a_gc of the copied rows and used in the delete
        ' filters and the quantity direction below.
        Dim gc As String = "C"
        Dim stok_id As Double
        Dim depo_id As Double
        Dim STOK_MIK As Double
        Dim K As Long = 0

        If kesin = 1 Then
            CMD = ""
            CMD = "INSERT INTO " & KUL.tper & "stkhmas"
            CMD += " (a_gc, a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_oplan_id, a_giskonto, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, "
            CMD += " a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_fcari, a_fadres1, a_fadres2, a_fvno, a_fvda, a_ka, a_irsaliye, a_irsaliyetar, a_personel, a_fattur, a_katur, a_kayer, a_taksay, a_dkatur, a_dkayer, a_dtaksay, a_harpuan, a_kdvtevora, a_kdvtevtut, a_otvtop, a_vadetarihi)"
            ' Copies the header row with INSERT ... SELECT, putting the literal gc in front of the
            ' stkcmas columns. The column order must match the target list above.
            CMD += " SELECT '" & gc & "' AS gc, a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_oplan_id, a_giskonto, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, "
            CMD += " a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_fcari, a_fadres1, a_fadres2, a_fvno, a_fvda, a_ka, a_irsaliye, a_irsaliyetar, a_personel, a_fattur, a_katur, a_kayer, a_taksay, a_dkatur, a_dkayer, a_dtaksay, a_harpuan, a_kdvtevora, a_kdvtevtut, a_otvtop, a_vadetarihi "
            CMD += " FROM " & KUL.tper & "stkcmas"
            CMD += " WHERE (a_tur = 10) AND (a_id = " & ISLNO & ")"
            If SQL_KOS(CMD) = True Then
                CMD = ""
                CMD = "INSERT INTO " & KUL.tper & "stkhdet"
                CMD += " (a_gc, a_tur, a_id, a_sira, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2, a_isktut, a_tutar, a_ack, a_bloke, "
                CMD += " a_kesin, a_did, a_dtut, a_dkur, a_durum, a_atar, a_perid, a_otv, a_otvtut, a_masmer, a_masyer, a_fattur, a_fatid ,"
                CMD += " a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy )"
                CMD += " SELECT '" & gc & "' AS gc, a_tur, a_id, a_sira, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2, a_isktut, a_tutar, a_ack, a_bloke, "
                CMD += " a_kesin, a_did, a_dtut, a_dkur, a_durum, a_atar, a_perid, a_otv, a_otvtut, a_masmer, a_masyer, a_fattur, a_fatid, "
                CMD += " a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy "
                CMD += " FROM " & KUL.tper & "stkcdet"
                CMD += " WHERE (a_tur = 10) AND (a_id = " & ISLNO & ")"
                ' Quantities change only if both copies report success.
                If SQL_KOS(CMD) = True Then
                    CMD = ""
                    CMD = "SELECT a_tur, a_id, a_sira, a_stok_id, a_ambar_id, a_mik"
                    CMD += " FROM " & KUL.tper & "stkcdet"
                    CMD += " WHERE (a_tur = 10) AND (a_id = " & ISLNO & ")"
                    dtS = SQL_TABLO(CMD, "T", False, False, False)
                    If dtS.Rows.Count > 0 Then

                        ' Each stkcdet line updates both the overall and the per-depot quantity
                        ' with "C+". The depot is the a_ambar_id stored on the line.
                        For K = 0 To dtS.Rows.Count - 1
                            stok_id = NULN(dtS, K, "a_stok_id")
                            depo_id = NULN(dtS, K, "a_ambar_id")
                            STOK_MIK = NULD(dtS, K, "a_mik")
                            If gc = "G" Then
                                BG.stok_miktar(CLng(stok_id), STOK_MIK, "G+")
                                BG.depo_stok_miktar(CLng(depo_id), CLng(stok_id), STOK_MIK, "G+")
                            End If
                            If gc = "C" Then
                                BG.stok_miktar(CLng(stok_id), STOK_MIK, "C+")
                                BG.depo_stok_miktar(CLng(depo_id), CLng(stok_id), STOK_MIK, "C+")
                            End If
                        Next
                    End If
                End If
            End If
        End If
        ' Deletes only the mirror rows with a_gc = "C" for this document. The stkcmas/stkcdet rows
        ' are left in place.
        If kesin = 0 Then
            CMD = ""
            CMD = "DELETE FROM " & KUL.tper & "stkhmas"
            CMD += " WHERE (a_gc = '" & gc & "') AND (a_tur = 10) AND (a_id = " & ISLNO & ")"
            SQL_KOS(CMD)
            '--------------------------------------------------------------

            CMD = ""
            CMD = "DELETE FROM " & KUL.tper & "stkhdet"
            CMD += " WHERE (a_gc = '" & gc & "') AND (a_tur = 10) AND (a_id = " & ISLNO & ")"
            SQL_KOS(CMD)

            ' The reversal reads stkcdet, so those lines must still exist when kesin = 0 is
            ' called. If they are deleted first, this loop finds no rows and no quantities are
            ' reversed.
            CMD = ""
            CMD = "SELECT a_tur, a_id, a_sira, a_stok_id, a_ambar_id, a_mik"
            CMD += " FROM " & KUL.tper & "stkcdet"
            CMD += " WHERE (a_tur = 10) AND (a_id = " & ISLNO & ")"
            dtS = SQL_TABLO(CMD, "T", False, False, False)
            If dtS.Rows.Count > 0 Then

                For K = 0 To dtS.Rows.Count - 1
                    stok_id = NULN(dtS, K, "a_stok_id")
                    depo_id = NULN(dtS, K, "a_ambar_id")
                    STOK_MIK = NULD(dtS, K, "a_mik")
                    If gc = "G" Then
                        BG.stok_miktar(CLng(stok_id), STOK_MIK, "G-")
                        BG.depo_stok_miktar(CLng(depo_id), CLng(stok_id), STOK_MIK, "G-")
                    End If
                    If gc = "C" Then
                        ' "C-" undoes the "C+" applied on posting, using the same stock, depot and
                        ' quantity from each line.
                        BG.stok_miktar(CLng(stok_id), STOK_MIK, "C-")
                        BG.depo_stok_miktar(CLng(depo_id), CLng(stok_id), STOK_MIK, "C-")
                    End If
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Removes the grid's rows from men_adisyon, moves ADBOL to the next part, and reloads the
    ''' payable list with "-1".
    ''' </summary>
    Public Sub ADISYON_BITIR()
        Dim SQLCMD As String = ""
        'ADISYON KALEMLERI
        Dim dtA As New DataTable
        For i As Integer = 0 To DGV2.RowCount - 1
            SQLCMD = ""
            SQLCMD = "DELETE FROM " & KUL.tfrm & "men_adisyon"
            ' Rows are matched by table id MAID and each grid row's a_sira, so only the rows shown
            ' in DGV2 are deleted.
            SQLCMD = SQLCMD & " WHERE(a_mid = " & MAID & ") AND (a_sira = " & Val(DGV2.Item("a_sira", i).Value) & ")"
            If SQL_KOS(SQLCMD) Then
            End If
        Next
        ' Incrementing ADBOL gives the next document from this adisyon a new ADID-ADBOL number in
        ' belge_yansit.
        ADBOL += 1
        Call odenecek_yukle("-1")
    End Sub
End Class
