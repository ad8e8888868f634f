' Closes an open ticket's payment and posts the stock effects of production. Button4 and Button5
' run the same closing sequence, but pass different status texts ("Kapalı" or "Açık"), and Button5
' first requires the user's a_acikhesap permission. Each handler validates, optionally prints and
' clears a_yildiz for table MAID, then calls uretim_emri, PUAN_DUZELT when PUAN is set, EVRAK_EKLE
' and ADISYON_BITIR in that order. TextBox23_LostFocus and Button11 check instalment counts and
' spent points, and the combo handlers keep each combo paired with its _1 twin. STOK_ISLE posts a
' type 52 consumption voucher from a recipe and a type 51 entry voucher for the output.
Imports eyaz.eyazdll4
Imports eyaz.eyazdll4.TTAR

Partial Public Class tahsilat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Closes the ticket as "Kapalı". Every guard below exits before anything is written, so a
    ''' failed check leaves the database untouched; only when all pass do the print, the flag reset
    ''' and the closing sequence run.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim SORGU As String = ""
        Dim DT1 As New DataTable
        Dim DT2 As New DataTable

        ' Demo limit on the number of stkhmas rows. The test is strictly greater than 10, so with
        ' 11 rows the close is refused, while exactly 10 rows still lets it go ahead.
        If demo_mod = True Then
            SORGU = ""
            SORGU = "SELECT COUNT(a_gc) AS adet  FROM " & eyaz.eyazdll4.KUL.tper & "stkhmas"
            DT1 = eyaz.eyazdll4.SQL_TABLO(SORGU)
            If eyaz.eyazdll4.NULN(DT1, 0, "adet") > 10 Then
                eyaz.eyazdll4.MKUTU("Sistem Demo Modunda Çalışıyor 10 dan fazla kayıt eklenemez.", "T", "Demo")
                Exit Sub
            End If
        End If

        ' Instalment payments need a rate for the chosen bank and instalment count. Val reads only
        ' the leading number of each text, so a bank entry starting "3" queries a_bankaid 3 and a
        ' blank count queries a_taksay 0. Both a missing row and an empty a_oran stop the close.
        If ComboBox9.Text = "KREDİ KARTI TAKSİT" Then
            SORGU = ""
            SORGU = "Select a_oran"
            SORGU = SORGU & " FROM " & eyaz.eyazdll4.KUL.tfrm & "bankatakor"
            SORGU = SORGU & " WHERE (a_bankaid = " & Val(ComboBox3.Text) & ") AND (a_taksay = " & Val(TextBox23.Text) & ")"
            DT1 = eyaz.eyazdll4.SQL_TABLO(SORGU)
            If DT1.Rows.Count > 0 Then
                If eyaz.eyazdll4.NULA(DT1, 0, "a_oran") = "" Then
                    eyaz.eyazdll4.MKUTU("Girdiğiniz Taksit Sayısının Oranı Tanıtılmamış!!!Lütfen Oranı Tanıtınız.", "T", "Dikkat!!!")
                    TextBox23.Focus()
                    Exit Sub
                End If
            Else
                eyaz.eyazdll4.MKUTU("Girdiğiniz Taksit Sayısınız Oranı Tanıtılmamış!!!Taksit Sayısı veya Oranları Kontrol Ediniz", "T", "Dikkat!!!")
                TextBox23.Focus()
                Exit Sub
            End If
        End If

        ' CID 0 means no current account is selected, and the close cannot proceed without one.
        If CID = 0 Then
            eyaz.eyazdll4.MKUTU("Lütfen bir cari hesap seçiniz!!!", "T", "Dikkat")
            PictureBox3.Focus()
            Exit Sub
        End If

        ' When printing is ticked, the table row for MAID is read first so that its name and
        ' branch can be handed to Adisyon_Yazdir.
        If CheckBox1.Checked Then


            SORGU = ""
            SORGU = "SELECT a_id, a_kod, a_adi, a_sube "
            SORGU = SORGU & " FROM " & eyaz.eyazdll4.KUL.tfrm & "men_masa"
            SORGU = SORGU & " WHERE a_id = " & MAID & ""
            DT2 = eyaz.eyazdll4.SQL_TABLO(SORGU, "masa", False, False, False)

            Adisyon_Yazdir(Label8.Text, CID, NULA(DT2, 0, "a_adi"), MAID, FIS_NO, "P", NULN(DT2, 0, "a_sube"), 1)

            ' After printing, a_yildiz is blanked on every men_adisyon row of this table, since
            ' the WHERE filters on a_mid alone and not on the receipt number.
            SORGU = ""
            SORGU = "UPDATE " & eyaz.eyazdll4.KUL.tfrm & "men_adisyon"
            SORGU = SORGU & " SET "
            SORGU = SORGU & " a_yildiz = ''"
            SORGU = SORGU & " WHERE (a_mid = " & MAID & ")"

            eyaz.eyazdll4.SQL_KOS(SORGU, False)

        End If


        ' The closing steps run in a fixed order: production, the optional point correction,
        ' document creation with status "Kapalı", and ADISYON_BITIR last.
        uretim_emri()

        If PUAN = True Then
            PUAN_DUZELT("Kapalı")
        End If
        EVRAK_EKLE(1, "Kapalı")

        ADISYON_BITIR()

        ' SONUC is True only when DGV1 is left with no rows, and only then does the form hide
        ' itself; rows still in the grid keep it open with SONUC False.
        If DGV1.Rows.Count > 0 Then SONUC = False Else SONUC = True

        If DGV1.Rows.Count <= 0 Then Me.Visible = False
    End Sub

    ''' <summary>
    ''' Label46 decides what TextBox23 holds, either an instalment count or a point amount. An empty
    ''' box is ignored, so leaving the field blank raises no warning.
    ''' </summary>
    Private Sub TextBox23_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox23.LostFocus
        If TextBox23.Text = "" Then Exit Sub
        If Label46.Text = "Taksit Sayısı" Then


            Dim DT As DataTable
            Dim SORGU As String = ""
            SORGU = ""
            SORGU = "Select a_oran"
            SORGU = SORGU & " FROM " & eyaz.eyazdll4.KUL.tfrm & "bankatakor"
            SORGU = SORGU & " WHERE (a_bankaid = " & Val(ComboBox3.Text) & ") AND (a_taksay = " & Val(TextBox23.Text) & ")"
            DT = eyaz.eyazdll4.SQL_TABLO(SORGU)

            ' Unlike the save path, a failed rate check here also clears the entered count, so the
            ' user has to type it again.
            If DT.Rows.Count > 0 Then

                If eyaz.eyazdll4.NULA(DT, 0, "a_oran") = "" Then
                    eyaz.eyazdll4.MKUTU("Girdiğiniz Taksit Sayısınız Oranı Tanıtılmamış!!!Lütfen Oranı Tanıtınız.", "T", "Dikkat!!!")
                    TextBox23.Text = ""
                    TextBox23.Focus()
                    Exit Sub
                End If

            Else
                eyaz.eyazdll4.MKUTU("Girdiğiniz Taksit Sayısınız Oranı Tanıtılmamış!!!Taksit Sayısı veya Oranları Kontrol Ediniz", "T", "Dikkat!!!")
                TextBox23.Text = ""
                TextBox23.Focus()
                Exit Sub
            End If
        End If

        ' Points to spend must be positive, within the balance shown in Label57, and no larger
        ' than the purchase total held in Label8.Tag.
        If Label46.Text = "Harcanan Puan YTL" Then


            If Val(TextBox23.Text) > Val(Label57.Text) Then
                eyaz.eyazdll4.MKUTU("Harcanak Puan toplam puandan büyük olamaz.", "T", "Dikkat")
                TextBox23.Focus()
                Exit Sub
            End If

            If Val(TextBox23.Text) = 0 Then
                eyaz.eyazdll4.MKUTU("Harcanacak Puan YTL girilmemiş lütfen giriş yapınız.", "T", "Dikkat!!")
                TextBox23.Focus()
                Exit Sub
            End If

            If Val(TextBox23.Text) > Val(Label8.Tag) Then
                eyaz.eyazdll4.MKUTU("Harcanacak Puan YTL Alış veriş tutarından büyük olamaz.", "T", "Dikkat!!")
                TextBox23.Focus()
                Exit Sub
            End If


            ' The remainder to be paid another way goes to TextBox25; for example, with Label8.Tag
            ' at 100 and 30 points entered it shows 70.
            TextBox25.Text = Val(Label8.Tag) - Val(TextBox23.Text)


        End If

    End Sub

    ''' <summary>
    ''' Confirms the payment panel: each instalment choice needs a count, both payment types cannot
    ''' be points, and a point payment is checked again. GroupBox4 is hidden only when every check
    ''' passes.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click

        If ComboBox9.Text = "KREDİ KARTI TAKSİT" Then

            If TextBox23.Text = "" Then
                eyaz.eyazdll4.MKUTU("Taksitli Seçim Yapılmış.Lütfen Taksit Sayısı Giriniz", "T", "Dikkat")
                TextBox23.Focus()
                Exit Sub
            End If

        End If
        If ComboBox15.Text = "KREDİ KARTI TAKSİT" Then
            If TextBox27.Text = "" Then
                eyaz.eyazdll4.MKUTU("Taksitli Seçim Yapılmış.Lütfen Taksit Sayısı Giriniz", "T", "Dikkat!")
                TextBox27.Focus()
                Exit Sub
            End If
        End If

        If ComboBox9.Text = "PUAN İLE ÖDEME" And ComboBox15.Text = "PUAN İLE ÖDEME" Then
            eyaz.eyazdll4.MKUTU("Ödeme türü puan ile ödeme seçilmiş ise kalan tutar için puan ile ödeme seçilemez.", "T", "Dikkat")
            ComboBox15.Focus()
            Exit Sub
        End If

        ' These checks repeat those of TextBox23_LostFocus, so a value typed without leaving the
        ' box is still checked before the panel closes. Here the purchase-total bound is read from
        ' Label5.Text.
        If ComboBox9.Text = "PUAN İLE ÖDEME" Then
            If Val(TextBox23.Text) > Val(Label57.Text) Then
                eyaz.eyazdll4.MKUTU("Harcanak Puan toplam puandan büyük olamaz.", "T", "Dikkat")
                TextBox23.Focus()
                Exit Sub
            End If

            If Val(TextBox23.Text) = 0 Then
                eyaz.eyazdll4.MKUTU("Harcanacak Puan YTL girilmemiş lütfen giriş yapınız.", "T", "Dikkat")
                TextBox23.Focus()
                Exit Sub
            End If

            If Val(TextBox23.Text) > Val(Label5.Text) Then
                eyaz.eyazdll4.MKUTU("Harcanacak Puan YTL Alış veriş tutarından büyük olamaz.", "T", "Dikkat")
                TextBox23.Focus()
                Exit Sub
            End If

        End If

        GroupBox4.Visible = False

    End Sub

    ''' <summary>
    ''' ComboBox15_1 is kept on the same index as ComboBox15, so both lists must hold their items in
    ''' the same order.
    ''' </summary>
    Private Sub ComboBox15_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox15.SelectedIndexChanged
        ComboBox15_1.SelectedIndex = ComboBox15.SelectedIndex

        ' NAKİT refills the list through kasa_doldur and any other type through banka_doldur. The
        ' list is refilled before KUL.ID_KASA or KUL.ID_BANKA is put into ComboBox16, and
        ' ComboBox16's index is then taken from ComboBox16_1.
        If ComboBox15.Text = "NAKİT" Then
            Label69.Text = "Kasa"
            kasa_doldur()
            ComboBox16.Text = KUL.ID_KASA
            ComboBox16.SelectedIndex = ComboBox16_1.SelectedIndex
        Else
            Label69.Text = "Banka"
            banka_doldur()
            ComboBox16.Text = KUL.ID_BANKA
            ComboBox16.SelectedIndex = ComboBox16_1.SelectedIndex
        End If

        ' The second count box is shown only for instalment payments and is emptied when hidden,
        ' so no earlier count remains in it.
        If ComboBox15.Text = "KREDİ KARTI TAKSİT" Then
            Label70.Visible = True
            TextBox27.Visible = True
        Else
            Label70.Visible = False
            TextBox27.Text = ""
            TextBox27.Visible = False
        End If


        ' Points cannot pay the remaining amount, so choosing that option switches the selection
        ' back to NAKİT.
        If ComboBox15.Text = "PUAN İLE ÖDEME" Then

            ComboBox15.Text = "NAKİT"


        End If
    End Sub

    ''' <summary>
    ''' Keeps ComboBox16_1 on the same index as ComboBox16, the same pairing that ComboBox15 uses.
    ''' </summary>
    Private Sub ComboBox16_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox16.SelectedIndexChanged
        ComboBox16_1.SelectedIndex = ComboBox16.SelectedIndex
    End Sub

    ''' <summary>
    ''' Closes the ticket as "Açık". It runs the same sequence as Button4, but it is gated by a
    ''' permission check and skips the instalment rate check.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim SORGU As String = ""
        Dim DT1 As New DataTable
        Dim DT2 As New DataTable

        SORGU = "SELECT a_userid, a_acikhesap"
        SORGU = SORGU & " FROM " & eyaz.eyazdll4.KUL.tfrm & "men_yetki_user"
        SORGU = SORGU & " WHERE(a_userid = " & Val(KUL.KOD) & ")"
        DT1 = SQL_TABLO(SORGU, "T", False, False, False)

        ' Only the exact text "Evet" in a_acikhesap for the user Val(KUL.KOD) allows the close;
        ' any other value refuses it.
        If NULA(DT1, 0, "a_acikhesap") <> "Evet" Then
            MKUTU("Açık Hesap Kapatma Yetkiniz Yok.", "T", "Uyarı")
        Else
            ' The demo and account guards match Button4's and are checked only after the
            ' permission is granted.
            If demo_mod = True Then
                SORGU = ""
                SORGU = "SELECT COUNT(a_gc) AS adet  FROM " & eyaz.eyazdll4.KUL.tper & "stkhmas"
                DT1 = eyaz.eyazdll4.SQL_TABLO(SORGU)
                If eyaz.eyazdll4.NULN(DT1, 0, "adet") > 10 Then
                    eyaz.eyazdll4.MKUTU("Sistem Demo Modunda Çalışıyor 10 dan fazla kayıt eklenemez.", "T", "Demo")
                    Exit Sub
                End If
            End If

            If CID = 0 Then
                eyaz.eyazdll4.MKUTU("Lütfen bir cari hesap seçiniz!!!", "T", "Dikkat")
                PictureBox3.Focus()
                Exit Sub
            End If

            If CheckBox1.Checked Then


                SORGU = ""
                SORGU = "SELECT a_id, a_kod, a_adi, a_sube "
                SORGU = SORGU & " FROM " & eyaz.eyazdll4.KUL.tfrm & "men_masa"
                SORGU = SORGU & " WHERE a_id = " & MAID & ""
                DT2 = eyaz.eyazdll4.SQL_TABLO(SORGU, "masa", False, False, False)

                Adisyon_Yazdir(Label8.Text, CID, NULA(DT2, 0, "a_adi"), MAID, FIS_NO, "P", NULN(DT2, 0, "a_sube"), 1)

                SORGU = ""
                SORGU = "UPDATE " & eyaz.eyazdll4.KUL.tfrm & "men_adisyon"
                SORGU = SORGU & " SET "
                SORGU = SORGU & " a_yildiz = ''"
                SORGU = SORGU & " WHERE (a_mid = " & MAID & ")"

                eyaz.eyazdll4.SQL_KOS(SORGU, False)

            End If


            uretim_emri()

            If PUAN = True Then
                PUAN_DUZELT("Açık")
            End If
            EVRAK_EKLE(1, "Açık")

            ADISYON_BITIR()

            If DGV1.Rows.Count > 0 Then SONUC = False Else SONUC = True

            If DGV1.Rows.Count <= 0 Then Me.Visible = False

        End If

    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        GroupBox5.Visible = False
    End Sub

    ''' <summary>
    ''' Gives GroupBox5 a fixed size and position before showing it; Button12 hides it again.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        GroupBox5.Height = 132
        GroupBox5.Width = 274
        GroupBox5.Top = 0
        GroupBox5.Left = 447
        GroupBox5.Visible = True
        Button13.Visible = True
    End Sub


    ''' <summary>
    ''' UC_52 and UG_51 hand back the numbers of the consumption and entry vouchers. UMik scales
    ''' every recipe quantity, and DEPO is written as the store on every header and line.
    ''' </summary>
    Public Sub STOK_ISLE(ByRef UG_51 As Int64, ByRef UC_52 As Int64, ByVal DEPO As Int64, ByVal Akod As String, ByVal UMik As Double)
        Dim DT1 As New DataTable
        Dim sorgu As String
        Dim T_Gir As Double = 0
        ' The consumption number is taken before the insert, so the caller receives it even when
        ' the header insert fails. UG_51 is set only further down, after this insert succeeds.
        UC_52 = eyaz.eyazdll4.TSAY.MAX_FIS_SC(52, 1)
        Dim ifno As Int64 = UC_52
        sorgu = ""
        sorgu = "INSERT INTO " & eyaz.eyazdll4.KUL.tper & "stkhmas"
        sorgu = sorgu & " (a_gc, a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin) "
        sorgu = sorgu & " Select "
        sorgu = sorgu & " 'C' as a_gc,"
        sorgu = sorgu & " " & 52 & " as a_tur,"
        sorgu = sorgu & " " & ifno & " as a_id,"
        sorgu = sorgu & " '" & "UCF-" & ifno & "' as a_kod,"
        sorgu = sorgu & " '" & "UCF-" & ifno & "' as a_bno,"
        sorgu = sorgu & " 'Üretim İçin Mal Sarfiyatı' as a_ack,"
        sorgu = sorgu & " '" & TR2UK(TARIH()) & "' as a_tarih,"
        sorgu = sorgu & " '' as a_cari_id,"
        sorgu = sorgu & " " & DEPO & " as a_ambar_id,"
        sorgu = sorgu & " 0 as a_isktop,"
        sorgu = sorgu & " 0 as a_kdvtop,"
        sorgu = sorgu & " 0 as a_tuttop,"
        sorgu = sorgu & " " & Val(KUL.KOD) & " as a_cuser,"
        sorgu = sorgu & " '" & TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
        sorgu = sorgu & " '" & Date.Now.ToShortTimeString & "' as a_ctime,"
        sorgu = sorgu & " " & Val(KUL.KOD) & " as a_muser,"
        sorgu = sorgu & " '" & TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
        sorgu = sorgu & " '" & Date.Now.ToShortTimeString & "' as a_mtime,"
        sorgu = sorgu & " 0 as a_bloke,"
        sorgu = sorgu & " 0 as a_kesin;"

        ' Nothing else is written unless the consumption header went in, so no lines or entry
        ' voucher can exist without it.
        If SQL_KOS(sorgu) = True Then

            sorgu = ""
            ' Reads the recipe of Akod: uagacmas headers joined to their uagacdet lines on a_tur
            ' and a_id, giving one row per ingredient.
            sorgu = "SELECT " & KUL.tper & "uagacmas.a_tur, " & KUL.tper & "uagacmas.a_id, " & KUL.tper & "uagacmas.a_kod, " & KUL.tper & "uagacmas.a_sipadi, " & KUL.tper & "uagacmas.a_adet, " & KUL.tper & "uagacmas.a_cari_id, "
            sorgu = sorgu & " " & KUL.tper & "uagacdet.a_stok_id , " & KUL.tper & "uagacdet.a_mik, " & KUL.tper & "uagacdet.a_brmfiy"
            sorgu = sorgu & " FROM " & KUL.tper & "uagacmas INNER JOIN"
            sorgu = sorgu & " " & KUL.tper & "uagacdet ON " & KUL.tper & "uagacmas.a_tur = " & KUL.tper & "uagacdet.a_tur AND "
            sorgu = sorgu & " " & KUL.tper & "uagacmas.a_id = " & KUL.tper & "uagacdet.a_id"
            ' Single quotes in Akod are doubled so that the SQL literal stays intact.
            sorgu = sorgu & " WHERE     (" & KUL.tper & "uagacmas.a_kod = '" & Replace(Akod, "'", "''") & "')"
            DT1 = eyaz.eyazdll4.SQL_TABLO(sorgu)
            ' T_Gir sums quantity times unit price over all ingredients. Lines of 2 at 5 and 1 at
            ' 4 with UMik 3 give 2*3*5 + 1*3*4 = 42. The sum grows even when a line insert fails.
            T_Gir = 0
            For i As Integer = 0 To DT1.Rows.Count - 1
                T_Gir = T_Gir + (eyaz.eyazdll4.NULD(DT1, i, "a_mik") * UMik * NULD(DT1, i, "a_brmfiy"))

                sorgu = ""
                sorgu = "INSERT INTO " & eyaz.eyazdll4.KUL.tper & "stkhdet"
                sorgu = sorgu & " (a_gc, a_tur, a_id, a_sira, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_ack, a_bloke, a_kesin) "
                sorgu = sorgu & " Select "
                sorgu = sorgu & " 'C' as a_gc,"
                sorgu = sorgu & " " & 52 & " as a_tur,"
                sorgu = sorgu & " " & ifno & " as a_id,"
                ' Consumption lines are numbered from 0 by the loop index.
                sorgu = sorgu & " " & i & " as a_sira,"
                sorgu = sorgu & " '" & TR2UK(TARIH()) & "' as a_tarih,"
                sorgu = sorgu & " 0 as a_cari_id,"
                sorgu = sorgu & " " & eyaz.eyazdll4.NULN(DT1, i, "a_stok_id") & " as a_stok_id,"
                sorgu = sorgu & " " & DEPO & " as a_ambar_id,"
                sorgu = sorgu & " " & eyaz.eyazdll4.NULD(DT1, i, "a_mik") * UMik & " as a_mik,"
                sorgu = sorgu & " " & eyaz.eyazdll4.NULD(DT1, i, "a_brmfiy") & " as a_brmfiy,"
                sorgu = sorgu & " 0 as a_kdv,"
                sorgu = sorgu & " 0 as a_kdvtut,"
                sorgu = sorgu & " 0 as a_isk,"
                sorgu = sorgu & " 0 as a_isktut,"
                sorgu = sorgu & " " & NULD(DT1, i, "a_mik") * UMik * NULD(DT1, i, "a_brmfiy") & " as a_tutar,"
                sorgu = sorgu & " '' as a_ack,"
                sorgu = sorgu & " 0 as a_bloke,"
                sorgu = sorgu & " 0 as a_kesin;"

                ' The BG calls take the same scaled quantity with "C+", and they run only after a
                ' successful line insert.
                If SQL_KOS(sorgu) = True Then
                    BG.stok_miktar(eyaz.eyazdll4.NULN(DT1, i, "a_stok_id"), eyaz.eyazdll4.NULD(DT1, i, "a_mik") * UMik, "C+")
                    BG.depo_stok_miktar(DEPO, eyaz.eyazdll4.NULN(DT1, i, "a_stok_id"), eyaz.eyazdll4.NULD(DT1, i, "a_mik") * UMik, "C+")
                End If
            Next

            ' The header was inserted with a_tuttop 0 because the total is known only after the
            ' loop; this update writes T_Gir into it.
            sorgu = "UPDATE " & eyaz.eyazdll4.KUL.tper & "stkhmas"
            sorgu = sorgu & " SET "
            sorgu = sorgu & " a_tuttop = " & T_Gir & " "
            sorgu = sorgu & " WHERE "
            sorgu = sorgu & " a_tur = 52 AND "
            sorgu = sorgu & " a_id  = " & ifno & " "

            If SQL_KOS(sorgu) = True Then
            End If

            ' The entry voucher gets its own type 51 number, and ifno is reused, so every
            ' statement below refers to that voucher.
            UG_51 = eyaz.eyazdll4.TSAY.MAX_FIS_SG(51, 1)
            ifno = UG_51
            sorgu = ""
            sorgu = "INSERT INTO " & eyaz.eyazdll4.KUL.tper & "stkhmas"
            sorgu = sorgu & " (a_gc, a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin) "
            sorgu = sorgu & " Select "
            sorgu = sorgu & " 'G' as a_gc,"
            sorgu = sorgu & " " & 51 & " as a_tur,"
            sorgu = sorgu & " " & ifno & " as a_id,"
            sorgu = sorgu & " '" & "UGF-" & ifno & "' as a_kod,"
            sorgu = sorgu & " '" & "UGF-" & ifno & "' as a_bno,"
            sorgu = sorgu & " 'Üretimden Giriş' as a_ack,"
            sorgu = sorgu & " '" & TR2UK(TARIH()) & "' as a_tarih,"
            sorgu = sorgu & " '' as a_cari_id,"
            sorgu = sorgu & " " & DEPO & " as a_ambar_id,"
            sorgu = sorgu & " 0 as a_isktop,"
            sorgu = sorgu & " 0 as a_kdvtop,"
            ' The entry header carries the same T_Gir, so the cost consumed equals the cost
            ' entered.
            sorgu = sorgu & " " & T_Gir & " as a_tuttop,"
            sorgu = sorgu & " " & Val(KUL.KOD) & " as a_cuser,"
            sorgu = sorgu & " '" & TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
            sorgu = sorgu & " '" & Date.Now.ToShortTimeString & "' as a_ctime,"
            sorgu = sorgu & " " & Val(KUL.KOD) & " as a_muser,"
            sorgu = sorgu & " '" & TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
            sorgu = sorgu & " '" & Date.Now.ToShortTimeString & "' as a_mtime,"
            sorgu = sorgu & " 0 as a_bloke,"
            sorgu = sorgu & " 0 as a_kesin;"
            If SQL_KOS(sorgu) = True Then

                sorgu = ""
                sorgu = "INSERT INTO " & eyaz.eyazdll4.KUL.tper & "stkhdet"
                sorgu = sorgu & " (a_gc, a_tur, a_id, a_sira, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_ack, a_bloke, a_kesin) "
                sorgu = sorgu & " Select "
                sorgu = sorgu & " 'G' as a_gc,"
                sorgu = sorgu & " " & 51 & " as a_tur,"
                sorgu = sorgu & " " & ifno & " as a_id,"
                ' There is a single output line, with a_sira 1. Its stock id comes from a_cari_id
                ' of the first recipe row, and its quantity is a_adet times UMik; for example,
                ' a_adet 4 with UMik 0.5 gives 2.
                sorgu = sorgu & " " & 1 & " as a_sira,"
                sorgu = sorgu & " '" & TR2UK(TARIH()) & "' as a_tarih,"
                sorgu = sorgu & " 0 as a_cari_id,"
                sorgu = sorgu & " " & eyaz.eyazdll4.NULN(DT1, 0, "a_cari_id") & " as a_stok_id,"
                sorgu = sorgu & " " & DEPO & " as a_ambar_id,"
                sorgu = sorgu & " " & NULD(DT1, 0, "a_adet") * UMik & " as a_mik,"
                ' Unit cost of the output is the consumption total spread over the produced
                ' quantity. For example, with T_Gir 6 and a_adet 2 with UMik 3, the 6 units cost 1
                ' each. A zero divisor gives 0.
                sorgu = sorgu & " " & IIf(eyaz.eyazdll4.NULD(DT1, 0, "a_adet") * UMik = 0, 0, T_Gir / (eyaz.eyazdll4.NULD(DT1, 0, "a_adet") * UMik)) & " as a_brmfiy,"
                sorgu = sorgu & " 0 as a_kdv,"
                sorgu = sorgu & " 0 as a_kdvtut,"
                sorgu = sorgu & " 0 as a_isk,"
                sorgu = sorgu & " 0 as a_isktut,"
                sorgu = sorgu & " " & T_Gir & " as a_tutar,"
                ' The line note is the text of TNsayi2.TextBox1, with single quotes doubled.
                sorgu = sorgu & " '" & Replace(TNsayi2.TextBox1.Text, "'", "''") & "' as a_ack,"
                sorgu = sorgu & " 0 as a_bloke,"
                sorgu = sorgu & " 0 as a_kesin;"

                ' As with consumption, the BG calls run only after a successful insert, here with
                ' "G+" and the produced quantity.
                If SQL_KOS(sorgu) = True Then
                    BG.stok_miktar(eyaz.eyazdll4.NULN(DT1, 0, "a_cari_id"), eyaz.eyazdll4.NULD(DT1, 0, "a_adet") * UMik, "G+")
                    BG.depo_stok_miktar(DEPO, eyaz.eyazdll4.NULN(DT1, 0, "a_cari_id"), eyaz.eyazdll4.NULD(DT1, 0, "a_adet") * UMik, "G+")
                End If


            End If

        End If


    End Sub

End Class
