' Queues kitchen order tickets for one table's bill. It first collects the distinct kitchens that
' have starred lines (a_yildiz = '*') for the given table and master bill. For each kitchen it
' loads that kitchen's starred items, builds a plain-text ticket with a customer header, item rows
' and notes, and inserts it into men_pserver with status 'H'. Only after every kitchen has been
' queued are the stars cleared for the whole table and bill, so the same lines are not sent again
' on a later call.
Imports eyaz.eyazdll4

Partial Module Genel

    'Mutfak Siparişleri Yazdır 
    'Masa_No deyimi Mutfak İçin Gereklidir .. Gideceği Masa 
    Public Sub Mutfak_Yazdir(ByVal Masa_Id As Long, ByVal Masa_No As String, ByVal C_ID As Long, ByVal Ads_Id As Long)
        Dim EK As String = ""
        Dim TT As New DataTable
        Dim TD As New DataTable
        Dim TC As New DataTable


        Dim I As Integer = 0
        Dim M = 0
        Dim SAD As Integer = 0
        Dim J As String = ""

        Dim RAPOR As String = ""
        Dim EKRAP As String = ""

        Dim PDA As String = ""
        Dim A_ID As String


        'SİPARİŞ GÖNDERİLECEK MUTFAKLARI BUL 
        'AYNI ADİSYONU BİRDEN FAZLA GÖNDERMEK İÇİN BU İŞLEM YAPILDI 

        EK = ""
        ' Grouping by a_mutfakid yields one row per kitchen, so a kitchen with several starred
        ' lines still gets a single ticket.
        EK = EK & "SELECT a_mutfakid AS Mutfak "
        EK = EK & " FROM " & KUL.tfrm & "men_adisyon"
        EK = EK & " WHERE (a_mid = " & Masa_Id & ") AND (a_yildiz = '*')"
        EK = EK & " AND (a_master_id = " & Ads_Id & ")"
        EK = EK & " GROUP BY a_mutfakid"
        ' When no starred lines exist, TT is empty and the loop is skipped, but the UPDATE after
        ' the loop still runs.
        TT = SQL_TABLO(EK, "T", False, False, False)
        For M = 0 To TT.Rows.Count - 1

            EK = ""
            EK = "SELECT "
            EK = EK & " " & KUL.tfrm & "men_adisyon.a_mid, "
            EK = EK & " " & KUL.tfrm & "men_adisyon.a_yildiz, "
            EK = EK & " " & KUL.tfrm & "men_adisyon.a_sira, "
            EK = EK & " " & KUL.tfrm & "men_adisyon.a_adet, "
            EK = EK & " " & KUL.tfrm & "men_adisyon.a_porsiyon, "
            EK = EK & " " & KUL.tfrm & "men_adisyon.a_mik, "
            EK = EK & " " & KUL.tfrm & "men_adisyon.a_brf, "
            EK = EK & " " & KUL.tfrm & "men_adisyon.a_tut, "
            EK = EK & " " & KUL.tfrm & "men_adisyon.a_not, "
            EK = EK & " " & KUL.tfrm & "men_adisyon.a_subeid, "
            EK = EK & " " & KUL.tfrm & "men_adisyon.a_userid AS Garson_Id, "

            EK = EK & " " & KUL.tfrm & "stok.a_kod, "
            EK = EK & " " & KUL.tfrm & "stok.a_adi, "
            EK = EK & " " & KUL.tfrm & "stok.a_birim, "

            'Mutfak Bilgileri
            'Mutfak_Kod
            'Mutfak_Adi 
            EK = EK & " " & KUL.tfrm & "men_mutfak.a_kod AS Mutfak_Kod, "
            EK = EK & " " & KUL.tfrm & "men_mutfak.a_adi AS Mutfak_Adi, "
            EK = EK & " " & KUL.tfrm & "men_mutfak.a_yazyol "

            EK = EK & " FROM  " & KUL.tfrm & "men_adisyon INNER JOIN"
            EK = EK & " " & KUL.tfrm & "stok ON "
            EK = EK & " " & KUL.tfrm & "men_adisyon.a_sid = "
            EK = EK & " " & KUL.tfrm & "stok.a_id INNER JOIN"
            EK = EK & " " & KUL.tfrm & "men_mutfak ON "
            EK = EK & " " & KUL.tfrm & "men_adisyon.a_mutfakid = "
            EK = EK & " " & KUL.tfrm & "men_mutfak.a_id"
            EK = EK & " WHERE "
            EK = EK & " (" & KUL.tfrm & "men_adisyon.a_mid = " & Masa_Id & ") AND "
            EK = EK & " (" & KUL.tfrm & "men_adisyon.a_master_id = " & Ads_Id & ") AND "
            EK = EK & " (" & KUL.tfrm & "men_adisyon.a_yildiz = '*') AND "
            ' Restricts the item query to the kitchen in row M of TT, so TD holds only that
            ' kitchen's lines.
            EK = EK & " (" & KUL.tfrm & "men_adisyon.a_mutfakid = " & NULN(TT, M, "Mutfak") & ")"
            ' Lines are listed by a_sira in descending order, so the highest sequence number is
            ' printed first.
            EK = EK & " ORDER BY " & KUL.tfrm & "men_adisyon.a_sira DESC"

            TD = SQL_TABLO(EK, "T", False, False, False)

            ' Every row in TD shares one kitchen, so row 0's a_yazyol applies to the whole ticket;
            ' it is later stored in a_komut.
            J = NULA(TD, 0, "a_yazyol")

            ' The customer is fetched again on every iteration because TC is overwritten by the
            ' table query further down.
            EK = "" : EK = "SELECT a_id, a_ftel, a_fistel1, a_fistel2, a_fgsm, a_fgsm2, a_kod, a_adi, a_fadres1, a_fadres2, a_fadres3 "
            EK = EK & " FROM " & KUL.tfrm & "cari"
            EK = EK & " WHERE  a_id = " & C_ID
            TC = SQL_TABLO(EK, "cari", False, False, False)

            RAPOR = ""
            ' Each header field goes through Yasla with width 40, matching the 40-character
            ' divider lines.
            RAPOR = RAPOR & Yasla(NULA(TC, 0, "a_ftel"), 40, "SOL") + vbNewLine
            RAPOR = RAPOR & Yasla(NULA(TC, 0, "a_adi"), 40, "SOL") + vbNewLine
            RAPOR = RAPOR & Yasla(NULA(TC, 0, "a_fadres1"), 40, "SOL") + vbNewLine
            RAPOR = RAPOR & Yasla(NULA(TC, 0, "a_fadres2"), 40, "SOL") + vbNewLine
            RAPOR = RAPOR & Yasla(NULA(TC, 0, "a_fadres3"), 40, "SOL") + vbNewLine
            RAPOR = RAPOR & "----------------------------------------- " + vbNewLine
            RAPOR = RAPOR & "Sipariş Mutfak : " & NULA(TD, 0, "Mutfak_Adi") + vbNewLine
            RAPOR = RAPOR & "Sipariş Masa No: " & Masa_No + vbNewLine
            RAPOR = RAPOR & "Adisyon No     : " & Ads_Id & vbNewLine
            RAPOR = RAPOR & "Tarih          : " & Now.ToShortDateString + vbNewLine
            RAPOR = RAPOR & "Saat           : " & Now.ToLongTimeString + vbNewLine
            RAPOR = RAPOR & "Garson         : " & KUL.ADI + vbNewLine
            RAPOR = RAPOR & "PDA            : " + vbNewLine
            RAPOR = RAPOR & "------------------------------ -------- " + vbNewLine
            RAPOR = RAPOR & "Ürün                           Adt X Por" + vbNewLine
            RAPOR = RAPOR & "------------------------------ -------- " + vbNewLine

            ' Each item row is 30 (name) + 1 (space) + 3 (quantity) + 1 ("X") + 4 (portion) = 39
            ' characters, inside the 40-wide dividers.
            For SAD = 0 To TD.Rows.Count - 1
                RAPOR = RAPOR & Yasla(NULA(TD, SAD, "a_adi"), 30, "SOL") + " "
                RAPOR = RAPOR & Yasla(NULA(TD, SAD, "a_adet"), 3, "SOL")
                RAPOR = RAPOR & "X"
                RAPOR = RAPOR & Yasla(NULA(TD, SAD, "a_porsiyon"), 4, "SAG") + vbNewLine

                ' A note row is added only when the note is non-blank after Trim; its width is 35
                ' plus "( " and " )", giving 39.
                If Trim(NULA(TD, SAD, "a_not")) <> "" Then
                    EKRAP = ""
                    EKRAP = "( " & Yasla(NULA(TD, SAD, "a_not"), 35, "SOL") & " )"
                    RAPOR = RAPOR & EKRAP + vbNewLine
                End If
            Next
            RAPOR = RAPOR & "------------------------------ -------- " + vbNewLine

            ' Appends ten empty lines after the closing divider.
            For I = 1 To 10
                RAPOR = RAPOR + vbNewLine
            Next

            ' The Chr(PRNcm0) & PRNcm1 sequence is added only when PRNcm0 is non-zero.
            If PRNcm0 <> 0 Then
                RAPOR = RAPOR + Chr(PRNcm0) & PRNcm1 + vbNewLine
            End If
            ' TURK runs on the finished text, including any appended printer sequence, before it
            ' is stored.
            RAPOR = TURK(RAPOR, 0)

            ' Date and time parts are concatenated without zero padding, so the key does not sort
            ' chronologically; sifre_uret(8) is appended after the seconds.
            A_ID = "" : A_ID = KUL.KOD & "-" & Now.Year & "-" & Now.Month & "-" & Now.Day & " " & Now.Hour & ":" & Now.Minute & ":" & Now.Second & ":" & sifre_uret(8)


            'Masa Bilgileri 
            'SÜBE İÇİN GEREKLİDİR 
            EK = "SELECT a_id, a_kod, a_adi, a_sube "
            EK = EK & " FROM " & KUL.tfrm & "men_masa"
            EK = EK & " WHERE(a_id = " & Masa_Id & ")"
            ' TC now holds the table row, so its a_sube column can pick the branch for the queued
            ' row.
            TC = SQL_TABLO(EK, "VERI", False, False, False)

            'SİPARİŞİ YOLLA 
            'MUTFAĞA GİDECEK SİPARİŞ İÇİN MASANIN BULUNDUĞU YER BULUNUR 
            EK = ""
            EK = "INSERT INTO " & KUL.tfrm & "men_pserver (a_id, a_tur, a_pda, a_user, a_tarih, a_saat, a_komut, a_veri, a_durum, a_sube, a_masa)"
            EK = EK & " VALUES "
            EK = EK & " ( "
            ' Doubling single quotes keeps embedded text from ending the SQL string literal; the
            ' numeric IDs are concatenated unquoted.
            EK = EK & " '" & Replace(A_ID, "'", "''") & "', "
            EK = EK & " 'SİPARİŞ', "
            EK = EK & " '" & Replace(NULA(TD, 0, "a_pda"), "'", "''") & "', "
            EK = EK & "  " & NULN(TD, 0, "Garson_Id") & " , "
            EK = EK & " '" & TTAR.TR2UK(TTAR.TARIH) & "', "
            EK = EK & " '" & TTAR.TR2UK(TTAR.TARIH) & " " & TTAR.SAAT & "', "
            EK = EK & " '" & Replace(J, "'", "''") & "', "
            EK = EK & " '" & Replace(RAPOR, "'", "''") & "', "
            EK = EK & " 'H', "
            ' The table's own branch takes precedence; the item's a_subeid is used only when the
            ' table's a_sube is 0.
            If NULN(TC, 0, "a_sube") <> 0 Then
                EK = EK & "  " & NULN(TC, 0, "a_sube") & " , "
            Else
                'eğer masa_subeid = no ise 
                EK = EK & "  " & NULN(TD, 0, "a_subeid") & " , "
            End If
            EK = EK & "  " & Masa_Id & " "
            EK = EK & " ) "
            ' One men_pserver row is inserted per kitchen, with status 'H'.
            SQL_KOS(EK, False)
        Next

        ' The star is cleared for every line of the table and bill, not per kitchen, so this must
        ' stay after the loop; otherwise later kitchens would find no starred lines.
        EK = ""
        EK = "UPDATE " & KUL.tfrm & "men_adisyon"
        EK = EK & " SET "
        EK = EK & " a_yildiz = ''"
        EK = EK & " WHERE (a_mid = " & Masa_Id & ")"
        EK = EK & " AND (a_master_id = " & Ads_Id & ")"
        SQL_KOS(EK, False)

    End Sub

End Module
