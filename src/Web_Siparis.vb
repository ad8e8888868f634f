' Polls a web order table on a timer and turns each pending order (a_durum = 1) into rows in a
' per-company adisyon table set. For each order, Cari_Olustur finds or creates the customer, the
' order's mahalle row picks the branch and company, and the detail lines are inserted into
' men_adisyon under a new adisyon master. The order and its lines are then marked with status 2,
' or 99 for a line with no kitchen. The shared eyazdll4.KUL.tfrm and tper prefixes select the
' company tables; both methods switch them and set them back, while Genel.AFRM always names the
' web order tables. The form also lists orders by date range in XGrid1, and the selected order's
' lines in XGrid2.
Imports eyaz

Public Class Web_Siparis
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Dim DT As String = ""
        Dim DTW As New DataTable
        Dim DTM As New DataTable
        Dim DTS As New DataTable
        Dim DTD As New DataTable
        Dim DTU As New DataTable

        Dim SANAL_MASA_ID As Long = 0
        Dim ADISYON_MASTER_ID As Long = 0
        Dim ADISYON_SIRA As Long = 0
        Dim ADISYON_STOK_ID As Long = 0
        Dim ADISYON_SUBE As Long = 0

        Dim APER As String = ""
        Dim ATFM As String = ""

        Dim ACARI As Long = 0
        Dim MUTFAK_ID As Long = 0


        Dim TEL_NO As String = ""
        Dim SGM As String = ""

        ' The timer is off while the batch runs, so no tick can start a second pass over the same
        ' a_durum = 1 rows before this pass marks them 2.
        Timer1.Enabled = False

        DT = "SELECT "
        DT += " a_id, "
        DT += " a_tarihsaat, "
        DT += " a_telefon, "
        DT += " a_cari_adi, "
        DT += " a_adres1, "
        DT += " a_adres2, "
        DT += " a_adres3, "
        DT += " a_mahalle_id, "
        DT += " a_durum "
        ' The web order tables always take the Genel.AFRM prefix, whatever KUL.tfrm is set to
        ' while an order is processed.
        DT += " FROM " & Genel.AFRM & "web_sipmas"
        DT += " WHERE a_durum = 1"
        DTW = eyazdll4.SQL_TABLO(DT, "T", False, False, False)

        ' Each pending header is handled in full before the next one: customer, adisyon master,
        ' lines, header status, then printing.
        For WEB_SIP_YEN As Long = 0 To DTW.Rows.Count - 1
            TEL_NO = eyazdll4.NULA(DTW, WEB_SIP_YEN, "a_telefon")
            ' Reset per order, so a header with no detail rows stores 0 in a_ads_id rather than
            ' the previous order's master id.
            ADISYON_MASTER_ID = 0
            '////////////////////////////////////////////////////////////////////////
            '                            CARI OLUŞTUR
            '////////////////////////////////////////////////////////////////////////
            ACARI = Cari_Olustur(TEL_NO, DTW, WEB_SIP_YEN)
            ' Cari_Olustur has already run here, so a customer is found or created even for a
            ' header whose detail query returns no rows.
            DT = ""
            DT = "SELECT "

            DT += " web_sipdet.a_id, "
            DT += " web_sipdet.a_masid, "
            DT += " web_sipdet.a_stok_id, "
            DT += " web_sipdet.a_adet, "
            DT += " web_sipdet.a_porsiyon, "
            DT += " web_sipdet.a_fiyat, "
            DT += " web_sipdet.a_aciklama, "
            DT += " stok.a_kod, "
            DT += " stok.a_adi "

            DT += " FROM "
            DT += " " & Genel.AFRM & "web_sipdet AS web_sipdet INNER JOIN"
            DT += " " & Genel.AFRM & "stok AS stok ON web_sipdet.a_stok_id = stok.a_id"
            ' Lines are tied to the header by a_masid. As this is an inner join, a line whose
            ' a_stok_id has no stok row is not returned, so it is neither inserted nor given a
            ' status.
            DT += " WHERE(web_sipdet.a_masid = " & eyazdll4.NULN(DTW, WEB_SIP_YEN, "a_id") & ")"
            DTD = eyazdll4.SQL_TABLO(DT, "T", False, False, False)
            If DTD.Rows.Count <> 0 Then
                DT = ""
                DT = "SELECT a_id, a_adi, a_sira, a_ulkeid, a_ilid, a_ilceid, a_subeid, a_sirketid"
                DT += " FROM tbl_mahalle"
                DT += " WHERE(a_id = " & eyazdll4.NULN(DTW, WEB_SIP_YEN, "a_mahalle_id") & ")"
                DTU = eyazdll4.SQL_TABLO(DT, "T", False, False, False)

                DT = ""
                DT = "SELECT a_id, a_adi, a_sira, a_ulkeid, a_ilid, a_ilceid, a_subeid, a_sirketid"
                DT += " FROM tbl_mahalle"
                DT += " WHERE(a_id = " & eyazdll4.NULN(DTW, WEB_SIP_YEN, "a_mahalle_id") & ")"
                ' Row 0 of this mahalle result supplies both the branch (a_subeid) and the company
                ' number used for the table prefix.
                DTM = eyazdll4.SQL_TABLO(DT, "T", False, False, False)

                ADISYON_SUBE = eyazdll4.NULN(DTM, 0, "a_subeid")
                '# Firma Bilgileri.
                ATFM = eyaz.eyazdll4.KUL.tfrm
                APER = eyaz.eyazdll4.KUL.tper
                SGM = ""
                ' The company number is left-padded with zeros to three characters: "5" becomes
                ' "005", giving prefixes "tbl_005_" and "tbl_005_01_". Values of three or more
                ' characters are used unchanged.
                SGM = Trim(eyazdll4.NULA(DTM, 0, "a_sirketid"))
                If Len(SGM) < 3 Then
                    SGM = New String("0"c, 3 - Len(SGM)) & SGM
                End If
                ' From here until the restore after Mutfak_Yazdir, every men_adisyon statement is
                ' built from the switched KUL.tfrm. Every Genel call in between also runs with
                ' these values.
                eyaz.eyazdll4.KUL.tfrm = "tbl_" & SGM & "_"
                eyaz.eyazdll4.KUL.tper = "tbl_" & SGM & "_01_"


                ' The value from Genel.Sanal_Masa is the a_mid of every line inserted for this
                ' order, and of the master-id update.
                SANAL_MASA_ID = Genel.Sanal_Masa()
                Dim YENI_ADIS As New Genel.Adisyon_Fisleri
                YENI_ADIS.Kayit_Tarihi = eyazdll4.TTAR.TARIH()
                YENI_ADIS.Kayit_Saati = eyazdll4.TTAR.SAAT()
                YENI_ADIS.Kayit_Masa_Id = SANAL_MASA_ID
                YENI_ADIS.Kayit_Sube_Id = ADISYON_SUBE
                YENI_ADIS.Kayit_Notu = eyazdll4.NULA(DTW, WEB_SIP_YEN, "a_cari_adi")
                YENI_ADIS.Kayit_Cari_Id = ACARI
                YENI_ADIS.Kayit_Fis_Nosu = ""
                YENI_ADIS.Kayit_Kisi_Sayisi = 1
                YENI_ADIS.Kayit_Durum_Bilgisi = 0
                YENI_ADIS.Kayit_Kullanici_Bilgisi = Val(eyazdll4.KUL.KOD)
                ' The id returned by Ekle becomes a_master_id on each inserted line and a_ads_id
                ' on the web header.
                ADISYON_MASTER_ID = YENI_ADIS.Ekle()


                'MasterId ID Yaz
                DT = "Update " & eyazdll4.KUL.tfrm & "men_adisyon"
                DT += " SET a_master_id = " & ADISYON_MASTER_ID & ""
                ' This runs before any line is inserted, so it only stamps rows already on this
                ' a_mid that have no master. The lines inserted below carry the master id in their
                ' own VALUES.
                DT += " WHERE (a_mid = " & SANAL_MASA_ID & ") AND (a_master_id IS NULL)"
                eyazdll4.SQL_KOS(DT, False)

                For WEB_SIP_DET As Long = 0 To DTD.Rows.Count - 1
                    DT = ""
                    ' a_sira is read again on each pass so that the line just inserted counts. For
                    ' example, if the max is 4, the first line gets 5 and the next gets 6.
                    DT = "SELECT  MAX(a_sira) AS EB"
                    DT += " FROM " & eyazdll4.KUL.tfrm & "men_adisyon"
                    DT += " WHERE(a_mid = " & SANAL_MASA_ID & ")"
                    DTS = eyazdll4.SQL_TABLO(DT, "V", False, False, False)
                    ADISYON_SIRA = eyazdll4.NULN(DTS, 0, "EB") + 1
                    ' The kitchen is looked up by stock id and branch. A result of 0 means the
                    ' line is only marked 99 and never reaches men_adisyon.
                    MUTFAK_ID = Genel.MUTFAK_BUL(eyazdll4.NULN(DTD, WEB_SIP_DET, "a_stok_id"), ADISYON_SUBE)
                    If MUTFAK_ID = 0 Then


                        DT = ""
                        DT = "Update " & Genel.AFRM & "web_sipdet"
                        DT += " SET a_durum = 99" 'SATIŞ YAPILMAYACAK.
                        DT += " WHERE(a_id = " & eyazdll4.NULN(DTD, WEB_SIP_DET, "a_id") & ")"
                        eyazdll4.SQL_KOS(DT, False)

                    Else

                        DT = ""
                        DT = "INSERT INTO " & eyazdll4.KUL.tfrm & "men_adisyon"
                        DT += " (a_yildiz, a_mid, a_sira, a_sid, a_adet, a_porsiyon, a_mik, a_brf, a_tut, a_tarih, a_saat, a_userid,"
                        DT += " a_not, a_durum, a_yer, a_cid, a_subeid, a_mutfakid, a_satdurum, a_iskoran, a_isktutar, a_master_id)"
                        DT += " VALUES ("
                        DT += " '*', "
                        DT += " " & SANAL_MASA_ID & ", "
                        DT += " " & ADISYON_SIRA & ", "
                        DT += " " & eyazdll4.NULN(DTD, WEB_SIP_DET, "a_stok_id") & ", "
                        DT += " " & eyazdll4.NULN(DTD, WEB_SIP_DET, "a_adet") & ", "
                        DT += " " & eyazdll4.NULD(DTD, WEB_SIP_DET, "a_porsiyon") & ", "
                        DT += " " & eyazdll4.NULN(DTD, WEB_SIP_DET, "a_adet") * eyazdll4.NULD(DTD, WEB_SIP_DET, "a_porsiyon") & ", "
                        ' a_mik is a_adet times a_porsiyon, and a_tut multiplies that by this
                        ' a_brf price. For example, 3 × 0.5 = 1.5, and 1.5 × 20 = 30.
                        DT += " " & eyazdll4.NULD(DTD, WEB_SIP_DET, "a_fiyat") & ", "
                        'a_tut =
                        DT += " " & (eyazdll4.NULN(DTD, WEB_SIP_DET, "a_adet") * eyazdll4.NULD(DTD, WEB_SIP_DET, "a_porsiyon")) * eyazdll4.NULD(DTD, WEB_SIP_DET, "a_fiyat") & ", "
                        DT += " '" & eyazdll4.TTAR.TR2UK(eyazdll4.TTAR.TARIH) & "', "
                        DT += " '" & Now.ToLongTimeString & "', "
                        DT += " " & Val(eyazdll4.KUL.KOD) & ","
                        ' Single quotes in the line note are doubled so that they stay inside the
                        ' SQL literal; Ali's is sent as 'Ali''s'.
                        DT += " '" & Replace(eyazdll4.NULA(DTD, WEB_SIP_DET, "a_aciklama"), "'", "''") & "',"
                        DT += " '0-Bekleyen',"
                        DT += " 'Paket Adisyon',"
                        DT += " " & ACARI & ", "
                        DT += " " & ADISYON_SUBE & ", "
                        DT += " " & MUTFAK_ID & " ,"
                        DT += "  0 , " 'a_satdurum
                        DT += "  0 , " 'a_iskoran
                        DT += "  0 ,  " 'a_isktutar
                        ' This links the line to the master created by Ekle for this order.
                        DT += "  " & ADISYON_MASTER_ID & "  "
                        DT += " )"
                        eyazdll4.SQL_KOS(DT, False)

                        DT = ""
                        ' Status 2 is set only after the insert statement has been sent, and only
                        ' in this branch, so a line stays at 2 only if it was written.
                        DT = "Update " & Genel.AFRM & "web_sipdet"
                        DT += " SET a_durum = 2" 'YENİ YAPILDI
                        DT += " WHERE(a_id = " & eyazdll4.NULN(DTD, WEB_SIP_DET, "a_id") & ")"
                        eyazdll4.SQL_KOS(DT, False)

                    End If

                Next

            End If


            '////////////////////////////////////////////////////////////////////////

            DT = ""
            ' The header is marked 2 whether or not it had lines, which takes it out of the next
            ' tick's a_durum = 1 query.
            DT = "Update " & Genel.AFRM & "web_sipmas"
            DT += " SET a_durum  = 2, "
            DT += " a_ads_id = " & ADISYON_MASTER_ID & ""
            DT += " WHERE(a_id = " & eyazdll4.NULN(DTW, WEB_SIP_YEN, "a_id") & ")"
            eyazdll4.SQL_KOS(DT, False)

            If DTD.Rows.Count <> 0 Then
                ' Printing runs while the company prefixes are still set. The restore sits inside
                ' the same DTD.Rows.Count check as the switch, so an order with no lines never
                ' changed them.
                Genel.Mutfak_Yazdir(SANAL_MASA_ID, "WebSatış", ACARI, ADISYON_MASTER_ID)

                eyaz.eyazdll4.KUL.tfrm = ATFM
                eyaz.eyazdll4.KUL.tper = APER
            End If

        Next
        ' The timer is switched back on only after every pending header in this batch has been
        ' handled.
        Timer1.Enabled = True
    End Sub

    Private Sub Web_Siparis_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        ' Both date boxes start at today, so Button4 lists today's orders until the range is
        ' changed.
        TbTarih1.TextBox1.Text = eyazdll4.TTAR.TARIH
        TbTarih2.TextBox1.Text = eyazdll4.TTAR.TARIH

        Dim ANAKAYIT As New Font("Arial", 10, FontStyle.Bold)

        '######################################DETAY KOLONLAR######################################################

        XGrid2.X_Kolon_Ekle("T", 0, "Sip.Det.Id", "a_id", 0, 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, ANAKAYIT)
        ' XGrid2 columns are bound by field name to the fields Detay_Yukle selects, including
        ' a_durum, so lines marked 2 or 99 show their status.
        XGrid2.X_Kolon_Ekle("T", 1, "Sip.Mas.Id", "a_masid", 0, 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, ANAKAYIT)
        XGrid2.X_Kolon_Ekle("T", 2, "Stok.Id", "a_stok_id", 0, 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, ANAKAYIT)
        XGrid2.X_Kolon_Ekle("T", 3, "Stok Kodu", "a_kod", 100, 200, "", "", 0, False, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, ANAKAYIT)
        XGrid2.X_Kolon_Ekle("T", 4, "Stok Adı", "a_adi", 100, 200, "", "", 0, False, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, ANAKAYIT)
        XGrid2.X_Kolon_Ekle("T", 5, "Adet", "a_adet", 100, 200, "", "", 0, False, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, ANAKAYIT)
        XGrid2.X_Kolon_Ekle("T", 6, "Porsiyon", "a_porsiyon", 100, 200, "", "", 0, False, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, ANAKAYIT)
        XGrid2.X_Kolon_Ekle("T", 7, "Fiyat", "a_fiyat", 10, 200, "", "", 0, False, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, ANAKAYIT)
        XGrid2.X_Kolon_Ekle("T", 8, "Açıklama", "a_aciklama", 50, 200, "", "", 0, False, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, ANAKAYIT)
        XGrid2.X_Kolon_Ekle("T", 9, "Durum Id", "a_durum", 50, 200, "", "", 0, False, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, ANAKAYIT)


        '###################################BİTTTTTTTTTTTTTTTTTTTTTTTTTT##################################################
        XGrid2.X_Tasarim_Yukle()
        '######################################MASTER KOLONLAR######################################################

        XGrid1.X_Kolon_Ekle("T", 0, "Sip.Id", "a_id", 0, 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, ANAKAYIT)
        ' XGrid1 columns match the fields selected in Button4_Click. a_ads_id shows the adisyon
        ' master stored when the timer handled the order.
        XGrid1.X_Kolon_Ekle("T", 1, "Tarih Saat", "a_tarihsaat", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, ANAKAYIT)
        XGrid1.X_Kolon_Ekle("T", 2, "Telefon", "a_telefon", 100, 200, "", "", 0, False, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, ANAKAYIT)
        XGrid1.X_Kolon_Ekle("T", 3, "Cari Adı", "a_cari_adi", 100, 200, "", "", 0, False, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, ANAKAYIT)
        XGrid1.X_Kolon_Ekle("T", 4, "Adres 1.Satır", "a_adres1", 100, 200, "", "", 0, False, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, ANAKAYIT)
        XGrid1.X_Kolon_Ekle("T", 5, "Adres 2.Satır", "a_adres2", 100, 200, "", "", 0, False, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, ANAKAYIT)
        XGrid1.X_Kolon_Ekle("T", 6, "Adres 3.Satır", "a_adres3", 100, 200, "", "", 0, False, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, ANAKAYIT)
        XGrid1.X_Kolon_Ekle("T", 7, "Mahalle Id", "a_mahalle_id", 10, 200, "", "", 0, False, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, ANAKAYIT)
        XGrid1.X_Kolon_Ekle("T", 8, "Durum Id", "a_durum", 50, 200, "", "", 0, False, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, ANAKAYIT)
        XGrid1.X_Kolon_Ekle("T", 9, "Adisyon Id", "a_ads_id", 50, 200, "", "", 0, False, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, ANAKAYIT)


        '###################################BİTTTTTTTTTTTTTTTTTTTTTTTTTT##################################################
        XGrid1.X_Tasarim_Yukle()

    End Sub

    ''' <summary>
    ''' Returns the company-side cari id for the order in row X of DTM. A record is first found or
    ''' created under the Genel.AFRM prefix by phone number, then copied by a_kod into the company
    ''' table set chosen by the order's mahalle.
    ''' </summary>
    Public Function Cari_Olustur(ByVal TEL As String, ByVal DTM As DataTable, ByVal X As Long) As Long

        Dim SORGU As String = ""
        Dim DT As New DataTable
        Dim DTT As New DataTable
        Dim DTC As New DataTable

        Dim CARI_ID As Long = 0
        Dim ACARI_KOD As String = ""
        Dim WEB_S_C As Long = 0

        Dim TF As String = ""
        Dim TP As String = ""

        Dim SIRKET As String = ""

        ' The caller's prefixes are kept and restored just before the function returns, so the
        ' prefix switches below do not leak out.
        TF = eyazdll4.KUL.tfrm
        TP = eyazdll4.KUL.tper

        ' The phone lookup and any first insert run under Genel.AFRM, the same prefix as the web
        ' order tables.
        eyazdll4.KUL.tfrm = Genel.AFRM
        eyazdll4.KUL.tper = Genel.APER
        '###################################################################################################################
        '######################################### TEL GÖRE CARİ ARA VARSA SETLE ###########################################
        '###################################################################################################################
        SORGU = ""
        SORGU = "SELECT a_id, a_ftel, a_fistel1, a_fistel2, a_fgsm, a_fgsm2, a_ffax, a_stel, a_sgsm, a_sfax, a_kod, a_adi, a_fadres1, a_fadres2, a_fadres3, a_ack, a_mahid "
        SORGU += " FROM " & eyazdll4.KUL.tfrm & "cari"
        SORGU += " WHERE     "
        ' TEL is matched as a substring of any of nine phone columns, and the first row returned
        ' is taken. For example, 5551234 matches a stored 05551234.
        SORGU += " (a_ftel    LIKE N'%" & Replace(TEL, "'", "''") & "%') OR"
        SORGU += " (a_fistel1 LIKE N'%" & Replace(TEL, "'", "''") & "%') OR"
        SORGU += " (a_fistel2 LIKE N'%" & Replace(TEL, "'", "''") & "%') OR"
        SORGU += " (a_fgsm    LIKE N'%" & Replace(TEL, "'", "''") & "%') OR"
        SORGU += " (a_ffax    LIKE N'%" & Replace(TEL, "'", "''") & "%') OR"
        SORGU += " (a_stel    LIKE N'%" & Replace(TEL, "'", "''") & "%') OR"
        SORGU += " (a_sgsm    LIKE N'%" & Replace(TEL, "'", "''") & "%') OR"
        SORGU += " (a_sfax    LIKE N'%" & Replace(TEL, "'", "''") & "%') OR"
        SORGU += " (a_fgsm2   LIKE N'%" & Replace(TEL, "'", "''") & "%')"
        DT = eyazdll4.SQL_TABLO(SORGU, "CARI", False, False, False)
        ' An existing match supplies both the id and the a_kod, which is used later to find the
        ' company-side copy.
        If DT.Rows.Count <> 0 Then
            CARI_ID = eyazdll4.NULN(DT, 0, "a_id")
            ACARI_KOD = eyazdll4.NULA(DT, 0, "a_kod")
        Else


            ' A new customer takes its id from MAX_Cari(1), and its code is built from that id.
            ' For example, 42 gives the code WEB:42.
            WEB_S_C = eyazdll4.TSAY.MAX_Cari(1)

            SORGU = ""
            SORGU = "INSERT INTO  " & eyazdll4.KUL.tfrm & "cari ( a_id,  a_kod, a_adi, a_fadres1, a_fadres2, a_fadres3, a_ack, a_mahid, a_ftel)"
            SORGU += " Values "
            SORGU += " ( "
            SORGU += " " & WEB_S_C & " , "
            SORGU += " '" & "WEB:" & WEB_S_C & "' , "
            SORGU += " '" & Replace(eyazdll4.NULA(DTM, X, "a_cari_adi"), "'", "''") & "' , "
            SORGU += " '" & Replace(eyazdll4.NULA(DTM, X, "a_adres1"), "'", "''") & "' , "
            SORGU += " '" & Replace(eyazdll4.NULA(DTM, X, "a_adres2"), "'", "''") & "' , "
            SORGU += " '" & Replace(eyazdll4.NULA(DTM, X, "a_adres3"), "'", "''") & "' , "
            SORGU += " '',  "
            ' The order's mahalle id is stored on the cari as a_mahid.
            SORGU += "  " & eyazdll4.NULN(DTM, X, "a_mahalle_id") & ",  "
            SORGU += " '" & Replace(TEL, "'", "''") & "'  "
            SORGU += " ) "
            eyazdll4.SQL_KOS(SORGU, False)
            CARI_ID = (WEB_S_C)
            ACARI_KOD = "WEB:" & WEB_S_C
        End If
        '###################################################################################################################
        '######################################### MAHALLEDEGÖRE İLGİLİ FİRMAYI SAPTA ######################################
        '###################################################################################################################

        SORGU = ""
        ' tbl_mahalle is queried without a prefix, whatever KUL.tfrm holds at this point.
        SORGU = "SELECT a_id, a_adi, a_sira, a_ulkeid, a_ilid, a_ilceid, a_subeid, a_sirketid"
        SORGU += " FROM tbl_mahalle"
        SORGU += " WHERE(a_id = " & eyazdll4.NULN(DTM, X, "a_mahalle_id") & ")"
        DT = eyazdll4.SQL_TABLO(SORGU, "T", False, False, False)

        SIRKET = ""
        SIRKET = Trim(eyazdll4.NULA(DT, 0, "a_sirketid"))
        ' The same zero padding as in the timer is used: "7" becomes "007", giving the prefix
        ' "tbl_007_".
        If Len(SIRKET) < 3 Then SIRKET = New String("0"c, 3 - Len(SIRKET)) & SIRKET
        eyazdll4.KUL.tfrm = "tbl_" & SIRKET & "_"
        eyazdll4.KUL.tper = "tbl_" & SIRKET & "_01_"

        SORGU = "SELECT a_id, a_kod, a_adi, a_mahid, a_aadi, a_ilgili, a_unvan1, a_unvan2, a_fadres1, a_fadres2, a_fadres3, a_ftel, a_ffax, a_fgsm, a_fsehir, a_femail, a_fweb, a_vn, a_vd, a_barkod, a_fulke, a_fistel1, a_fistel2, a_fgsm, a_fgsm2, a_ack"
        SORGU += " FROM " & eyazdll4.KUL.tfrm & "cari"
        ' The company table is searched by a_kod and not by id, because the company copy has its
        ' own id.
        SORGU += " WHERE(a_kod = '" & Replace(ACARI_KOD, "'", "''") & "')"
        DTC = eyazdll4.SQL_TABLO(SORGU, "T", False, False, False)
        If DTC.Rows.Count = 0 Then
            ' The company-side copy takes its own new id from the counter, but keeps the code of
            ' the Genel.AFRM record it came from, so later orders find it by that code.
            WEB_S_C = eyazdll4.TSAY.MAX_Cari(1)

            SORGU = ""
            SORGU = "INSERT INTO  " & eyazdll4.KUL.tfrm & "cari ( a_id,  a_kod, a_adi, a_fadres1, a_fadres2, a_fadres3, a_ack, a_mahid, a_ftel)"
            SORGU += " Values "
            SORGU += " ( "
            SORGU += " " & WEB_S_C & " , "
            SORGU += " '" & Replace(ACARI_KOD, "'", "''") & "' , "
            SORGU += " '" & Replace(eyazdll4.NULA(DTM, X, "a_cari_adi"), "'", "''") & "' , "
            SORGU += " '" & Replace(eyazdll4.NULA(DTM, X, "a_adres1"), "'", "''") & "' , "
            SORGU += " '" & Replace(eyazdll4.NULA(DTM, X, "a_adres2"), "'", "''") & "' , "
            SORGU += " '" & Replace(eyazdll4.NULA(DTM, X, "a_adres3"), "'", "''") & "' , "
            SORGU += " '',  "
            SORGU += "  " & eyazdll4.NULN(DTM, X, "a_mahalle_id") & ",  "
            SORGU += " '" & Replace(TEL, "'", "''") & "'  "
            SORGU += " ) "
            eyazdll4.SQL_KOS(SORGU, False)

            ' The new company-side id is returned, not the Genel.AFRM id.
            Cari_Olustur = (WEB_S_C)
        Else
            Cari_Olustur = eyazdll4.NULN(DTC, 0, "a_id")
            ACARI_KOD = ACARI_KOD
        End If
        ' Both prefixes go back to the values they held when the function was entered.
        eyazdll4.KUL.tfrm = TF
        eyazdll4.KUL.tper = TP

    End Function

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Disposing the form closes it; a later open needs a new instance.
        Me.Dispose()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim DTS As String = ""
        Dim DT As New DataTable

        ' Headers of every a_durum are listed, not only the pending ones the timer picks up.
        DTS = "SELECT     a_id, a_tarihsaat, a_telefon, a_cari_adi, a_adres1, a_adres2, a_adres3, a_mahalle_id, a_durum, a_ads_id"
        DTS += " FROM " & Genel.AFRM & "web_sipmas"

        ' The range runs from 00:00:00 on the start date to 23:59:59.997, the last datetime value,
        ' on the end date, so the whole end date is covered.
        DTS += " WHERE(a_tarihsaat Between '" & TbTarih1.TarihUk & " 00:00:00' and '" & TbTarih2.TarihUk & " 23:59:59.997' )"
        DT = eyazdll4.SQL_TABLO(DTS, "t", False, False, False)

        ' Binding a new table replaces the previous list. The detail grid is refilled by
        ' Detay_Yukle when the focus moves.
        XGrid1.DataSource = DT
    End Sub

    Private Sub XGrid1_Load(sender As Object, e As EventArgs) Handles XGrid1.Load

    End Sub
    ''' <summary>
    ''' Fills XGrid2 with the lines of the order selected in XGrid1, joined to stok for code and
    ''' name, and including each line's a_durum.
    ''' </summary>
    Sub Detay_Yukle()
        Dim DTS As String = ""
        Dim DT As New DataTable

        DTS = "SELECT     "
        DTS += " web_sipdet.a_id, "
        DTS += " web_sipdet.a_masid, "
        DTS += " web_sipdet.a_stok_id, "
        DTS += " stok.a_kod, "
        DTS += " stok.a_adi, "
        DTS += " web_sipdet.a_adet, "
        DTS += " web_sipdet.a_porsiyon, "
        DTS += " web_sipdet.a_fiyat, "
        DTS += " web_sipdet.a_aciklama, "
        DTS += " web_sipdet.a_durum "

        DTS += " FROM "
        DTS += " " & Genel.AFRM & "web_sipdet AS web_sipdet INNER JOIN"
        DTS += " " & Genel.AFRM & "stok AS stok ON web_sipdet.a_stok_id = stok.a_id"
        DTS += " WHERE(web_sipdet.a_masid = " & XGrid1.X_NULN(XGrid1.X_Secili_Satir, "a_id") & ")"


        DT = eyazdll4.SQL_TABLO(DTS, "t", False, False, False)
        XGrid2.DataSource = DT
    End Sub
    ''' <summary>
    ''' The detail grid reloads on both column and row focus changes, so it always follows the
    ''' selected row.
    ''' </summary>
    Private Sub XGrid1_XGrid_FocusedColumnChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles XGrid1.XGrid_FocusedColumnChanged
        Detay_Yukle()
    End Sub
    Private Sub XGrid1_XGrid_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles XGrid1.XGrid_FocusedRowChanged
        Detay_Yukle()
    End Sub

End Class
