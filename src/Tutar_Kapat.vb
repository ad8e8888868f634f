' Closes a restaurant table's ticket against payments entered on this form. The form reads the
' table from SMASA.Tag, the ticket from L_ANOSU.Text, the customer from LCari_Hesap.Tag and the
' ticket total from Label1. HESAPLA works out the remaining balance from that total, the payments
' already stored (Label21) and the discount. Button1_Click stores the new cash and bank amounts in
' men_masa_tahsil. When they exactly cover the balance, Masa_KAPAT turns the ticket into a type-10
' sales invoice, books the customer and stock, runs automatic production and moves the ticket
' lines to men_adskapat. It then releases the table and posts the stored payments to cash or bank,
' while SON records the outcome.
Imports eyaz.eyazdll4
Public Class Tutar_Kapat
    ''' <summary>
    ''' SON holds the outcome once the form hides itself: "ÇIKIŞ" from Button2, "ONAYLA" when the
    ''' stored payments still leave a balance, and "ONAYLA_TUM" after Masa_KAPAT has closed the
    ''' ticket. It stays "" until one of these paths runs.
    ''' </summary>
    Public SON As String = ""

    ''' <summary>
    ''' Turns ticket L_ANOSU.Text of table M_ID into a type-10 invoice and finishes it off. The
    ''' order is: read the table row and ticket lines, run production, write invoice lines and
    ''' header, book customer and stock, archive the lines, close the ticket and maybe free the
    ''' table, then post and delete the collections. Each step is its own SQL_KOS call and no
    ''' transaction is opened here, so a failure part-way leaves the earlier steps in place.
    ''' </summary>
    Public Sub Masa_KAPAT(ByVal M_ID As Long)

        Dim FATID As Double
        Dim CARI_ID As Long = 0
        Dim CARI_KODU As String = ""
        Dim ADS_NOSU As Long = 0

        Dim D_ISKI As Double = 0
        Dim D_ISKT As Double = 0
        Dim D_KDV As Double = 0
        Dim D_TUTAR As Double = 0
        Dim T_ISKT As Double = 0
        Dim T_TUTAR As Double = 0
        Dim D_KDVTUT As Double = 0
        Dim T_KDVTUT As Double = 0

        Dim DT3 As DataTable = New DataTable

        Dim T_UCRE As Double = 0
        Dim T_SAY As Double = 0

        Dim STR_ As String = ""

        STR_ = ""

        Dim DT As DataTable = New DataTable

        Dim ARAISK As Double = 0
        Dim ARAKDV As Double = 0

        Dim AD_ID As Long = 0
        Dim AD_Sira As Long = 0

        FATID = 0

        STR_ = ""

        ARAISK = 0
        ARAKDV = 0

        AD_ID = 0
        AD_Sira = 0

        ' FATID is the invoice id taken from TSAY.MAX_FIS_SCFAT for type 10. The same value
        ' becomes a_id and a_fatid of every stkcdet line, a_id and a_kod of the stkcmas header,
        ' the key stok_yansit copies by, and the a_fatid stamped on the men_adskapat and
        ' faturakapat rows.
        FATID = TSAY.MAX_FIS_SCFAT(10, 1)

        D_ISKI = 0
        D_ISKT = 0
        D_KDV = 0
        D_TUTAR = 0
        T_ISKT = 0
        T_TUTAR = 0
        D_KDVTUT = 0
        T_KDVTUT = 0

        STR_ = "SELECT a_id, a_kod, a_adsnosu, a_cariid"
        STR_ = STR_ & " FROM " & KUL.tfrm & "men_masa"
        STR_ = STR_ & " WHERE(a_id = " & CStr(M_ID) & ")"

        DT = eyaz.eyazdll4.SQL_TABLO(STR_, "T", False, False, False)

        ' The a_kod and a_adsnosu read here only feed the header's a_bno and the a_ack text.
        ' CARI_KODU therefore holds the table's code, not a customer code.
        CARI_ID = eyaz.eyazdll4.NULN(DT, 0, "a_cariid")
        CARI_KODU = eyaz.eyazdll4.NULA(DT, 0, "a_kod")
        ADS_NOSU = eyaz.eyazdll4.NULN(DT, 0, "a_adsnosu")
        ' The customer actually used is the one on LCari_Hesap.Tag, which replaces the a_cariid
        ' just read. A blank or zero tag falls back to customer 1, so the invoice always gets a
        ' customer id.
        CARI_ID = Val(LCari_Hesap.Tag)

        If CARI_ID = 0 Then CARI_ID = 1


        ' Only lines of the current ticket (a_master_id = L_ANOSU.Text) are taken, in a_sira
        ' order. DT3 is kept for both loops below: first for the invoice lines, then for the move
        ' to men_adskapat.
        STR_ = "SELECT a_mid, a_sira, a_sid, a_mik, a_brf, a_tut, a_not, a_userid"
        STR_ = STR_ & " FROM " & KUL.tfrm & "men_adisyon"
        STR_ = STR_ & " WHERE(a_mid = " & CStr(M_ID) & ")"
        STR_ = STR_ & " AND a_master_id = " & Val(L_ANOSU.Text) & " "
        STR_ = STR_ & " ORDER BY a_mid, a_sira"

        DT3 = eyaz.eyazdll4.SQL_TABLO(STR_, "T", False, False, False)

        ' Production entries read this ticket's men_adisyon rows. This call must therefore stay
        ' before the loop below, which moves those rows to men_adskapat and deletes them.
        uretim_emri(M_ID)

        ' D_ISKI ends up as a percentage. With RadioButton1, TISK1 is an amount and is turned into
        ' a percent of the total in Label1: 20 off 200 gives 20 / (200 / 100) = 10. With
        ' RadioButton2, TISK1 already is the percent. If neither is checked, it stays 0 and no
        ' line gets a discount.
        If RadioButton1.Checked = True Then
            D_ISKI = Val(V_SIL(TISK1.Text)) / (Val(V_SIL(Label1.Text)) / 100)
        End If
        If RadioButton2.Checked = True Then
            D_ISKI = Val(V_SIL(TISK1.Text))
        End If

        For I As Integer = 0 To DT3.Rows.Count - 1

            ' The VAT rate a_sakdvor comes from the stock card of a_sid, and the formulas below
            ' treat a_brf as a VAT-inclusive unit price.
            D_KDV = eyaz.eyazdll4.VT_BILGI(KUL.tfrm & "stok", "a_id", "a_sakdvor", eyaz.eyazdll4.NULN(DT3, I, "a_sid"))
            T_SAY = eyaz.eyazdll4.NULD(DT3, I, "a_mik")
            T_UCRE = eyaz.eyazdll4.NULD(DT3, I, "a_brf")

            ' Worked line: 2 items at 59 with 18% VAT and a 10% discount. D_ISKT takes the
            ' discount on the VAT-free amount: 118 / 1.18 = 100, so D_ISKT is 10. ARAISK is the
            ' VAT-free unit price 50, and D_KDVTUT = (2 * 50 - 10) / 100 * 18 = 16.2. D_TUTAR =
            ' 118 - 11.8 = 106.2, which equals 90 + 16.2, so the stored line total includes VAT.
            D_ISKT = ((T_SAY * T_UCRE) / (1 + D_KDV / 100)) / 100 * D_ISKI

            T_ISKT = T_ISKT + D_ISKT

            ARAKDV = 1 + (D_KDV) / 100
            ARAISK = (T_UCRE) / ARAKDV
            D_KDVTUT = (((T_SAY * ARAISK) - D_ISKT) / 100) * D_KDV
            T_KDVTUT = T_KDVTUT + D_KDVTUT
            D_TUTAR = T_SAY * T_UCRE - (T_SAY * T_UCRE / 100 * D_ISKI)
            T_TUTAR = T_TUTAR + D_TUTAR

            STR_ = ""

            ' The a_perid written on the invoice line belongs to the tbl_user row of whoever
            ' entered that ticket line (a_userid). DT is reused and overwritten on each pass.
            STR_ = "SELECT a_id, a_perid"
            STR_ = STR_ & " FROM tbl_user"
            STR_ = STR_ & " WHERE(a_id = " & CStr(eyaz.eyazdll4.NULN(DT3, I, "a_userid")) & ")"

            DT = eyaz.eyazdll4.SQL_TABLO(STR_, "T", False, False, False)

            STR_ = ""

            ' One stkcdet line per ticket line, numbered I + 1 from 1. a_ambar_id is the logged-in
            ' user's a_depoid, not the line author's. Name and unit from the stock card have their
            ' apostrophes doubled so the quoted SQL text stays intact. The a_sbrm block repeats
            ' quantity and price with factor 1.
            STR_ = "INSERT INTO " & KUL.tper & "stkcdet"
            STR_ = STR_ & " (a_tur, a_id, a_fattur, a_fatid, a_sira, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2, a_isktut, a_tutar, a_ack, a_otv, a_otvtut, a_bloke, a_kesin, a_perid, "
            STR_ = STR_ & " a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy)"
            STR_ = STR_ & " Select "
            STR_ = STR_ & " 10 as a_tur,"
            STR_ = STR_ & " " & CStr(FATID) & " as a_id,"
            STR_ = STR_ & " 10 as a_fattur,"
            STR_ = STR_ & " " & CStr(FATID) & " as a_fatid,"
            STR_ = STR_ & " " & CStr(I + 1) & " as a_sira,"
            STR_ = STR_ & " '" & TTAR.TR2UK(TTAR.TARIH()) & "' as a_tarih,"
            STR_ = STR_ & " " & CStr(CARI_ID) & " as a_cari_id,"
            STR_ = STR_ & " " & CStr(eyaz.eyazdll4.NULN(DT3, I, "a_sid")) & " as a_stok_id,"
            STR_ = STR_ & " " & CStr(Val(eyaz.eyazdll4.VT_BILGI("tbl_user", "a_id", "a_depoid", Val(eyaz.eyazdll4.KUL.KOD)))) & " as a_ambar_id,"
            STR_ = STR_ & " " & CStr(T_SAY) & " as a_mik,"
            STR_ = STR_ & " " & CStr(T_UCRE) & " as a_brmfiy,"
            STR_ = STR_ & " " & CStr(D_KDV) & " as a_kdv,"
            STR_ = STR_ & " " & CStr(D_KDVTUT) & " as a_kdvtut,"
            STR_ = STR_ & " " & CStr(D_ISKI) & " as a_isk,"
            STR_ = STR_ & " 0 as a_isk1,"
            STR_ = STR_ & " 0 as a_isk2,"
            STR_ = STR_ & " " & CStr(D_ISKT) & " as a_isktut,"
            STR_ = STR_ & " " & CStr(D_TUTAR) & " as a_tutar,"
            STR_ = STR_ & " '" & Replace(eyaz.eyazdll4.VT_BILGI(KUL.tfrm & "stok", "a_id", "a_adi", eyaz.eyazdll4.NULN(DT3, I, "a_sid")), "'", "''") & "' as a_ack,"
            STR_ = STR_ & " 0 as a_otv,"
            STR_ = STR_ & " 0 as a_otvtut,"
            STR_ = STR_ & " 0 as a_bloke,"
            STR_ = STR_ & " " & CStr(1) & " as a_kesin,"
            STR_ = STR_ & " " & CStr(eyaz.eyazdll4.NULN(DT, 0, "a_perid")) & " as a_perid,"
            STR_ = STR_ & " '" & Replace(eyaz.eyazdll4.VT_BILGI(KUL.tfrm & "stok", "a_id", "a_birim", eyaz.eyazdll4.NULN(DT3, I, "a_sid")), "'", "''") & "' as a_sbrm,"
            STR_ = STR_ & " 1 as a_sbrmcrp,"
            STR_ = STR_ & " " & CStr(T_SAY) & " as a_sbrmmik,"
            STR_ = STR_ & " " & CStr(T_UCRE) & " as a_sbrmfiy;"

            eyaz.eyazdll4.SQL_KOS(STR_, False)

        Next

        ' The totals pass through Kurus with 2 only after the loop. The stkcdet lines therefore
        ' keep their unrounded figures, while the header, the ledger amount and the customer
        ' update use the Kurus results.
        T_KDVTUT = Kurus(T_KDVTUT, 2)
        T_ISKT = Kurus(T_ISKT, 2)
        T_TUTAR = Kurus(T_TUTAR, 2)

        STR_ = ""
        ' The header shares a_tur 10 and a_id FATID with its lines, and its a_kod is FATID as
        ' text. stok_yansit later selects by exactly that pair.
        STR_ = "INSERT INTO " & KUL.tper & "stkcmas"
        STR_ = STR_ & " (a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_giskonto, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_fcari, a_fadres1, a_fadres2, a_fvno, a_fvda, a_ka, a_irsaliye, a_irsaliyetar, a_vadetarihi, a_fattur, a_katur, a_kayer, a_taksay, a_dkatur, a_dkayer, a_dtaksay, a_harpuan, a_kdvtevora, a_kdvtevtut, a_otvtop) "
        STR_ = STR_ & " Select "
        STR_ = STR_ & " 10 as a_tur,"
        STR_ = STR_ & " " & CStr(FATID) & " as a_id,"
        STR_ = STR_ & " '" & CStr(FATID) & "' as a_kod,"

        ' a_bno is the table's ticket number when it has one. Otherwise it is "AF:" plus the
        ' ticket id, so ADS_NOSU 0 with L_ANOSU "57" gives 'AF:57'.
        If ADS_NOSU = 0 Then
            STR_ = STR_ & " 'AF:" & L_ANOSU.Text & "' as a_bno,"
        Else
            STR_ = STR_ & " '" & CStr(ADS_NOSU) & "' as a_bno,"
        End If

        ' The same table-code and ticket-number note is written again as T08_ACK of the ledger
        ' record below.
        STR_ = STR_ & " '" & Replace(CARI_KODU, "'", "''") & " Nolu masanın " & CStr(ADS_NOSU) & " Nolu adisyonudur.' as a_ack,"
        STR_ = STR_ & " '" & eyaz.eyazdll4.TTAR.TR2UK(System.DateTime.Now.ToShortDateString) & "' as a_tarih,"
        STR_ = STR_ & " " & CStr(CARI_ID) & " as a_cari_id,"
        STR_ = STR_ & " " & eyaz.eyazdll4.VT_BILGI("tbl_user", "a_id", "a_depoid", Val(eyaz.eyazdll4.KUL.KOD)) & " as a_ambar_id,"
        STR_ = STR_ & " 0 as a_giskonto,"
        ' a_isktop and a_kdvtop go through CStr, V_SIL and Val once more, while a_tuttop is
        ' written as it stands. a_giskonto is 0, as the discount is carried per line in a_isk and
        ' a_isktut.
        STR_ = STR_ & " " & CStr(Val(V_SIL(CStr(T_ISKT)))) & " as a_isktop,"
        STR_ = STR_ & " " & CStr(Val(V_SIL(CStr(T_KDVTUT)))) & " as a_kdvtop,"
        STR_ = STR_ & " " & CStr(T_TUTAR) & " as a_tuttop,"
        STR_ = STR_ & " " & CStr(Val(eyaz.eyazdll4.KUL.KOD)) & " as a_cuser,"
        STR_ = STR_ & " '" & eyaz.eyazdll4.TTAR.TR2UK(System.DateTime.Now.ToShortDateString) & "' as a_cdate,"
        STR_ = STR_ & " '" & System.DateTime.Now.ToShortTimeString & "' as a_ctime,"
        STR_ = STR_ & " " & CStr(Val(eyaz.eyazdll4.KUL.KOD)) & " as a_muser,"
        STR_ = STR_ & " '" & eyaz.eyazdll4.TTAR.TR2UK(System.DateTime.Now.ToShortDateString) & "' as a_mdate,"
        STR_ = STR_ & " '" & System.DateTime.Now.ToShortTimeString & "' as a_mtime,"
        STR_ = STR_ & " 0 as a_bloke,"
        STR_ = STR_ & " " & CStr(1) & " as a_kesin,"
        STR_ = STR_ & " '' as a_fcari,"
        STR_ = STR_ & " ' ' as a_fadres1,"
        STR_ = STR_ & " ' ' as a_fadres2,"
        STR_ = STR_ & " ' ' as a_fvno,"
        STR_ = STR_ & " ' ' as a_fvda,"
        STR_ = STR_ & " 'A' as a_ka,"
        STR_ = STR_ & " ' ' as a_irsaliye,"
        STR_ = STR_ & " '" & eyaz.eyazdll4.TTAR.TR2UK(System.DateTime.Now.ToShortDateString) & "' as a_irsaliyetar,"
        STR_ = STR_ & " '" & eyaz.eyazdll4.TTAR.TR2UK(System.DateTime.Now.ToShortDateString) & "' as a_vadetarihi,"
        STR_ = STR_ & " 0 as a_fattur,"
        STR_ = STR_ & " " & CStr(1) & " as a_katur,"
        STR_ = STR_ & " " & CStr(0) & " as a_kayer,"
        STR_ = STR_ & " " & CStr(0) & " as a_taksay,"
        STR_ = STR_ & " " & CStr(0) & " as a_dkatur,"
        STR_ = STR_ & " " & CStr(0) & " as a_dkayer,"
        STR_ = STR_ & " " & CStr(0) & " as a_dtaksay,"
        STR_ = STR_ & " " & CStr(0) & " as a_harpuan,"
        STR_ = STR_ & " 0 as a_kdvtevora,"
        STR_ = STR_ & " 0 as a_kdvtevtut,"
        STR_ = STR_ & " 0 as a_otvtop;"

        ' The customer ledger entry, the customer balance and the stock movement run only when the
        ' header insert succeeds. If it fails, the method still goes on to archive the lines,
        ' close the ticket and post the collections against this FATID.
        If eyaz.eyazdll4.SQL_KOS(STR_) = True Then

            Dim TİA As New TERS_ISLEM

            ' The TERS_ISLEM record links customer CARI_ID with document FATID for amount T_TUTAR,
            ' under place "FATURA" with place type 10 and place id FATID.
            TİA.T03_T_ID = CARI_ID : TİA.T04_ISLEM_NO = CStr(FATID) : TİA.T05_BELGE_NO = CStr(ADS_NOSU)
            TİA.T06_REF_ID = CStr(CARI_ID) : TİA.T07_TARIH = eyaz.eyazdll4.TTAR.TARIH()
            TİA.T08_ACK = CARI_KODU & " Nolu masanın " & CStr(ADS_NOSU) & " Nolu adisyonudur."

            TİA.T09_MEBLA = T_TUTAR : TİA.T10_YER = "FATURA"
            TİA.T11_YER_ID = CLng(FATID) : TİA.T12_YER_TUR = 10 : TİA.T13_TIP = "FATURA"
            TİA.T14_VTARIH = eyaz.eyazdll4.TTAR.TARIH()

            ' The customer balance moves by T_TUTAR with "B+" only when EKLE reports success.
            ' stok_yansit runs either way once the header exists.
            Dim KTEKLE As Boolean = TİA.EKLE(10)

            If KTEKLE = True Then
                eyaz.eyazdll4.BG.cari_guncelle(CARI_ID, T_TUTAR, "B+")
            End If


            stok_yansit(CLng(FATID))


        End If
        '---------------------------------------------------------------------------------------------

        If 1 = 1 Then
            ' AD_ID is one above the highest a_adid across all of men_adskapat, so each closing
            ' opens a new archive group shared by all of its lines.
            STR_ = ""
            STR_ = "SELECT MAX(a_adid) AS ads"
            STR_ = STR_ & " FROM " & KUL.tfrm & "men_adskapat"

            DT = eyaz.eyazdll4.SQL_TABLO(STR_, "T", False, False, False)

            AD_ID = eyaz.eyazdll4.NULN(DT, 0, "ads") + 1

            STR_ = ""
            ' AD_Sira starts one above whatever maximum this query returns for the new AD_ID. It
            ' then rises by one per ticket line in the loop below.
            STR_ = "Select MAX(a_adsira) AS sira"
            STR_ = STR_ & " FROM " & KUL.tfrm & "men_adskapat"
            STR_ = STR_ & " WHERE(a_adid = " & AD_ID & ")"

            DT = eyaz.eyazdll4.SQL_TABLO(STR_, "T", False, False, False)

            AD_Sira = eyaz.eyazdll4.NULN(DT, 0, "sira") + 1
        End If

        ' Each ticket line is copied with the running AD_Sira, the closing customer, status
        ' '4-Kapanan', and closing date, time and user in a_ktarih, a_ksaat and a_kuserid. All
        ' other columns come straight from the men_adisyon row.
        For I As Integer = 0 To DT3.Rows.Count - 1
            STR_ = ""
            STR_ = "INSERT INTO " & KUL.tfrm & "men_adskapat"
            STR_ = STR_ & " (a_adid, a_adsira, a_adno, a_cid, a_mid, a_sira, a_sid, a_mik, a_brf, a_tut, a_tarih, a_saat, a_userid, a_not, "
            STR_ = STR_ & " a_subeid, a_mutfakid, "
            STR_ = STR_ & " a_mtarih, a_msaat, a_muserid,"
            STR_ = STR_ & " a_ttarih, a_tsaat, a_tuserid,"
            STR_ = STR_ & " a_starih, a_ssaat, a_suserid,"
            STR_ = STR_ & " a_ktarih, a_ksaat, a_kuserid,"
            STR_ = STR_ & " a_durum, a_yer, a_master_id"
            STR_ = STR_ & " )"
            STR_ = STR_ & " SELECT "
            STR_ = STR_ & AD_ID & " AS adid, "
            STR_ = STR_ & AD_Sira & " AS adsira, '"
            ' a_adno is text built from AD_ID, " - " and 1, so AD_ID 57 gives '57 - 1'.
            STR_ = STR_ & AD_ID & " - " & 1 & "' AS adno, "
            STR_ = STR_ & CARI_ID & " AS cid, a_mid, a_sira AS sira, a_sid, a_mik, a_brf, a_tut, a_tarih, a_saat, a_userid, a_not, "

            STR_ = STR_ & " a_subeid, a_mutfakid, "
            STR_ = STR_ & " a_mtarih, a_msaat, a_muserid,"
            STR_ = STR_ & " a_ttarih, a_tsaat, a_tuserid,"
            STR_ = STR_ & " a_starih, a_ssaat, a_suserid,"

            STR_ = STR_ & " '" & eyaz.eyazdll4.TTAR.TR2UK(eyaz.eyazdll4.TTAR.TARIH()) & "' As a_ktarih, '" & eyaz.eyazdll4.TTAR.TR2UK(eyaz.eyazdll4.TTAR.TARIH()) & " " & eyaz.eyazdll4.TTAR.SAT & "' As a_ksaat, " & Val(eyaz.eyazdll4.KUL.KOD) & " As a_kuserid,"
            STR_ = STR_ & " '4-Kapanan' As a_durum, a_yer, a_master_id"
            STR_ = STR_ & " FROM " & KUL.tfrm & "men_adisyon"
            ' The source row is matched on a_mid and a_sira alone, with no a_master_id condition.
            ' The DELETE below uses the same match.
            STR_ = STR_ & " WHERE(a_mid = " & M_ID & ") AND (a_sira = " & eyaz.eyazdll4.NULN(DT3, I, "a_sira") & ")"

            ' The men_adisyon row is deleted only after its copy succeeds, so a failed copy leaves
            ' the line on the ticket. AD_Sira still advances in that case, and the group's numbers
            ' skip one.
            If eyaz.eyazdll4.SQL_KOS(STR_) = True Then

                STR_ = ""
                STR_ = "DELETE FROM " & KUL.tfrm & "men_adisyon"
                STR_ = STR_ & " WHERE(a_mid = " & M_ID & ") AND (a_sira = " & eyaz.eyazdll4.NULN(DT3, I, "a_sira") & ")"

                eyaz.eyazdll4.SQL_KOS(STR_)

            End If

            AD_Sira = AD_Sira + 1
        Next

        ' All rows of the new archive group get the invoice id and the table's ticket number in
        ' one update. Afterwards any row under AD_ID with a_adsira 0 is removed.
        STR_ = ""
        STR_ = "Update " & KUL.tfrm & "men_adskapat"
        STR_ = STR_ & " SET "
        STR_ = STR_ & " a_fatid = " & FATID & ", "
        STR_ = STR_ & " a_adsnosu = " & ADS_NOSU & " "
        STR_ = STR_ & " WHERE (a_adid = " & AD_ID & ")"

        eyaz.eyazdll4.SQL_KOS(STR_, False)

        STR_ = ""
        STR_ = "DELETE "
        STR_ = STR_ & " FROM " & KUL.tfrm & "men_adskapat "
        STR_ = STR_ & " WHERE (a_adid = " & AD_ID & ") AND (a_adsira = 0)"

        eyaz.eyazdll4.SQL_KOS(STR_, False)

        '--------------------------------------------------------------------------------------------

        Dim aciliskanima As DataTable = New DataTable

        ' Other tickets still open on the same table (a_durum 0 and a different id) decide whether
        ' the table itself is released.
        STR_ = "SELECT a_id, a_mid, a_durum"
        STR_ = STR_ & " FROM " & KUL.tfrm & "men_adisyonmas"
        STR_ = STR_ & " WHERE (a_mid = " & M_ID & ") AND (a_durum = 0) AND (a_id <> " & Val(L_ANOSU.Text) & ")"

        aciliskanima = eyaz.eyazdll4.SQL_TABLO(STR_, "T", False, False, False)

        ' With no other open ticket, the table is reset: status XL_BOS, a_adsbas 0, one guest and
        ' no customer. Tables joined to it in men_masbir are then released too.
        If aciliskanima.Rows.Count = 0 Then

            STR_ = "Update " & KUL.tfrm & "men_masa"
            STR_ = STR_ & " SET "
            STR_ = STR_ & " a_durum = '" & XL_BOS & "', "
            STR_ = STR_ & " a_adsbas = 0, "
            STR_ = STR_ & " a_kisisay = " & 1 & ", "
            STR_ = STR_ & " a_cariid  = " & 0 & " "
            STR_ = STR_ & " WHERE(a_id = " & M_ID & ")"

            eyaz.eyazdll4.SQL_KOS(STR_, False)


            STR_ = ""
            ' a_amid is this table and a_ymid each table joined to it. The a_ymid <> M_ID filter
            ' skips a link of the table to itself, while the DELETE below removes every row with
            ' a_amid = M_ID, that one included.
            STR_ = "SELECT a_amid, a_ymid"
            STR_ = STR_ & " FROM " & KUL.tfrm & "men_masbir"
            STR_ = STR_ & " WHERE a_amid = " & M_ID & ""
            STR_ = STR_ & " AND a_ymid <> " & M_ID & ""

            DT = eyaz.eyazdll4.SQL_TABLO(STR_, "T", False, False, False)

            For I As Integer = 0 To DT.Rows.Count - 1

                STR_ = "Update " & KUL.tfrm & "men_masa"
                STR_ = STR_ & " SET a_durum = '" & XL_BOS & "'"
                STR_ = STR_ & " , a_adsbas = 0 "
                ' Each joined table gets the same status reset, plus a_acsaat set to the current
                ' date and time and a_adsnosu set to 0.
                STR_ = STR_ & " , a_acsaat = '" & eyaz.eyazdll4.TTAR.TR2UK(eyaz.eyazdll4.TTAR.TARIH()) & " " & DateAndTime.Now.ToShortTimeString & "'"
                STR_ = STR_ & " , a_adsnosu = " & 0 & ""
                STR_ = STR_ & " WHERE(a_id = " & eyaz.eyazdll4.NULN(DT, I, "a_ymid") & ")"

                eyaz.eyazdll4.SQL_KOS(STR_, False)
            Next

            STR_ = ""
            STR_ = "DELETE "
            STR_ = STR_ & " FROM " & KUL.tfrm & "men_masbir"
            STR_ = STR_ & " WHERE a_amid = " & M_ID & ""

            eyaz.eyazdll4.SQL_KOS(STR_, False)


            ' Both branches mark the current ticket a_durum 1. That takes it out of the a_durum =
            ' 0 check above on the table's later closings.
            STR_ = "Update " & KUL.tfrm & "men_adisyonmas"
            STR_ = STR_ & " SET "
            STR_ = STR_ & " a_durum = 1 "
            STR_ = STR_ & " WHERE(a_id = " & Val(L_ANOSU.Text) & ")"

            eyaz.eyazdll4.SQL_KOS(STR_, False)
        Else

            STR_ = "Update " & KUL.tfrm & "men_adisyonmas"
            STR_ = STR_ & " SET "
            STR_ = STR_ & " a_durum = 1 "
            STR_ = STR_ & " WHERE(a_id = " & Val(L_ANOSU.Text) & ")"

            eyaz.eyazdll4.SQL_KOS(STR_, False)

        End If

        ' These are the pending collections of this ticket, stored by Button1_Click, posted in
        ' a_sira order against invoice FATID. Only a_turad "KASA" and "BANKA" rows are posted, and
        ' a_id is the cash box or bank account id.
        STR_ = "SELECT a_masid, a_sira, a_turad, a_id, a_tutar"
        STR_ = STR_ & " FROM " & KUL.tfrm & "men_masa_tahsil"
        STR_ = STR_ & " WHERE(a_masid = " & M_ID & ") AND (a_master_id = " & Val(L_ANOSU.Text) & ")"
        STR_ = STR_ & " ORDER BY a_sira"

        DT = eyaz.eyazdll4.SQL_TABLO(STR_, "T", False, False, False)

        For I As Integer = 0 To DT.Rows.Count - 1

            If eyaz.eyazdll4.NULA(DT, I, "a_turad") = "KASA" Then
                KASAYA_TAHSIL(eyaz.eyazdll4.NULN(DT, I, "a_id"), CARI_ID, eyaz.eyazdll4.NULD(DT, I, "a_tutar"), "", CLng(FATID))
            End If
            If eyaz.eyazdll4.NULA(DT, I, "a_turad") = "BANKA" Then
                BANKAYA_TAHSIL(eyaz.eyazdll4.NULN(DT, I, "a_id"), CARI_ID, eyaz.eyazdll4.NULD(DT, I, "a_tutar"), "", CLng(FATID))
            End If

        Next

        ' Posted collections are removed. Otherwise DOLDUR, which sums every row of the ticket,
        ' would keep counting them in Label21.
        STR_ = "DELETE "
        STR_ = STR_ & " FROM " & KUL.tfrm & "men_masa_tahsil"
        STR_ = STR_ & " WHERE(a_masid = " & M_ID & ") AND (a_master_id = " & Val(L_ANOSU.Text) & ")"

        eyaz.eyazdll4.SQL_KOS(STR_, False)

    End Sub

    ''' <summary>
    ''' A payment box is usable only while its cash box or bank field holds a non-zero id in Tag.
    ''' DOLDUR and every account picker call this after a Tag may have changed.
    ''' </summary>
    Public Sub KONTROL()

        If Val(KASA1.Tag) = 0 Then TKASA1.Enabled = False Else TKASA1.Enabled = True
        If Val(BANKA1.Tag) = 0 Then TBANKA1.Enabled = False Else TBANKA1.Enabled = True
        If Val(BANKA2.Tag) = 0 Then TBANKA2.Enabled = False Else TBANKA2.Enabled = True
        If Val(BANKA3.Tag) = 0 Then TBANKA3.Enabled = False Else TBANKA3.Enabled = True


    End Sub

    ''' <summary>
    ''' Leaves without writing anything. The form is hidden, not disposed, so SON stays readable on
    ''' the instance.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        SON = "ÇIKIŞ"
        Me.Visible = False

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim STR_ As String = ""
        Dim DT As DataTable = New DataTable
        Dim B_SIRA As Long = 0

        ' The entered payments (LTOPLAM) may not exceed the remaining balance (Label25). Both
        ' labels hold Format output, so they are read through V_SIL and Val.
        If Val(V_SIL(LTOPLAM.Text)) > Val(V_SIL(Label25.Text)) Then

            MKUTU("Ödeme Borç Tutarından Büyük Olamaz.", "T", "Uyarı")
            Exit Sub

        End If

        STR_ = ""

        ' B_SIRA continues after the highest a_sira for the table over all of its tickets, not
        ' only L_ANOSU. Each inserted row then takes the next number.
        STR_ = "SELECT MAX(a_sira) AS EB"
        STR_ = STR_ & " FROM " & KUL.tfrm & "men_masa_tahsil"
        STR_ = STR_ & " WHERE(a_masid = " & Val(SMASA.Tag) & ")"

        DT = eyaz.eyazdll4.SQL_TABLO(STR_, "T", False, False, False)

        B_SIRA = eyaz.eyazdll4.NULN(DT, 0, "EB") + 1

        '-----------------------------------------------------------------------------------------------------------------------------

        If Val(KASA1.Tag) <> 0 And Val(V_SIL(TKASA1.Text)) <> 0 Then

            ' Each of the four payment fields adds one men_masa_tahsil row when both its account
            ' id and its amount are non-zero. Cash rows carry 'KASA' and bank rows 'BANKA', and
            ' every row is tied to the ticket through a_master_id. The TACIK1 amount counts in
            ' LTOPLAM but gets no row here.
            STR_ = "INSERT INTO " & KUL.tfrm & "men_masa_tahsil (a_masid, a_sira, a_turad, a_id, a_tutar, a_master_id)"
            STR_ = STR_ & " VALUES "
            STR_ = STR_ & " ( "
            STR_ = STR_ & " " & Val(SMASA.Tag) & ","
            STR_ = STR_ & " " & B_SIRA & ","
            STR_ = STR_ & " 'KASA',"
            STR_ = STR_ & " " & Val(KASA1.Tag) & ","
            STR_ = STR_ & " " & Val(V_SIL(TKASA1.Text)) & ","
            STR_ = STR_ & " " & Val(L_ANOSU.Text) & ""
            STR_ = STR_ & " ) "

            eyaz.eyazdll4.SQL_KOS(STR_, False)

            B_SIRA = B_SIRA + 1

        End If

        '----------------------------------------------------------------------------------------------------------------------------------------------------
        If Val(BANKA1.Tag) <> 0 And Val(V_SIL(TBANKA1.Text)) <> 0 Then

            STR_ = "INSERT INTO " & KUL.tfrm & "men_masa_tahsil (a_masid, a_sira, a_turad, a_id, a_tutar, a_master_id)"
            STR_ = STR_ & " VALUES "
            STR_ = STR_ & " ( "
            STR_ = STR_ & " " & Val(SMASA.Tag) & ","
            STR_ = STR_ & " " & B_SIRA & ","
            STR_ = STR_ & " 'BANKA',"
            STR_ = STR_ & " " & Val(BANKA1.Tag) & ","
            STR_ = STR_ & " " & Val(V_SIL(TBANKA1.Text)) & ","
            STR_ = STR_ & " " & Val(L_ANOSU.Text) & ""
            STR_ = STR_ & " ) "

            eyaz.eyazdll4.SQL_KOS(STR_, False)

            B_SIRA = B_SIRA + 1

        End If

        '----------------------------------------------------------------------------------------------------------------------------------------------------
        If Val(BANKA2.Tag) <> 0 And Val(V_SIL(TBANKA2.Text)) <> 0 Then

            STR_ = "INSERT INTO " & KUL.tfrm & "men_masa_tahsil (a_masid, a_sira, a_turad, a_id, a_tutar, a_master_id)"
            STR_ = STR_ & " VALUES "
            STR_ = STR_ & " ( "
            STR_ = STR_ & " " & Val(SMASA.Tag) & ","
            STR_ = STR_ & " " & B_SIRA & ","
            STR_ = STR_ & " 'BANKA',"
            STR_ = STR_ & " " & Val(BANKA2.Tag) & ","
            STR_ = STR_ & " " & Val(V_SIL(TBANKA2.Text)) & ","
            STR_ = STR_ & " " & Val(L_ANOSU.Text) & ""
            STR_ = STR_ & " ) "

            eyaz.eyazdll4.SQL_KOS(STR_, False)

            B_SIRA = B_SIRA + 1

        End If

        '----------------------------------------------------------------------------------------------------------------------------------------------------
        If Val(BANKA3.Tag) <> 0 And Val(V_SIL(TBANKA3.Text)) <> 0 Then

            STR_ = "INSERT INTO " & KUL.tfrm & "men_masa_tahsil (a_masid, a_sira, a_turad, a_id, a_tutar, a_master_id)"
            STR_ = STR_ & " VALUES "
            STR_ = STR_ & " ( "
            STR_ = STR_ & " " & Val(SMASA.Tag) & ","
            STR_ = STR_ & " " & B_SIRA & ","
            STR_ = STR_ & " 'BANKA',"
            STR_ = STR_ & " " & Val(BANKA3.Tag) & ","
            STR_ = STR_ & " " & Val(V_SIL(TBANKA3.Text)) & ","
            STR_ = STR_ & " " & Val(L_ANOSU.Text) & ""
            STR_ = STR_ & " ) "

            eyaz.eyazdll4.SQL_KOS(STR_, False)

            B_SIRA = B_SIRA + 1

        End If

        ' A total below the balance keeps the stored payments and hides the form with "ONAYLA",
        ' leaving the ticket open. DOLDUR sums these rows into Label21 the next time it runs for
        ' this ticket.
        If Val(V_SIL(LTOPLAM.Text)) < Val(V_SIL(Label25.Text)) Then

            SON = "ONAYLA"
            Me.Visible = False
            Exit Sub

        End If

        ' An exact match closes the table through Masa_KAPAT, which posts and deletes the rows
        ' just inserted. With a balance of 130, for example, cash 100 and bank 30 make LTOPLAM
        ' 130, and both rows are posted there.
        If Val(V_SIL(LTOPLAM.Text)) = Val(V_SIL(Label25.Text)) Then

            Masa_KAPAT(Val(SMASA.Tag))

            SON = "ONAYLA_TUM"
            Me.Visible = False
            Exit Sub


        End If

    End Sub

    ''' <summary>
    ''' Fills the account pickers from the user's defaults for the current firm in tbl_userfrm.
    ''' KASA1 and BANKA1 get the default cash box and bank, and BANKA2 and BANKA3 get the first two
    ''' other banks by a_kod. Then it loads the amount already stored for this ticket into Label21,
    ''' recalculates and refreshes which boxes are enabled.
    ''' </summary>
    Sub DOLDUR()

        Dim STR_ As String = ""
        Dim DT As DataTable = New DataTable
        Dim DTBANKA As DataTable = New DataTable

        STR_ = ""
        STR_ = "SELECT a_userid, a_firma, a_depoid, a_kasaid, a_bankaid, a_perid "
        STR_ = STR_ & " FROM tbl_userfrm"
        STR_ = STR_ & " WHERE (a_userid = " & Val(eyaz.eyazdll4.KUL.KOD) & ") AND (a_firma = " & Val(eyaz.eyazdll4.KUL.FIRMA) & ")"

        DT = eyaz.eyazdll4.SQL_TABLO(STR_, "T", False, False, False)

        KASA1.Text = eyaz.eyazdll4.VT_BILGI(KUL.tfrm & "kasa", "a_id", "a_adi", eyaz.eyazdll4.NULN(DT, 0, "a_kasaid"))
        KASA1.Tag = eyaz.eyazdll4.NULN(DT, 0, "a_kasaid")
        BANKA1.Text = eyaz.eyazdll4.VT_BILGI(KUL.tfrm & "banka", "a_id", "a_adi", eyaz.eyazdll4.NULN(DT, 0, "a_bankaid"))
        BANKA1.Tag = eyaz.eyazdll4.NULN(DT, 0, "a_bankaid")

        STR_ = ""
        ' Excluding the default bank and taking the top two keeps BANKA2 and BANKA3 apart from
        ' BANKA1 and from each other.
        STR_ = "SELECT TOP 2 a_id, a_kod, a_adi"
        STR_ = STR_ & " FROM " & KUL.tfrm & "banka"
        STR_ = STR_ & " WHERE(a_id <> " & eyaz.eyazdll4.NULN(DT, 0, "a_bankaid") & ")"
        STR_ = STR_ & " ORDER BY a_kod"

        DTBANKA = eyaz.eyazdll4.SQL_TABLO(STR_, "T", False, False, False)

        BANKA2.Text = eyaz.eyazdll4.NULA(DTBANKA, 0, "a_adi")
        BANKA2.Tag = eyaz.eyazdll4.NULN(DTBANKA, 0, "a_id")
        BANKA3.Text = eyaz.eyazdll4.NULA(DTBANKA, 1, "a_adi")
        BANKA3.Tag = eyaz.eyazdll4.NULN(DTBANKA, 1, "a_id")

        STR_ = ""
        STR_ = "SELECT SUM(a_tutar) AS toplam"
        STR_ = STR_ & " FROM " & KUL.tfrm & "men_masa_tahsil"
        ' Sums the pending payments of this ticket only, as Masa_KAPAT posts them.
        STR_ = STR_ & " WHERE(a_masid = " & Val(SMASA.Tag) & ") AND (a_master_id = " & Val(L_ANOSU.Text) & ")"

        DT = eyaz.eyazdll4.SQL_TABLO(STR_, "T", False, False, False)

        ' Label21 holds Format output with the "##,###.#0" pattern, so 1234.5 shows as 1,234.50 in
        ' a culture with comma grouping and point decimals. Every later read goes through V_SIL
        ' before Val.
        Label21.Text = Format(eyaz.eyazdll4.NULD(DT, 0, "toplam"), "##,###.#0")

        ' HESAPLA works out the remaining amount, the discount taken off as well.
        HESAPLA()

        KONTROL()

    End Sub
    ''' <summary>
    ''' Load fills the form first, then sets TISK1 from the customer's a_iskoran. The TextChanged
    ''' raised by that assignment runs HESAPLA again with the discount.
    ''' </summary>
    Private Sub Tutar_Kapat_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DOLDUR()
        TISK1.Text = Val(VT_BILGI(KUL.tfrm & "cari", "a_id", "a_iskoran", Val(LCari_Hesap.Tag)))

        Dim STR_ As String = ""
        Dim dt As DataTable = New DataTable

        'Açık Hesap Yetkisini Kontrol Ediyor.

        STR_ = ""
        STR_ = "SELECT a_userid, a_acikhesap"
        STR_ = STR_ & " FROM " & KUL.tfrm & "men_yetki_user"
        STR_ = STR_ & " WHERE(a_userid = " & Val(eyaz.eyazdll4.KUL.KOD) & ")"

        dt = eyaz.eyazdll4.SQL_TABLO(STR_, "T", False, False, False)

        ' The open-account box and its fill button are enabled only when a_acikhesap is exactly
        ' "Evet" for the user.
        If eyaz.eyazdll4.NULA(dt, 0, "a_acikhesap") <> "Evet" Then
            TACIK1.Enabled = False
            Button6.Enabled = False
        Else
            TACIK1.Enabled = True
            Button6.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Label8 is the discount amount: with RadioButton1, TISK1 is taken as the amount; with
    ''' RadioButton2, as a percent of the total in Label1. Label25 is what remains: total minus
    ''' stored payments minus discount. For example, a total of 200, Label21 of 50 and RadioButton2
    ''' with 10 give Label8 20 and Label25 130. LTOPLAM is the sum of the five payment boxes.
    ''' </summary>
    Sub HESAPLA()

        Dim TOPLAM_ As Double = 0
        Dim TKASA As Double = 0
        Dim TBANKA As Double = 0
        Dim TBANKA_1 As Double = 0
        Dim TBANKA_2 As Double = 0
        Dim TACIK As Double = 0
        Dim ISK_TUT As Double = 0

        TOPLAM_ = Val(V_SIL(Label1.Text))

        If RadioButton1.Checked = True Then
            Label8.Text = Val(TISK1.Text)
        End If
        If RadioButton2.Checked = True Then
            Label8.Text = TOPLAM_ / 100 * Val(TISK1.Text)
        End If

        Label25.Text = Format(Val(V_SIL(Label1.Text)) - (Val(V_SIL(Label21.Text)) + Val(V_SIL(Label8.Text))), "##,###.#0")
        TKASA = Val(TKASA1.Text)
        TBANKA = Val(TBANKA1.Text)
        TBANKA_1 = Val(TBANKA2.Text)
        TBANKA_2 = Val(TBANKA3.Text)
        TACIK = Val(TACIK1.Text)

        ISK_TUT = TKASA + TBANKA + TBANKA_1 + TBANKA_2 + TACIK

        LTOPLAM.Text = Format(ISK_TUT, "##,###.#0")

    End Sub

    ''' <summary>
    ''' Selecting the whole text on focus lets a typed amount replace the old one. The three bank
    ''' boxes do the same.
    ''' </summary>
    Private Sub TKASA1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TKASA1.GotFocus

        TKASA1.SelectAll()

    End Sub
    ''' <summary>
    ''' Every edit of a payment box recomputes LTOPLAM and Label25 at once. Button1_Click and the
    ''' fill buttons compare against those two labels.
    ''' </summary>
    Private Sub TKASA1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TKASA1.TextChanged

        HESAPLA()

    End Sub

    Private Sub TBANKA1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TBANKA1.GotFocus

        TBANKA1.SelectAll()

    End Sub

    Private Sub TBANKA1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBANKA1.TextChanged

        HESAPLA()

    End Sub

    Private Sub TBANKA2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TBANKA2.GotFocus

        TBANKA2.SelectAll()

    End Sub

    Private Sub TBANKA2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBANKA2.TextChanged

        HESAPLA()

    End Sub

    Private Sub TBANKA3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TBANKA3.GotFocus

        TBANKA3.SelectAll()

    End Sub

    Private Sub TBANKA3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBANKA3.TextChanged

        HESAPLA()

    End Sub

    ''' <summary>
    ''' Kartlar is shown as a modal picker of kind KTUR, and a K_ID of 0 keeps the current choice.
    ''' KONTROL then enables or disables the matching amount box for the new id. The three bank
    ''' pickers below work the same way.
    ''' </summary>
    Private Sub KASA1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KASA1.Click

        Dim DLG1 As New Kartlar
        DLG1.KTUR = "KASA"
        DLG1.ShowDialog()
        If DLG1.K_ID <> 0 Then
            KASA1.Tag = DLG1.K_ID
            KASA1.Text = DLG1.K_AD
        End If
        DLG1.Dispose()
        KONTROL()


    End Sub

    Private Sub BANKA1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BANKA1.Click

        Dim DLG1 As New Kartlar
        DLG1.KTUR = "BANKA"
        DLG1.ShowDialog()
        If DLG1.K_ID <> 0 Then
            BANKA1.Tag = DLG1.K_ID
            BANKA1.Text = DLG1.K_AD
        End If
        DLG1.Dispose()
        KONTROL()

    End Sub

    Private Sub BANKA2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BANKA2.Click

        Dim DLG1 As New Kartlar
        DLG1.KTUR = "BANKA"
        DLG1.ShowDialog()
        If DLG1.K_ID <> 0 Then
            BANKA2.Tag = DLG1.K_ID
            BANKA2.Text = DLG1.K_AD
        End If
        DLG1.Dispose()
        KONTROL()

    End Sub

    Private Sub BANKA3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BANKA3.Click

        Dim DLG1 As New Kartlar
        DLG1.KTUR = "BANKA"
        DLG1.ShowDialog()
        If DLG1.K_ID <> 0 Then
            BANKA3.Tag = DLG1.K_ID
            BANKA3.Text = DLG1.K_AD
        End If
        DLG1.Dispose()
        KONTROL()

    End Sub

    ''' <summary>
    ''' Fills the cash box with the part still unpaid, Label25 minus LTOPLAM, only when the box is
    ''' enabled and holds zero. A balance of 130 with 30 already in a bank box puts 100 here, and
    ''' the TextChanged then raises LTOPLAM to 130. Button3, Button4 and Button5 do the same for the
    ''' bank boxes.
    ''' </summary>
    Private Sub TL_K1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TL_K1.Click

        If TKASA1.Enabled = True Then
            If Val(V_SIL(TKASA1.Text)) = 0 Then
                TKASA1.Text = Val(V_SIL(Label25.Text)) - Val(V_SIL(LTOPLAM.Text))
            End If
        End If

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        If TBANKA1.Enabled = True Then
            If Val(V_SIL(TBANKA1.Text)) = 0 Then
                TBANKA1.Text = Val(V_SIL(Label25.Text)) - Val(V_SIL(LTOPLAM.Text))
            End If
        End If

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        If TBANKA2.Enabled = True Then
            If Val(V_SIL(TBANKA2.Text)) = 0 Then
                TBANKA2.Text = Val(V_SIL(Label25.Text)) - Val(V_SIL(LTOPLAM.Text))
            End If
        End If

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If TBANKA3.Enabled = True Then
            If Val(V_SIL(TBANKA3.Text)) = 0 Then
                TBANKA3.Text = Val(V_SIL(Label25.Text)) - Val(V_SIL(LTOPLAM.Text))
            End If
        End If
    End Sub

    Private Sub Label22_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label22.Click

        ' Deletes every pending payment of this ticket, and then reloads the figures.
        If MKUTU("Önceki Ödemeler Silinsin mi", "HE", "Uyarı") = eyaz.eyazdll4.XL_Hayir Then Exit Sub

        Dim STR_ As String = ""
        Dim DT As DataTable = New DataTable

        STR_ = ""

        STR_ = "DELETE "
        STR_ = STR_ & " FROM " & KUL.tfrm & "men_masa_tahsil"
        STR_ = STR_ & " WHERE(a_masid = " & Val(SMASA.Tag) & ") AND (a_master_id = " & Val(L_ANOSU.Text) & ")"

        eyaz.eyazdll4.SQL_KOS(STR_, False)

        ' DOLDUR sums the now empty rows into Label21 and reruns HESAPLA, so Label25 goes back to
        ' total minus discount.
        DOLDUR()

    End Sub

    ''' <summary>
    ''' Mirrors invoice ISLNO of type 10 into the stock movement tables. The stkcmas header is
    ''' copied to stkhmas and the stkcdet lines to stkhdet, each with a_gc taken from GC. Then each
    ''' line's quantity is booked against the product and its warehouse. Each step runs only when
    ''' the one before it succeeded.
    ''' </summary>
    Sub stok_yansit(ByVal ISLNO As Long)

        Dim DT As DataTable = New DataTable
        ' GC is fixed to "C", so the copies carry a_gc 'C' and only the "C+" branch below runs.
        Dim GC As String = "C"
        Dim STR_ As String = ""
        Dim STOK_ID As Double
        Dim STOK_MIKTAR As Double
        Dim DEPO_ID As Double
        Dim SIRANO As Long = 0

        STR_ = ""

        STR_ = "INSERT INTO " & KUL.tper & "stkhmas"
        STR_ = STR_ & " (a_gc, a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_oplan_id, a_giskonto, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, "
        STR_ = STR_ & " a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_fcari, a_fadres1, a_fadres2, a_fvno, a_fvda, a_ka, a_irsaliye, a_irsaliyetar, a_personel, a_fattur, a_katur, a_kayer, a_taksay, a_dkatur, a_dkayer, a_dtaksay, a_harpuan, a_kdvtevora, a_kdvtevtut, a_otvtop, a_vadetarihi)"
        STR_ = STR_ & " SELECT '" & GC & "' AS gc, a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_oplan_id, a_giskonto, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, "
        STR_ = STR_ & " a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_fcari, a_fadres1, a_fadres2, a_fvno, a_fvda, a_ka, a_irsaliye, a_irsaliyetar, a_personel, a_fattur, a_katur, a_kayer, a_taksay, a_dkatur, a_dkayer, a_dtaksay, a_harpuan, a_kdvtevora, a_kdvtevtut, a_otvtop, a_vadetarihi "
        STR_ = STR_ & " FROM " & KUL.tper & "stkcmas"
        STR_ = STR_ & " WHERE (a_tur = 10) AND (a_id = " & ISLNO & ")"

        If eyaz.eyazdll4.SQL_KOS(STR_) = True Then

            STR_ = ""

            STR_ = "INSERT INTO " & KUL.tper & "stkhdet"
            STR_ = STR_ & " (a_gc, a_tur, a_id, a_sira, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2, a_isktut, a_tutar, a_ack, a_bloke, "
            STR_ = STR_ & " a_kesin, a_did, a_dtut, a_dkur, a_durum, a_atar, a_perid, a_otv, a_otvtut, a_masmer, a_masyer, a_fattur, a_fatid ,"
            STR_ = STR_ & " a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy )"
            STR_ = STR_ & " SELECT '" & GC & "' AS gc, a_tur, a_id, a_sira, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2, a_isktut, a_tutar, a_ack, a_bloke, "
            STR_ = STR_ & " a_kesin, a_did, a_dtut, a_dkur, a_durum, a_atar, a_perid, a_otv, a_otvtut, a_masmer, a_masyer, a_fattur, a_fatid, "
            STR_ = STR_ & " a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy "
            STR_ = STR_ & " FROM " & KUL.tper & "stkcdet"
            STR_ = STR_ & " WHERE (a_tur = 10) AND (a_id = " & ISLNO & ")"

            If eyaz.eyazdll4.SQL_KOS(STR_) = True Then

                STR_ = ""
                ' Quantities and warehouses are read back from stkcdet, so the stock change
                ' follows the invoice line by line, each in its own a_ambar_id.
                STR_ = "SELECT a_tur, a_id, a_sira, a_stok_id, a_ambar_id, a_mik"
                STR_ = STR_ & " FROM " & KUL.tper & "stkcdet"
                STR_ = STR_ & " WHERE (a_tur = 10) AND (a_id = " & ISLNO & ")"

                DT = eyaz.eyazdll4.SQL_TABLO(STR_, "T", False, False, False)

                If DT.Rows.Count > 0 Then

                    For SIRANO = 0 To DT.Rows.Count - 1

                        'Stok Id yi ve Miktari Aliniyor

                        STOK_ID = eyaz.eyazdll4.NULN(DT, SIRANO, "a_stok_id")
                        DEPO_ID = eyaz.eyazdll4.NULN(DT, SIRANO, "a_ambar_id")
                        STOK_MIKTAR = eyaz.eyazdll4.NULD(DT, SIRANO, "a_mik")


                        If GC = "G" Then

                            eyaz.eyazdll4.BG.stok_miktar(CLng(STOK_ID), STOK_MIKTAR, "G+")
                            eyaz.eyazdll4.BG.depo_stok_miktar(CLng(DEPO_ID), CLng(STOK_ID), STOK_MIKTAR, "G+")

                        End If

                        If GC = "C" Then

                            eyaz.eyazdll4.BG.stok_miktar(CLng(STOK_ID), STOK_MIKTAR, "C+")
                            eyaz.eyazdll4.BG.depo_stok_miktar(CLng(DEPO_ID), CLng(STOK_ID), STOK_MIKTAR, "C+")

                        End If

                    Next

                    Exit Sub

                End If


            End If

        End If

    End Sub

    ''' <summary>
    ''' For each sold item of the ticket that has an automatic-production recipe for the table's
    ''' branch, books ingredient consumption and product entry through STOK_ISLE, then writes a
    ''' type-64 production record.
    ''' </summary>
    Public Sub uretim_emri(ByVal M_ID As Long)

        Dim DT As DataTable = New DataTable
        Dim DT2 As DataTable = New DataTable
        Dim DT3 As DataTable = New DataTable
        Dim STR_ As String = ""

        Dim DEPO_ID As Long = 0
        Dim TUR As Long = 64
        Dim CIH_ As Long = 0
        Dim SR_ As Long = 0
        Dim KOD As Long = 0
        Dim ARA_KASAYA_TUT As Long = 0
        Dim ADET As Long = 0
        Dim HMIK As Long = 0
        Dim ISLE_GC As String = ""

        DT = New DataTable
        DT2 = New DataTable
        DT3 = New DataTable

        ADET = 0

        STR_ = "SELECT a_id, a_kod, a_adsnosu, a_cariid, a_sube"
        STR_ = STR_ & " FROM " & KUL.tfrm & "men_masa"
        STR_ = STR_ & " WHERE(a_id = " & CStr(M_ID) & ")"

        DT = eyaz.eyazdll4.SQL_TABLO(STR_, "T", False, False, False)

        ' ADET holds the table's a_sube value, matched below as trimmed text against sube.a_kod.
        ' DEPO_ID comes from KUL.ID_DEPO rather than from the ticket.
        ADET = eyaz.eyazdll4.NULN(DT, 0, "a_sube")
        DEPO_ID = KUL.ID_DEPO
        TUR = 64
        ' ISLE_GC is the a_gc stored in the maxid row for type 64, and it is copied into every
        ' uretimgc record.
        ISLE_GC = Trim(VT_BILGI(KUL.tper & "maxid", "a_id", "a_gc", TUR))

        ' Reads the same lines, with the same table and ticket filter, as DT3 in Masa_KAPAT.
        STR_ = "SELECT a_mid, a_sira, a_sid, a_mik, a_brf, a_tut, a_not, a_userid"
        STR_ = STR_ & " FROM " & KUL.tfrm & "men_adisyon"
        STR_ = STR_ & " WHERE(a_mid = " & CStr(M_ID) & ")"
        STR_ = STR_ & " AND a_master_id = " & Val(L_ANOSU.Text) & " "
        STR_ = STR_ & " ORDER BY a_mid, a_sira"

        DT2 = eyaz.eyazdll4.SQL_TABLO(STR_, "T", False, False, False)

        For I As Integer = 0 To DT2.Rows.Count - 1


            STR_ = ""
            ' A line is produced only when a recipe in uagacmas has the sold stock id as its
            ' a_cari_id and is flagged a_otouret 1 for this branch through uagacsube and sube.
            ' With several matches, only row 0 is used.
            STR_ = "SELECT UM.a_cari_id, UM.a_id, UM.a_kod, USB.a_otouret"
            STR_ = STR_ & " FROM "
            STR_ = STR_ & " " & KUL.tper & "uagacmas AS UM INNER JOIN"
            STR_ = STR_ & " " & KUL.tper & "uagacsube AS USB ON UM.a_tur = USB.a_tur AND UM.a_id = USB.a_id INNER JOIN"
            STR_ = STR_ & " " & KUL.tfrm & "sube AS SU ON USB.a_subeid = SU.a_id"
            STR_ = STR_ & " WHERE (UM.a_cari_id = " & CStr(eyaz.eyazdll4.NULN(DT2, I, "a_sid")) & ") AND (SU.a_kod = '" & Trim(Str(ADET)) & "') AND (USB.a_otouret = 1)"

            DT = eyaz.eyazdll4.SQL_TABLO(STR_, "UA", False, False, False)

            If DT.Rows.Count <> 0 Then

                ' CIH_ and HMIK are reset for each line and filled by STOK_ISLE by reference: CIH_
                ' gets the type-51 entry id and HMIK the type-52 consumption id. They end up in
                ' a_kasa_id and a_banka_id of the uretimgc record.
                CIH_ = 0
                HMIK = 0

                KOD = eyaz.eyazdll4.NULN(DT, 0, "a_id")

                ' The sold quantity a_mik is passed as UMik, the multiplier applied to the recipe.
                STOK_ISLE(CIH_, HMIK, DEPO_ID, eyaz.eyazdll4.NULA(DT, 0, "a_kod"), eyaz.eyazdll4.NULD(DT2, I, "a_mik"))

                ' SR_ numbers the uretimgc record and its "ÜRT-" document text. a_mebla holds the
                ' sold quantity, and a_yerid gets ARA_KASAYA_TUT, which stays 0.
                SR_ = eyaz.eyazdll4.TSAY.MAX_FIS_URETGC(64, 1)

                STR_ = ""

                STR_ = "INSERT INTO " & KUL.tper & "uretimgc ( a_tur, a_id, a_gc, a_cari_id, a_kasa_id, a_banka_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_ack, a_mebla, a_yer, a_yerid, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime )"
                STR_ = STR_ & " SELECT "
                STR_ = STR_ & " " & CStr(TUR) & " AS a_tur, "
                STR_ = STR_ & " " & CStr(SR_) & " AS a_id, "
                STR_ = STR_ & " '" & ISLE_GC & "' AS a_gc, "
                STR_ = STR_ & " " & CStr(KOD) & " AS a_cari_id, "
                STR_ = STR_ & " " & CStr(CIH_) & " AS a_kasa_id, "
                STR_ = STR_ & " " & CStr(HMIK) & " AS a_banka_id, "

                STR_ = STR_ & " 'ÜRT-" & CStr(SR_) & "' AS a_islemno, "
                STR_ = STR_ & " 'ÜRT-" & CStr(SR_) & "' AS a_belgeno, "
                STR_ = STR_ & "  " & CStr(KOD) & "  AS a_ref_id, "
                STR_ = STR_ & " '" & eyaz.eyazdll4.TTAR.TR2UK(eyaz.eyazdll4.TTAR.TARIH()) & "' AS a_tarih, "
                STR_ = STR_ & " '' AS a_ack, "
                STR_ = STR_ & " " & CStr(eyaz.eyazdll4.NULD(DT2, I, "a_mik")) & " AS a_mebla, "
                STR_ = STR_ & " 'URETIM' AS a_yer, "
                STR_ = STR_ & " " & CStr(ARA_KASAYA_TUT) & " AS a_yerid, "
                STR_ = STR_ & " '" & eyaz.eyazdll4.KUL.KOD & "' AS a_cuser, "
                STR_ = STR_ & " '" & TTAR.TR2UK(System.DateTime.Now.ToShortDateString).ToString & "' AS a_cdate, "
                STR_ = STR_ & " '" & System.DateTime.Now.ToShortTimeString & "' AS a_ctime, "
                STR_ = STR_ & " '" & eyaz.eyazdll4.KUL.KOD & "' AS a_muser, "
                STR_ = STR_ & " '" & TTAR.TR2UK(System.DateTime.Now.ToShortDateString).ToString & "' AS a_mdate, "
                STR_ = STR_ & " '" & System.DateTime.Now.ToShortTimeString & "' AS a_mtime;"

                If eyaz.eyazdll4.SQL_KOS(STR_, False) = True Then

                End If


            End If

        Next

    End Sub

    ''' <summary>
    ''' Books production of recipe Akod times UMik in warehouse DEPO. A type-52 'C' slip consumes
    ''' each ingredient, then a type-51 'G' slip enters the product at the summed ingredient cost.
    ''' UC_52 and UG_51 return the two slip ids by reference. If the first header insert fails,
    ''' nothing else runs and UG_51 keeps the value it came in with.
    ''' </summary>
    Public Sub STOK_ISLE(ByRef UG_51 As Long, ByRef UC_52 As Long, ByVal DEPO As Long, ByVal Akod As String, ByVal UMik As Double)

        Dim DT As DataTable = New DataTable
        Dim STR_ As String
        Dim I As Integer
        Dim TOPU As Double = 0

        UC_52 = TSAY.MAX_FIS_SC(52, 1)

        STR_ = ""

        STR_ = "INSERT INTO " & KUL.tper & "stkhmas"
        STR_ = STR_ & " (a_gc, a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin) "
        STR_ = STR_ & " Select "
        STR_ = STR_ & " 'C' as a_gc,"
        STR_ = STR_ & " " & CStr(52) & " as a_tur,"
        STR_ = STR_ & " " & CStr(UC_52) & " as a_id,"
        STR_ = STR_ & " 'UCF-" & CStr(UC_52) & "' as a_kod,"
        STR_ = STR_ & " 'UCF-" & CStr(UC_52) & "' as a_bno,"
        STR_ = STR_ & " 'Üretim İçin Mal Sarfiyatı' as a_ack,"
        STR_ = STR_ & " '" & eyaz.eyazdll4.TTAR.TR2UK(eyaz.eyazdll4.TTAR.TARIH()) & "' as a_tarih,"
        STR_ = STR_ & " '' as a_cari_id,"
        STR_ = STR_ & " " & CStr(DEPO) & " as a_ambar_id,"
        STR_ = STR_ & " 0 as a_isktop,"
        STR_ = STR_ & " 0 as a_kdvtop,"
        STR_ = STR_ & " 0 as a_tuttop,"
        STR_ = STR_ & " " & CStr(Val(eyaz.eyazdll4.KUL.KOD)) & " as a_cuser,"
        STR_ = STR_ & " '" & eyaz.eyazdll4.TTAR.TR2UK(System.DateTime.Now.ToShortDateString) & "' as a_cdate,"
        STR_ = STR_ & " '" & System.DateTime.Now.ToShortTimeString & "' as a_ctime,"
        STR_ = STR_ & " " & CStr(Val(eyaz.eyazdll4.KUL.KOD)) & " as a_muser,"
        STR_ = STR_ & " '" & eyaz.eyazdll4.TTAR.TR2UK(System.DateTime.Now.ToShortDateString) & "' as a_mdate,"
        STR_ = STR_ & " '" & System.DateTime.Now.ToShortTimeString & "' as a_mtime,"
        STR_ = STR_ & " 0 as a_bloke,"
        STR_ = STR_ & " 0 as a_kesin;"

        If eyaz.eyazdll4.SQL_KOS(STR_) = True Then


            STR_ = ""

            ' Joins the recipe master to its lines on a_tur and a_id. Every row repeats master
            ' columns such as a_cari_id and a_adet, which the product entry below reads from row
            ' 0.
            STR_ = "SELECT " & KUL.tper & "uagacmas.a_tur, " & KUL.tper & "uagacmas.a_id, " & KUL.tper & "uagacmas.a_kod, " & KUL.tper & "uagacmas.a_sipadi, " & KUL.tper & "uagacmas.a_adet, " & KUL.tper & "uagacmas.a_cari_id, "
            STR_ = STR_ & " " & KUL.tper & "uagacdet.a_stok_id , " & KUL.tper & "uagacdet.a_mik, " & KUL.tper & "uagacdet.a_brmfiy"
            STR_ = STR_ & " FROM " & KUL.tper & "uagacmas INNER JOIN"
            STR_ = STR_ & " " & KUL.tper & "uagacdet ON " & KUL.tper & "uagacmas.a_tur = " & KUL.tper & "uagacdet.a_tur AND "
            STR_ = STR_ & " " & KUL.tper & "uagacmas.a_id = " & KUL.tper & "uagacdet.a_id"
            STR_ = STR_ & " WHERE     (" & KUL.tper & "uagacmas.a_kod = '" & Replace(Akod, "'", "''") & "')"

            DT = eyaz.eyazdll4.SQL_TABLO(STR_)

            TOPU = 0

            ' Worked case: UMik 3 and two ingredient lines, 0.2 at 50 and 0.1 at 30, give
            ' quantities 0.6 and 0.3, amounts 30 and 9, and TOPU 39. Lines are numbered from I, so
            ' the first is a_sira 0.
            For I = 0 To DT.Rows.Count - 1

                TOPU = TOPU + (eyaz.eyazdll4.NULD(DT, I, "a_mik") * UMik * eyaz.eyazdll4.NULD(DT, I, "a_brmfiy"))

                STR_ = ""

                STR_ = "INSERT INTO " & KUL.tper & "stkhdet"
                STR_ = STR_ & " (a_gc, a_tur, a_id, a_sira, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_ack, a_bloke, a_kesin) "
                STR_ = STR_ & " Select "
                STR_ = STR_ & " 'C' as a_gc,"
                STR_ = STR_ & " " & CStr(52) & " as a_tur,"
                STR_ = STR_ & " " & CStr(UC_52) & " as a_id,"
                STR_ = STR_ & " " & CStr(I) & " as a_sira,"
                STR_ = STR_ & " '" & eyaz.eyazdll4.TTAR.TR2UK(eyaz.eyazdll4.TTAR.TARIH()) & "' as a_tarih,"
                STR_ = STR_ & " 0 as a_cari_id,"
                STR_ = STR_ & " " & CStr(eyaz.eyazdll4.NULN(DT, I, "a_stok_id")) & " as a_stok_id,"
                STR_ = STR_ & " " & CStr(DEPO) & " as a_ambar_id,"
                STR_ = STR_ & " " & CStr(eyaz.eyazdll4.NULD(DT, I, "a_mik") * UMik) & " as a_mik,"
                STR_ = STR_ & " " & CStr(eyaz.eyazdll4.NULD(DT, I, "a_brmfiy")) & " as a_brmfiy,"
                STR_ = STR_ & " 0 as a_kdv,"
                STR_ = STR_ & " 0 as a_kdvtut,"
                STR_ = STR_ & " 0 as a_isk,"
                STR_ = STR_ & " 0 as a_isktut,"
                STR_ = STR_ & " " & CStr(eyaz.eyazdll4.NULD(DT, I, "a_mik") * UMik * eyaz.eyazdll4.NULD(DT, I, "a_brmfiy")) & " as a_tutar,"
                STR_ = STR_ & " '' as a_ack,"
                STR_ = STR_ & " 0 as a_bloke,"
                STR_ = STR_ & " 0 as a_kesin;"

                If eyaz.eyazdll4.SQL_KOS(STR_) = True Then

                    ' Stock and warehouse balances are booked with "C+" only for lines whose
                    ' insert succeeded, while TOPU already includes every line.
                    eyaz.eyazdll4.BG.stok_miktar(eyaz.eyazdll4.NULN(DT, I, "a_stok_id"), eyaz.eyazdll4.NULD(DT, I, "a_mik") * UMik, "C+")
                    eyaz.eyazdll4.BG.depo_stok_miktar(DEPO, eyaz.eyazdll4.NULN(DT, I, "a_stok_id"), eyaz.eyazdll4.NULD(DT, I, "a_mik") * UMik, "C+")

                End If

            Next

            ' The header was written with a_tuttop 0, as the cost is known only after the loop.
            ' This update stores TOPU.
            STR_ = "UPDATE " & KUL.tper & "stkhmas"
            STR_ = STR_ & " SET "
            STR_ = STR_ & " a_tuttop = " & CStr(TOPU) & " "
            STR_ = STR_ & " WHERE "
            STR_ = STR_ & " a_tur = 52 AND "
            STR_ = STR_ & " a_id  = " & CStr(UC_52) & " "

            If eyaz.eyazdll4.SQL_KOS(STR_) = True Then

            End If

            '*******************************************************************************************************************************************

            UG_51 = eyaz.eyazdll4.TSAY.MAX_FIS_SG(51, 1)

            STR_ = ""

            ' The entry slip, numbered UG_51, carries TOPU as its total. Its single product line
            ' goes in only after this header succeeds.
            STR_ = "INSERT INTO " & KUL.tper & "stkhmas"
            STR_ = STR_ & " (a_gc, a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin) "
            STR_ = STR_ & " Select "
            STR_ = STR_ & " 'G' as a_gc,"
            STR_ = STR_ & " " & CStr(51) & " as a_tur,"
            STR_ = STR_ & " " & CStr(UG_51) & " as a_id,"
            STR_ = STR_ & " 'UGF-" & CStr(UG_51) & "' as a_kod,"
            STR_ = STR_ & " 'UGF-" & CStr(UG_51) & "' as a_bno,"
            STR_ = STR_ & " 'Üretimden Giriş' as a_ack,"
            STR_ = STR_ & " '" & eyaz.eyazdll4.TTAR.TR2UK(eyaz.eyazdll4.TTAR.TARIH()) & "' as a_tarih,"
            STR_ = STR_ & " '' as a_cari_id,"
            STR_ = STR_ & " " & CStr(DEPO) & " as a_ambar_id,"
            STR_ = STR_ & " 0 as a_isktop,"
            STR_ = STR_ & " 0 as a_kdvtop,"
            STR_ = STR_ & " " & CStr(TOPU) & " as a_tuttop,"
            STR_ = STR_ & " " & CStr(Val(eyaz.eyazdll4.KUL.KOD)) & " as a_cuser,"
            STR_ = STR_ & " '" & eyaz.eyazdll4.TTAR.TR2UK(System.DateTime.Now.ToShortDateString) & "' as a_cdate,"
            STR_ = STR_ & " '" & System.DateTime.Now.ToShortTimeString & "' as a_ctime,"
            STR_ = STR_ & " " & CStr(Val(eyaz.eyazdll4.KUL.KOD)) & " as a_muser,"
            STR_ = STR_ & " '" & eyaz.eyazdll4.TTAR.TR2UK(System.DateTime.Now.ToShortDateString) & "' as a_mdate,"
            STR_ = STR_ & " '" & System.DateTime.Now.ToShortTimeString & "' as a_mtime,"
            STR_ = STR_ & " 0 as a_bloke,"
            STR_ = STR_ & " 0 as a_kesin;"

            If eyaz.eyazdll4.SQL_KOS(STR_) = True Then

                STR_ = ""

                STR_ = "INSERT INTO " & KUL.tper & "stkhdet"
                STR_ = STR_ & " (a_gc, a_tur, a_id, a_sira, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_ack, a_bloke, a_kesin) "
                STR_ = STR_ & " Select "
                STR_ = STR_ & " 'G' as a_gc,"
                STR_ = STR_ & " " & CStr(51) & " as a_tur,"
                STR_ = STR_ & " " & CStr(UG_51) & " as a_id,"
                STR_ = STR_ & " " & CStr(1) & " as a_sira,"
                STR_ = STR_ & " '" & eyaz.eyazdll4.TTAR.TR2UK(eyaz.eyazdll4.TTAR.TARIH()) & "' as a_tarih,"
                STR_ = STR_ & " 0 as a_cari_id,"
                ' The product is the recipe's a_cari_id, in quantity a_adet * UMik at unit price
                ' TOPU divided by that quantity. With a_adet 1 and the case above, that is 3 units
                ' at 13 for 39, so the entry value equals the consumption cost.
                STR_ = STR_ & " " & CStr(eyaz.eyazdll4.NULN(DT, 0, "a_cari_id")) & " as a_stok_id,"
                STR_ = STR_ & " " & CStr(DEPO) & " as a_ambar_id,"
                STR_ = STR_ & " " & CStr(eyaz.eyazdll4.NULD(DT, 0, "a_adet") * UMik) & " as a_mik,"
                STR_ = STR_ & " " & CStr(TOPU / (eyaz.eyazdll4.NULD(DT, 0, "a_adet") * UMik)) & " as a_brmfiy,"
                STR_ = STR_ & " 0 as a_kdv,"
                STR_ = STR_ & " 0 as a_kdvtut,"
                STR_ = STR_ & " 0 as a_isk,"
                STR_ = STR_ & " 0 as a_isktut,"
                STR_ = STR_ & " " & CStr(TOPU) & " as a_tutar,"
                STR_ = STR_ & " '' as a_ack,"
                STR_ = STR_ & " 0 as a_bloke,"
                STR_ = STR_ & " 0 as a_kesin;"

                If eyaz.eyazdll4.SQL_KOS(STR_) = True Then

                    ' The product's stock and warehouse balances are booked with "G+" for that
                    ' same quantity.
                    eyaz.eyazdll4.BG.stok_miktar(eyaz.eyazdll4.NULN(DT, 0, "a_cari_id"), eyaz.eyazdll4.NULD(DT, 0, "a_adet") * UMik, "G+")
                    eyaz.eyazdll4.BG.depo_stok_miktar(DEPO, eyaz.eyazdll4.NULN(DT, 0, "a_cari_id"), eyaz.eyazdll4.NULD(DT, 0, "a_adet") * UMik, "G+")

                End If

            End If


        End If

    End Sub

    ''' <summary>
    ''' Posts one cash collection of TUTAR from customer CARI into cash box KASA for invoice FATID.
    ''' It writes a type-29 nakitgc 'G' row numbered by MAX_FIS_KASA as "KT-n" and a TERS_ISLEM
    ''' ledger entry. When EKLE succeeds, it updates the customer with "A+" and the cash box with
    ''' "B+". Finally it adds a faturakapat row linking the payment to the invoice.
    ''' </summary>
    Public Sub KASAYA_TAHSIL(ByVal KASA As Long, ByVal CARI As Long, ByVal TUTAR As Double, ByVal ACK As String, ByVal FATID As Long)

        Dim DT As DataTable = New DataTable
        Dim ASIRA As Long = 0

        Dim KS_TUR As Long = 29
        Dim KS_ISLENO As Long = TSAY.MAX_FIS_KASA(KS_TUR, 1)
        Dim STR_ As String

        STR_ = ""

        STR_ = "INSERT INTO " & KUL.tper & "nakitgc ( a_tur, a_id, a_gc, a_kasa_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_ack, a_mebla, a_yer, a_yerid, a_yertur, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime )"
        STR_ = STR_ & " SELECT "
        STR_ = STR_ & " " & CStr(KS_TUR) & " AS a_tur, "
        STR_ = STR_ & " " & CStr(KS_ISLENO) & " AS a_id, "
        STR_ = STR_ & " 'G' AS a_gc, "
        STR_ = STR_ & " " & CStr(KASA) & " AS a_kasa_id, "
        STR_ = STR_ & " 'KT-" & CStr(KS_ISLENO) & "' AS a_islemno, "
        STR_ = STR_ & " 'KT-" & CStr(KS_ISLENO) & "' AS a_belgeno, "
        STR_ = STR_ & "  " & CStr(CARI) & "  AS a_ref_id, "
        STR_ = STR_ & " '" & TTAR.TR2UK(TTAR.TARIH()).ToString & "' AS a_tarih, "
        STR_ = STR_ & " 'Fatura karşılığı alınan' AS a_ack, "
        ' TUTAR passes through CStr, V_SIL and Val before it is written here, into the ledger and
        ' into both balances.
        STR_ = STR_ & " " & CStr(Val(V_SIL(CStr(TUTAR)))) & " AS a_mebla, "
        STR_ = STR_ & " 'KASA' AS a_yer, "
        STR_ = STR_ & " " & CStr(KS_ISLENO) & " AS a_yerid, "
        STR_ = STR_ & " 29 AS a_yertur, "

        STR_ = STR_ & " " & Val(eyaz.eyazdll4.KUL.KOD) & " AS a_cuser, "
        STR_ = STR_ & " '" & TTAR.TR2UK(System.DateTime.Now.ToShortDateString).ToString & "' AS a_cdate, "
        STR_ = STR_ & " '" & System.DateTime.Now.ToShortTimeString & "' AS a_ctime, "
        STR_ = STR_ & "  " & Val(eyaz.eyazdll4.KUL.KOD) & " AS a_muser, "
        STR_ = STR_ & " '" & TTAR.TR2UK(System.DateTime.Now.ToShortDateString).ToString & "' AS a_mdate, "
        STR_ = STR_ & " '" & System.DateTime.Now.ToShortTimeString & "' AS a_mtime;"


        If eyaz.eyazdll4.SQL_KOS(STR_) = True Then

            Dim TİA As New TERS_ISLEM

            TİA.T03_T_ID = CARI : TİA.T04_ISLEM_NO = "KT-" & CStr(KS_ISLENO) : TİA.T05_BELGE_NO = "KT-" & CStr(KS_ISLENO)
            TİA.T06_REF_ID = CStr(CARI) : TİA.T07_TARIH = eyaz.eyazdll4.TTAR.TARIH()
            TİA.T08_ACK = "Fatura karşılığı alınan"

            TİA.T09_MEBLA = Val(V_SIL(CStr(TUTAR))) : TİA.T10_YER = "KASA"
            TİA.T11_YER_ID = KS_ISLENO : TİA.T12_YER_TUR = 29

            Dim KBEKLE As Boolean = TİA.EKLE(KS_TUR)

            If KBEKLE = True Then

                eyaz.eyazdll4.BG.cari_guncelle(CARI, Val(V_SIL(CStr(TUTAR))), "A+")
                eyaz.eyazdll4.BG.kasa_guncelle(KASA, Val(V_SIL(CStr(TUTAR))), "B+")

            End If

            ' The faturakapat row is written whenever the nakitgc insert succeeded, whatever EKLE
            ' returned. Its a_sira is one above the invoice's highest, so cash and bank payments
            ' of one invoice share a single sequence.
            STR_ = ""

            STR_ = "SELECT MAX(a_sira) AS EB"
            STR_ = STR_ & " FROM " & KUL.tper & "faturakapat"
            STR_ = STR_ & " WHERE(a_ftur = " & CStr(10) & ") AND (a_fid = " & CStr(FATID) & ")"

            DT = eyaz.eyazdll4.SQL_TABLO(STR_, "T", False, False, False)

            ASIRA = eyaz.eyazdll4.NULN(DT, 0, "EB") + 1

            STR_ = "INSERT INTO " & KUL.tper & "faturakapat (a_ftur, a_fid, a_sira, a_evrak, a_refid, a_etur, a_eid, a_cstur, a_masterid, a_cihazid, a_tarih, a_ack, a_tutar)"
            STR_ = STR_ & " VALUES "
            STR_ = STR_ & " ( "
            STR_ = STR_ & " " & CStr(10) & ", "
            STR_ = STR_ & " " & CStr(FATID) & ", "
            STR_ = STR_ & " " & CStr(ASIRA) & ", "
            STR_ = STR_ & " 'Kasa Tahsil', "
            STR_ = STR_ & " " & CStr(KASA) & ", "
            STR_ = STR_ & " " & CStr(KS_TUR) & ", "
            STR_ = STR_ & " " & CStr(KS_ISLENO) & ", "
            STR_ = STR_ & " '', "
            STR_ = STR_ & " " & CStr(0) & ", "
            STR_ = STR_ & " " & CStr(0) & ", "
            STR_ = STR_ & " '" & TTAR.TR2UK(TTAR.TARIH()) & "' , "
            STR_ = STR_ & " 'Kasa Tahsilat Fatura İçin', "
            STR_ = STR_ & " " & CStr(Val(V_SIL(CStr(TUTAR)))) & " "
            STR_ = STR_ & " ) "

            eyaz.eyazdll4.SQL_KOS(STR_, False)

        End If

    End Sub

    ''' <summary>
    ''' Follows the same flow for a bank collection: type 65, numbered by MAX_FIS_BANKA as "65-n",
    ''' with a_dtut equal to the amount, a_dkur 1 and a_did 0. Once EKLE succeeds, the bank moves
    ''' with "B+" and the customer with "A+".
    ''' </summary>
    Public Sub BANKAYA_TAHSIL(ByVal BANKA As Long, ByVal CARI As Long, ByVal TUTAR As Double, ByVal ACK As String, ByVal FATID As Long)

        Dim DT As DataTable = New DataTable
        Dim DT2 As DataTable = New DataTable
        Dim B_SIRA As Long = 0

        Dim BN_TUR As Long = 65
        Dim BN_ISLENO As Long = eyaz.eyazdll4.TSAY.MAX_FIS_BANKA(BN_TUR, 1)
        Dim STR_ As String = ""

        STR_ = ""
        STR_ = "INSERT INTO " & KUL.tper & "nakitgc ( a_tur, a_id, a_gc, a_banka_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_ack, a_mebla, a_yer, a_yertur, a_yerid, a_did, a_dtut, a_dkur, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime )"
        STR_ = STR_ & " SELECT "
        STR_ = STR_ & " " & CStr(BN_TUR) & " AS a_tur, "
        STR_ = STR_ & " " & CStr(BN_ISLENO) & " AS a_id, "
        STR_ = STR_ & " 'G' AS a_gc, "
        STR_ = STR_ & " " & CStr(BANKA) & " AS a_banka_id, "
        STR_ = STR_ & " '65-" & CStr(BN_ISLENO) & "' AS a_islemno, "
        STR_ = STR_ & " '65-" & CStr(BN_ISLENO) & "' AS a_belgeno, "
        STR_ = STR_ & "  " & CStr(CARI) & "  AS a_ref_id, "
        STR_ = STR_ & " '" & eyaz.eyazdll4.TTAR.TR2UK(eyaz.eyazdll4.TTAR.TARIH()) & "' AS a_tarih, "
        STR_ = STR_ & " 'Tutar Bazında Masa Kapama' AS a_ack, "
        STR_ = STR_ & " " & CStr(TUTAR) & " AS a_mebla, "
        STR_ = STR_ & " 'BANKA' AS a_yer, "
        STR_ = STR_ & " " & CStr(BN_TUR) & " AS a_yertur, "
        STR_ = STR_ & " " & CStr(BN_ISLENO) & " AS a_yerid, "
        STR_ = STR_ & " " & CStr(0) & " AS a_did, "
        STR_ = STR_ & " " & CStr(TUTAR) & " AS a_dtut, "
        STR_ = STR_ & " " & CStr(1) & " AS a_dkur, "
        STR_ = STR_ & " '" & eyaz.eyazdll4.KUL.KOD & "' AS a_cuser, "
        STR_ = STR_ & " '" & TTAR.TR2UK(System.DateTime.Now.ToShortDateString).ToString & "' AS a_cdate, "
        STR_ = STR_ & " '" & System.DateTime.Now.ToShortTimeString & "' AS a_ctime, "
        STR_ = STR_ & " '" & eyaz.eyazdll4.KUL.KOD & "' AS a_muser, "
        STR_ = STR_ & " '" & TTAR.TR2UK(System.DateTime.Now.ToShortDateString).ToString & "' AS a_mdate, "
        STR_ = STR_ & " '" & System.DateTime.Now.ToShortTimeString & "' AS a_mtime;"


        If eyaz.eyazdll4.SQL_KOS(STR_) = True Then

            Dim TİA As New TERS_ISLEM

            TİA.T03_T_ID = CARI : TİA.T04_ISLEM_NO = "65-" & CStr(BN_ISLENO) : TİA.T05_BELGE_NO = "65-" & CStr(BN_ISLENO)
            ' The ledger reference here is the bank id, where KASAYA_TAHSIL uses the customer id,
            ' and TUTAR is written as it stands without the V_SIL round trip.
            TİA.T06_REF_ID = CStr(BANKA) : TİA.T07_TARIH = eyaz.eyazdll4.TTAR.TARIH()
            TİA.T08_ACK = "Tutar Bazında Masa Kapama"

            TİA.T09_MEBLA = TUTAR : TİA.T10_YER = "BANKA"
            TİA.T11_YER_ID = BN_ISLENO : TİA.T12_YER_TUR = BN_TUR

            Dim BTEKLE As Boolean = TİA.EKLE(BN_TUR)

            If BTEKLE = True Then

                eyaz.eyazdll4.BG.banka_guncelle(BANKA, TUTAR, "B+")
                eyaz.eyazdll4.BG.cari_guncelle(CARI, TUTAR, "A+")

            End If

            STR_ = ""

            STR_ = "SELECT MAX(a_sira) AS EB"
            STR_ = STR_ & " FROM " & KUL.tper & "faturakapat"
            STR_ = STR_ & " WHERE(a_ftur = " & CStr(10) & ") AND (a_fid = " & CStr(FATID) & ")"

            DT2 = eyaz.eyazdll4.SQL_TABLO(STR_, "T", False, False, False)

            B_SIRA = eyaz.eyazdll4.NULN(DT2, 0, "EB") + 1

            ' As with cash, the faturakapat link follows a successful nakitgc insert and continues
            ' the invoice's a_sira sequence with 'Banka Tahsil' as the document kind.
            STR_ = "INSERT INTO " & KUL.tper & "faturakapat (a_ftur, a_fid, a_sira, a_evrak, a_refid, a_etur, a_eid, a_cstur, a_masterid, a_cihazid, a_tarih, a_ack, a_tutar)"
            STR_ = STR_ & " VALUES "
            STR_ = STR_ & " ( "
            STR_ = STR_ & " " & CStr(10) & ", "
            STR_ = STR_ & " " & CStr(FATID) & ", "
            STR_ = STR_ & " " & CStr(B_SIRA) & ", "
            STR_ = STR_ & " 'Banka Tahsil', "
            STR_ = STR_ & " " & CStr(BANKA) & ", "
            STR_ = STR_ & " " & CStr(BN_TUR) & ", "
            STR_ = STR_ & " " & CStr(BN_ISLENO) & ", "
            STR_ = STR_ & " '', "
            STR_ = STR_ & " " & CStr(0) & ", "
            STR_ = STR_ & " " & CStr(0) & ", "
            STR_ = STR_ & " '" & TTAR.TR2UK(TTAR.TARIH()) & "' , "
            STR_ = STR_ & " 'Banka Tahsilat Fatura İçin', "
            STR_ = STR_ & " " & CStr(TUTAR) & " "
            STR_ = STR_ & " ) "

            eyaz.eyazdll4.SQL_KOS(STR_, False)

        End If

    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Button6 is disabled in Load without open-account permission, so this fill of TACIK1 with
    ''' Label25 minus LTOPLAM is reachable only with it.
    ''' </summary>
    Private Sub Button6_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        If Val(V_SIL(TACIK1.Text)) = 0 Then
            TACIK1.Text = Val(V_SIL(Label25.Text)) - Val(V_SIL(LTOPLAM.Text))
        End If
    End Sub

    ''' <summary>
    ''' TACIK1 counts in LTOPLAM like the other boxes, so editing it changes how much Button1_Click
    ''' accepts.
    ''' </summary>
    Private Sub TACIK1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TACIK1.TextChanged
        HESAPLA()
    End Sub

    ''' <summary>
    ''' A change to the discount value, or to its type through either radio button, recomputes
    ''' Label8 and Label25 at once. Masa_KAPAT reads the same TISK1 and radio buttons to spread the
    ''' discount over the invoice lines.
    ''' </summary>
    Private Sub TISK1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TISK1.TextChanged
        HESAPLA()
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        HESAPLA()
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        HESAPLA()
    End Sub
End Class
