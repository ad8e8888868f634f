' Builds a receipt (adisyon) printout for one table or order and queues it as a row in the
' men_pserver table, rather than sending it to a printer itself. Adisyon_Yazdir picks the receipt
' number and branch, reads the order lines and customer, and formats either a label command stream
' or plain thermal text depending on PRNADI. It then inserts the job and clears a_yildiz on that
' table's lines. The rest of the module generates random codes and barcodes from the current time,
' and looks up a_durum and a_kadet in POL_SIP_DET by barcode.
Imports eyaz.eyazdll4
Imports eyaz.eyazdll4.KUL
Imports eyaz.eyazdll4.TTAR
Partial Module Genel

    ''' <summary>
    ''' Tur decides where the receipt number and branch come from: "M" reads them from the men_masa
    ''' row, and "P" takes ADS_NO and Sbe as passed. For any other Tur both stay 0. The order lines
    ''' are always selected by Masa_Id, and xTutar is printed as given rather than summed from the
    ''' lines.
    ''' </summary>
    Sub Adisyon_Yazdir(ByVal xTutar As String, ByVal C_ID As Long, ByVal Masa As String, ByVal Masa_Id As Long, ByVal ADS_NO As Long, ByVal Tur As String, ByVal Sbe As Long, ByVal Ads_Id As Long)
        Dim Yaz As String = ""
        Dim Satır As String = ""
        Dim List_Sayac As Integer = 0
        Dim List_Max As Long = 30
        Dim SQL As String = ""
        Dim AC As New DataTable
        Dim AD As New DataTable
        Dim AM As New DataTable
        Dim AT As New DataTable
        Dim xAds_No As Long = 0
        Dim xFus_no As Long = 0
        Dim xSube As Long = 0
        ' Besides reading a_adsnosu and a_sube, this branch flags the table with a_adsbas = 1
        ' before any text is built, so the flag is set even if formatting or queueing later fails.
        If Tur = "M" Then
            SQL = ""
            SQL = "SELECT a_id, a_durum, a_adsnosu, a_sube"
            SQL = SQL + " FROM " & tfrm & "men_masa"
            SQL = SQL + " WHERE(a_id = " & Masa_Id & ")"
            AC = SQL_TABLO(SQL, "VERI", False)
            xAds_No = NULN(AC, 0, "a_adsnosu")
            xSube = NULN(AC, 0, "a_sube")

            'Adisyon Basım Olarak işareti
            SQL = ""
            SQL = "UPDATE " & tfrm & "men_masa"
            SQL += " SET "
            SQL += " a_adsbas = 1"
            SQL = SQL + " WHERE(a_id = " & Masa_Id & ")"
            SQL_KOS(SQL, False)
        End If
        If Tur = "P" Then
            xAds_No = ADS_NO
            xSube = Sbe
        End If
        ' An empty PRNADI falls into the label branch. A PRNADI matching neither branch leaves Yaz
        ' empty, and an empty job is still queued below.
        If PRNADI = "" Or PRNADI = "Barkod Yazıcı" Then
            SQL = ""
            ' The grouping includes a_not, so the same product entered with two different notes
            ' gives two rows with separately summed a_mik and a_tut. The thermal query below
            ' merges them.
            SQL = "SELECT A.a_mid, A.a_sid, S.a_adi, A.a_not, SUM(A.a_mik) AS a_mik, A.a_brf, SUM(A.a_tut) AS a_tut"
            SQL = SQL + " FROM " & tfrm & "men_adisyon AS A INNER JOIN"
            SQL = SQL + " " & tfrm & "stok AS S ON A.a_sid = S.a_id"
            SQL += " GROUP BY A.a_mid, A.a_sid, S.a_adi, A.a_not, A.a_brf"
            SQL = SQL + " HAVING(A.a_mid = " & Masa_Id & ")"
            AD = SQL_TABLO(SQL, "VERI", False)
            Yaz = ""
            Yaz += Chr(2) + "c0100" + vbCrLf
            Yaz += Chr(2) + "KI503" + vbCrLf
            Yaz += Chr(2) + "KW0197" + vbCrLf
            Yaz += Chr(2) + "KI70" + vbCrLf
            Yaz += Chr(2) + "V0" + vbCrLf
            Yaz += Chr(2) + "L" + vbCrLf
            Yaz += Chr(2) + "SE" + vbCrLf

            Yaz += "H16" + vbCrLf
            Yaz += "PC" + vbCrLf
            Yaz += "A2" + vbCrLf
            Yaz += "D11" + vbCrLf

            Yaz += "120012500100010Bilgilendirme Amaclidir. Mali Degeri Yoktur." + vbCrLf
            Yaz += "120012500300010Tutar : " & xTutar & vbCrLf
            Yaz += "120012500400010----------------------------------------------" + vbCrLf
            ' List_Max is a running value written as four zero-padded digits into each record
            ' after the fixed "1200125" prefix. Item rows start at 50, and each note row or item
            ' row adds 13.
            List_Max = 50
            For List_Sayac = 0 To AD.Rows.Count - 1
                If NULA(AD, List_Sayac, "a_not") <> "" Then
                    Satır = ""
                    ' A non-empty note is emitted as its own record, wrapped in parentheses and
                    ' padded to 40, ahead of the item row it belongs to.
                    Satır = "( " & Yasla(NULA(AD, List_Sayac, "a_not"), 40, "SOL") & " )"
                    Yaz += "1200125" & L2S(List_Max) & "0010" & Satır & vbCrLf
                    List_Max = List_Max + 13
                End If

                Satır = ""
                Satır = " "
                Satır = Satır & " " & Yasla(NULA(AD, List_Sayac, "a_adi"), 18, "SOL")
                Satır = Satır & " " & Yasla(NULA(AD, List_Sayac, "a_mik"), 5, "SAG")
                Satır = Satır & " " & Yasla(NULA(AD, List_Sayac, "a_brf"), 8, "SAG")
                Satır = Satır & " " & Yasla(NULA(AD, List_Sayac, "a_tut"), 10, "SAG")
                Yaz += "1200125" & L2S(List_Max) & "0010" & Satır & vbCrLf
                List_Max = List_Max + 13
            Next

            ' The separator, column headings, date, table and receipt number are emitted after the
            ' items with ever larger List_Max values. This is the reverse of the order the thermal
            ' branch writes the same fields.
            Satır = ""
            Satır = Yasla("--------------------", 20, "SOL")
            Satır = Satır & " " & Yasla("-----", 5, "SAG")
            Satır = Satır & " " & Yasla("--------", 8, "SAG")
            Satır = Satır & " " & Yasla("----------", 10, "SAG")
            Yaz += "1200125" & L2S(List_Max) & "0010" & Satır & vbCrLf
            List_Max = List_Max + 10

            Satır = ""
            Satır = Yasla("Urun Adi", 20, "SOL")
            Satır = Satır & " " & Yasla("Mik.", 5, "SAG")
            Satır = Satır & " " & Yasla("Br.Fiyat", 8, "SAG")
            Satır = Satır & " " & Yasla("Tutar", 10, "SAG")
            Yaz += "1200125" & L2S(List_Max) & "0010" & Satır & vbCrLf
            List_Max = List_Max + 20

            Yaz += "1200125" & L2S(List_Max) & "0010Tarih :" & TARIH() & "     Saat : " & SAAT() & vbCrLf
            List_Max = List_Max + 20

            Yaz += "1200125" & L2S(List_Max) & "0010" & Yasla("Masa Nosu: " & Masa, 45, "SOL") & vbCrLf
            List_Max = List_Max + 30

            Yaz += "1200125" & L2S(List_Max) & "0010Adisyon Fisi   Nosu : " & CStr(xAds_No) & vbCrLf

            ' AC is reused here for the customer row of C_ID; its earlier men_masa data has
            ' already been copied into xAds_No and xSube. The address lines go out as a_fadres3,
            ' a_fadres2, a_fadres1, then name and phone, each 13 further on.
            SQL = ""
            SQL = "SELECT a_id, a_ftel, a_fistel1, a_fistel2, a_fgsm, a_fgsm2, a_kod, a_adi, a_fadres1, a_fadres2, a_fadres3 "
            SQL = SQL + " FROM " & tfrm & "cari"
            SQL = SQL + " WHERE  a_id = " & C_ID
            AC = SQL_TABLO(SQL, "cari", False)
            List_Max = List_Max + 13
            Yaz += "1200125" & L2S(List_Max) & "0010" & Yasla(NULA(AC, 0, "a_fadres3"), 45, "SOL") & vbCrLf
            List_Max = List_Max + 13
            Yaz += "1200125" & L2S(List_Max) & "0010" & Yasla(NULA(AC, 0, "a_fadres2"), 45, "SOL") & vbCrLf
            List_Max = List_Max + 13
            Yaz += "1200125" & L2S(List_Max) & "0010" & Yasla(NULA(AC, 0, "a_fadres1"), 45, "SOL") & vbCrLf
            List_Max = List_Max + 13
            Yaz += "1200125" & L2S(List_Max) & "0010" & Yasla(NULA(AC, 0, "a_adi"), 45, "SOL") & vbCrLf
            List_Max = List_Max + 13
            Yaz += "1200125" & L2S(List_Max) & "0010" & Yasla(NULA(AC, 0, "a_ftel"), 45, "SOL") & vbCrLf

            ' The final "." record sits 120 beyond the phone line. The three records after it
            ' close the command stream.
            List_Max = List_Max + 120
            Yaz += "1200125" & L2S(List_Max) & "0010." + vbCrLf

            Yaz += "^01" & vbCrLf
            Yaz += "Q0001" & vbCrLf
            Yaz += "E" & vbCrLf

        End If

        If PRNADI = "Termal Yazıcı" Then

            SQL = ""
            ' Without a_not in the grouping, all lines of one product at one unit price collapse
            ' into a single row. Notes are not printed on this layout.
            SQL = "SELECT A.a_mid, A.a_sid, S.a_adi, SUM(A.a_mik) AS a_mik, A.a_brf, SUM(A.a_tut) AS a_tut"
            SQL = SQL + " FROM " & tfrm & "men_adisyon AS A INNER JOIN"
            SQL = SQL + " " & tfrm & "stok AS S ON A.a_sid = S.a_id"
            SQL += " GROUP BY A.a_mid, A.a_sid, S.a_adi, A.a_brf"
            SQL = SQL + " HAVING(A.a_mid = " & Masa_Id & ")"
            AD = SQL_TABLO(SQL, "VERI", False)

            ' The men_tanim row with a_id = 1 supplies the centred header line (a_adsbas) and the
            ' five footer lines (a_adsson1 to a_adsson5).
            SQL = "SELECT a_id, a_veri1, a_veri2, a_veri3, a_veri4, a_yazici, a_esc1, a_esc2, a_zaman, a_bekle, a_adsbas, a_adsson1, a_adsson2, a_adsson3, a_adsson4, a_adsson5"
            SQL = SQL + " FROM " & tfrm & "men_tanim "
            SQL += " WHERE a_id = 1"
            AT = SQL_TABLO(SQL, "T", False)

            Yaz = ""
            SQL = ""
            SQL = "SELECT a_id, a_ftel, a_fistel1, a_fistel2, a_fgsm, a_fgsm2, a_kod, a_adi, a_fadres1, a_fadres2, a_fadres3 "
            SQL = SQL + " FROM " & tfrm & "cari"
            SQL = SQL + " WHERE  a_id = " & C_ID
            AC = SQL_TABLO(SQL, "cari", False)

            Yaz += Yasla(NULA(AT, 0, "a_adsbas"), 40, "ORT") + vbCrLf
            Yaz += Yasla(NULA(AC, 0, "a_ftel"), 40, "SOL") + vbCrLf
            Yaz += Yasla(NULA(AC, 0, "a_adi"), 40, "SOL") + vbCrLf
            Yaz += Yasla(NULA(AC, 0, "a_fadres1"), 40, "SOL") + vbCrLf
            Yaz += Yasla(NULA(AC, 0, "a_fadres2"), 40, "SOL") + vbCrLf
            Yaz += Yasla(NULA(AC, 0, "a_fadres3"), 40, "SOL") + vbCrLf

            Yaz += "Personel Adı        : " & KUL.ADI + vbCrLf
            Yaz += "Adisyon Fisi   Nosu : " & CStr(xAds_No) + vbCrLf
            Yaz += Yasla("Masa Nosu: " & Masa, 40, "SOL") + vbCrLf
            Yaz += "Tarih :" & TARIH() & "     Saat : " & SAAT() + vbCrLf

            ' The columns are 17/5/6/10 wide here, narrower than the label layout's 20/5/8/10. The
            ' item rows below use 15 for the name, plus two leading spaces, so they line up under
            ' these headings.
            Satır = ""
            Satır = Yasla("Urun Adi", 17, "SOL")
            Satır = Satır & " " & Yasla("Mik.", 5, "SAG")
            Satır = Satır & " " & Yasla("Br.Fiyat", 6, "SAG")
            Satır = Satır & " " & Yasla("Tutar", 10, "SAG")
            Yaz += Satır + vbCrLf

            Satır = ""
            Satır = Yasla("--------------------", 17, "SOL")
            Satır = Satır & " " & Yasla("-----", 5, "SAG")
            Satır = Satır & " " & Yasla("--------", 6, "SAG")
            Satır = Satır & " " & Yasla("----------", 10, "SAG")
            Yaz += Satır + vbCrLf

            For List_Sayac = 0 To AD.Rows.Count - 1
                Satır = ""
                Satır = Satır & " "
                Satır = Satır & " " & Yasla(NULA(AD, List_Sayac, "a_adi"), 15, "SOL")
                Satır = Satır & " " & Yasla(NULA(AD, List_Sayac, "a_mik"), 5, "SAG")
                Satır = Satır & " " & Yasla(NULA(AD, List_Sayac, "a_brf"), 6, "SAG")
                Satır = Satır & " " & Yasla(NULA(AD, List_Sayac, "a_tut"), 10, "SAG")
                Yaz += Satır + vbCrLf
            Next

            Yaz = Yaz + "------------------------------ ---------- " + vbCrLf
            Yaz = Yaz + "                       Tutar : " & Yasla(Trim(Str(xTutar)), 10, "SAG") + vbCrLf
            Yaz = Yaz & "Bilgilendirme Amaclidir. Mali Degeri Yok." & vbCrLf
            Yaz += "------------------------------ ---------- " + vbCrLf
            Yaz += vbCrLf
            Yaz += Yasla(NULA(AT, 0, "a_adsson1"), 40, "SOL") + vbCrLf
            Yaz += Yasla(NULA(AT, 0, "a_adsson2"), 40, "SOL") + vbCrLf
            Yaz += Yasla(NULA(AT, 0, "a_adsson3"), 40, "SOL") + vbCrLf
            Yaz += Yasla(NULA(AT, 0, "a_adsson4"), 40, "SOL") + vbCrLf
            Yaz += Yasla(NULA(AT, 0, "a_adsson5"), 40, "SOL") + vbCrLf

            ' Four blank lines are appended after the footer. The extra command line follows only
            ' when PRNcm0 is non-zero, as the character Chr(PRNcm0) followed by PRNcm1.
            For List_Sayac = 1 To 4
                Yaz += vbCrLf
            Next

            If PRNcm0 <> 0 Then
                Yaz += Chr(PRNcm0) + PRNcm1 + vbCrLf
            End If

        End If

        ' The whole text passes through TURK once, after both branches, so every line of either
        ' layout is converted the same way before it is stored.
        Yaz = TURK(Yaz, 0)

        Dim PKOM As String = ""
        ' The job id joins the user code, the unpadded date and time parts, and an 8-character
        ' sifre_uret suffix. The suffix separates two jobs from the same user within the same
        ' second. For example, it might end in a value such as "B3K7M1D9".
        PKOM = KUL.KOD & "-" & Year(Now) & "-" & Month(Now) & "-" & DateAndTime.Day(Now) & " " & Hour(Now) & ":" & Minute(Now) & ":" & Second(Now) & ":" & sifre_uret(8)
        SQL = ""
        SQL = "INSERT INTO " & tfrm & "men_pserver (a_id, a_tur, a_pda, a_user, a_tarih, a_saat, a_komut, a_veri, a_durum, a_sube, a_masa)"
        SQL += " VALUES "
        SQL += " ( "
        ' Single quotes are doubled in PKOM and in Yaz so that the id and the formatted text can
        ' sit inside SQL string literals.
        SQL += " '" & Replace(PKOM, "'", "''") & "', "
        SQL += " 'ADİSYON', "
        SQL += " '', "
        SQL += "  " & Val(KUL.KOD) & " , "
        SQL += " '" & TR2UK(TARIH()) & "', "
        SQL += " '" & TR2UK(TARIH()) & " " & SAAT() & "', "

        SQL += " 'YAZ.BAT ', "
        SQL += " '" & Replace(Yaz, "'", "''") & "', "
        SQL += " 'H', "
        SQL += "  " & xSube & " , "
        SQL += "  " & Masa_Id & "  "
        SQL += " ) "
        ' The job is queued with a_durum 'H', the branch from xSube and the table id. After this
        ' the method only clears the a_yildiz marks.
        SQL_KOS(SQL, False)

        'Adisyon Yıldızları Siliniyor
        SQL = ""
        ' a_yildiz is cleared on every men_adisyon row of the table once the job has been queued,
        ' not only on rows that were printed.
        SQL = "UPDATE " & tfrm & "men_adisyon"
        SQL += " SET "
        SQL += " a_yildiz = ''"
        SQL = SQL + " WHERE (a_mid = " & Masa_Id & ")"
        SQL_KOS(SQL, False)

    End Sub
    ''' <summary>
    ''' Pads a number with leading zeros to at least four digits. Str adds a leading space for
    ''' positive values, and Trim removes it. For example, 50 gives "0050" and 1234 stays "1234". A
    ''' value of 10000 or more is returned unpadded at five or more digits.
    ''' </summary>
    Function L2S(ByVal D As Long) As String
        Dim xD As String = ""
        Dim xR As String = ""
        xD = Trim(Str(D))
        If Len(xD) < 4 Then
            xD = New String("0"c, 4 - Len(xD)) & xD
        End If
        xR = xD
        L2S = xR
    End Function
    ''' <summary>
    ''' The first character is a letter from Chr(65) to Chr(78), "A" to "N". After that, odd
    ''' positions get a digit from "1" to "9" and even positions get a letter from that same range.
    ''' For example, Boy = 4 gives a pattern like "C7K2". A Boy of 1 or less still returns one
    ''' letter. Randomize reseeds Rnd from the timer on every pass.
    ''' </summary>
    Public Function sifre_uret(ByVal Boy As Integer) As String
        Dim ss As String
        ss = Chr(Int(14 * Rnd() + 65))
        Dim i As Integer
        For i = 1 To Boy - 1
            Randomize()
            If (i Mod 2 = 1) Then
                ss = ss & Chr(Int(9 * Rnd() + 49))
            Else
                ss = ss & Chr(Int(14 * Rnd() + 65))
            End If
        Next
        sifre_uret = ss
    End Function

    ''' <summary>
    ''' Only the first matching row is read. An empty a_durum there is reported as "Beklemede", and
    ''' otherwise the stored text is returned unchanged.
    ''' </summary>
    Function Durum_Bul(ByVal Barkod As String) As String
        Dim SQL As String = ""
        Dim tDT As New DataTable
        SQL = ""
        SQL = "SELECT a_id, a_sira, a_barkod, a_durum"
        SQL = SQL & " FROM POL_SIP_DET"
        SQL = SQL & " WHERE (a_barkod = '" & Replace(Barkod, "'", "''") & "')"
        tDT = SQL_TABLO(SQL, "T", False)
        If NULA(tDT, 0, "a_durum") = "" Then
            Durum_Bul = "Beklemede"
        Else
            Durum_Bul = NULA(tDT, 0, "a_durum")
        End If
    End Function
    ''' <summary>
    ''' Returns a_kadet of the first POL_SIP_DET row with this barcode, as read through NULD.
    ''' </summary>
    Function Kesilen_Bul(ByVal Barkod As String) As Double
        Dim SQL As String = ""
        Dim tDT As New DataTable
        SQL = ""
        SQL = "SELECT a_id, a_sira, a_barkod, a_kadet "
        SQL = SQL & " FROM POL_SIP_DET"
        SQL = SQL & " WHERE (a_barkod = '" & Replace(Barkod, "'", "''") & "')"
        tDT = SQL_TABLO(SQL, "T", False)
        Kesilen_Bul = NULD(tDT, 0, "a_kadet")
    End Function
    ''' <summary>
    ''' The default code takes single characters and two-character pairs from the text of Now,
    ''' giving 13 characters. EAN13 and EAN14 start from this code. Any TIP value other than the
    ''' three cases returns it unchanged.
    ''' </summary>
    Function BARKOD_URET(ByVal TIP As String) As String
        Dim Sonraki_Sayi As Byte
        Dim ss As String
        Dim T_Kont As Long = 0
        Dim i As Integer = 0
        Sonraki_Sayi = 0
        BARKOD_URET = ""
        ss = CStr(Now)
        ss = Mid(ss, 7, 1) + Mid(ss, 9, 2) + Mid(ss, 4, 2) + Mid(ss, 1, 2) + Mid(ss, 12, 2) + Mid(ss, 15, 2) + Mid(ss, 19, 1) + Mid(ss, 18, 1)
        Select Case TIP

            Case "EAN8"
                ss = CStr(Now)
                ' EAN8 takes single characters at other positions of the time text, and the loop
                ' below uses the first seven.
                ss = Mid(ss, 10, 1) & Mid(ss, 5, 1) & Mid(ss, 2, 1) & Mid(ss, 12, 1) & Mid(ss, 15, 1) & Mid(ss, 18, 2)
                T_Kont = 0
                For i = 1 To 7
                    If i Mod 2 = 0 Then
                        T_Kont = T_Kont + Mid(ss, i, 1) * 1
                    Else
                        T_Kont = T_Kont + Mid(ss, i, 1) * 3
                    End If
                Next
                ' The check digit rounds T_Kont up to the next multiple of ten and subtracts. For
                ' example, T_Kont = 57 gives (5 + 1) * 10 - 57 = 3. When T_Kont = 60 the result is
                ' 10, which Mod 10 turns into 0.
                Sonraki_Sayi = (Val(Mid(T_Kont.ToString, 1, T_Kont.ToString.Length - 1)) + 1) * 10 - T_Kont
                Sonraki_Sayi = Sonraki_Sayi Mod 10
                ss = Mid(ss, 1, 7) & Sonraki_Sayi

            Case "EAN13"

                ' EAN13 weights even positions by 3 and does not reduce the result Mod 10. When
                ' T_Kont ends in 0, the digit is "10" and the code grows to 14 characters. In that
                ' case the loop waits one second, rebuilds the code from the new time and tries
                ' again, until a 13-character code results.
                Do
                    T_Kont = 0
                    For i = 1 To 12
                        If i Mod 2 = 0 Then
                            T_Kont = T_Kont + (Mid(ss, i, 1) * 3)
                        Else
                            T_Kont = T_Kont + (Mid(ss, i, 1) * 1)
                        End If
                    Next
                    Sonraki_Sayi = (Val(Mid(T_Kont.ToString, 1, T_Kont.ToString.Length - 1)) + 1) * 10 - T_Kont
                    ss = Mid(ss, 1, 12) & Sonraki_Sayi

                    If Len(ss) > 13 Then
                        System.Threading.Thread.Sleep(1000)
                        ss = CStr(Now)
                        ss = Mid(ss, 7, 1) + Mid(ss, 9, 2) + Mid(ss, 4, 2) + Mid(ss, 1, 2) + Mid(ss, 12, 2) + Mid(ss, 15, 2) + Mid(ss, 19, 1) + Mid(ss, 18, 1)
                    Else
                        Exit Do
                    End If
                Loop

            Case "EAN14"

                T_Kont = 0
                ' EAN14 uses all 13 characters of the default code, with odd positions weighted by
                ' 3. Mod 10 keeps the appended check digit to a single character.
                For i = 1 To 13
                    If i Mod 2 = 0 Then
                        T_Kont = T_Kont + Mid(ss, i, 1) * 1
                    Else
                        T_Kont = T_Kont + Mid(ss, i, 1) * 3
                    End If
                Next
                Sonraki_Sayi = (Val(Mid(T_Kont.ToString, 1, T_Kont.ToString.Length - 1)) + 1) * 10 - T_Kont
                Sonraki_Sayi = Sonraki_Sayi Mod 10
                ss = Mid(ss, 1, 13) & Sonraki_Sayi

        End Select
        BARKOD_URET = ss
    End Function
    ''' <summary>
    ''' The overload with no arguments takes characters 7-10, 4-5, 1-2, 12-13, 15-16 and 18-19 of
    ''' the current time's text. For a "dd.MM.yyyy HH:mm:ss" layout this gives yyyyMMddHHmmss. It
    ''' then appends four sifre_uret characters, 18 characters in all.
    ''' </summary>
    Public Function BARKOD_URET() As String
        Dim xy As String
        Dim ss As String
        xy = ""
        ss = ""
        xy = Now
        xy = Mid(xy, 7, 4) & Mid(xy, 4, 2) & Mid(xy, 1, 2) & Mid(xy, 12, 2) & Mid(xy, 15, 2) & Mid(xy, 18, 2)
        ss = sifre_uret(4)
        BARKOD_URET = xy & ss
        Return BARKOD_URET
    End Function

End Module
