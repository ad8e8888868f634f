' Partial form code that adds a line to the bill of the selected table. Button1_Click first checks
' the demo limit and the product, quantity, portion and table, and opens a bill through Adisyon_Ac
' when L_ANOSU holds none. It then takes one of three routes: a complimentary item checked against
' free menus already on the bill, an item of a selectable menu (adding the menu's own row first if
' needed), or a plain item with an optional note dialog. Each route numbers the new row one past
' the table's highest a_sira, inserts it into men_adisyon and then refreshes the bill through
' Masa_Adisyon. The ids travel in control Tags: SMASA.Tag for the table, Label10.Tag for the
' product, Label6.Tag for the branch, Label2.Tag for the price code and PAN_ADI.Tag for the menu.
Partial Public Class satisH
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every check below ends the handler with Exit Sub before anything is written, so a refused
    ''' line leaves the bill untouched apart from a bill that Adisyon_Ac may already have opened.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim SQL_KOMUT As String = ""
        Dim SQL_TABLO As New DataTable
        ' In demo mode the rows of the stkhmas table are counted first, and only a count above 10
        ' blocks the add: with 10 rows the add goes on, with 11 it stops.
        If Demo_mod = True Then
            SQL_KOMUT = ""
            SQL_KOMUT = "SELECT COUNT(a_gc) AS adet  FROM " & eyaz.eyazdll4.KUL.tper & "stkhmas"
            SQL_TABLO = eyaz.eyazdll4.SQL_TABLO(SQL_KOMUT)
            If eyaz.eyazdll4.NULN(SQL_TABLO, 0, "adet") > 10 Then
                eyaz.eyazdll4.MKUTU("Sistem Demo Modunda Çalışıyor 10 dan fazla kayıt eklenemez.", "T", "Demo")
                Exit Sub
            End If
        End If
        Dim p_sira As Long = 0
        Dim p_mutfak As Long = 0
        Dim SM_MIKTAR As Long = 0
        Dim p_grp_adi As String = ""
        Dim p_grp_mik As Double = 0
        Dim p_smenu_mik As Double = 0
        Dim pan_fiyat As Double = 0

        ' Label10.Tag carries the chosen product's id, and a value of 0 means no product is
        ' picked.
        If Val(Label10.Tag) = 0 Then
            eyaz.eyazdll4.MKUTU("Ürün Seçmeden Kayıt Eklenemez.", "T", "Uyarı")
            DGV2.Focus() : Exit Sub
        End If
        ' Val reads only the leading number and accepts only a period as the decimal mark, so
        ' "abc" gives 0 and is refused, while "2,5" is read as 2.
        If Val(Tb_Adet.Text) <= 0 Then
            eyaz.eyazdll4.MKUTU("Adet Hatalı ", "T", "Uyarı") : Tb_Adet.Focus() : Exit Sub
        End If
        If Val(Tb_Porsiyon.Text) <= 0 Then
            eyaz.eyazdll4.MKUTU("Porsiyon Hatalı ", "T", "Uyarı") : Tb_Porsiyon.Focus() : Exit Sub
        End If
        Dim P_Mutfak_Id As Integer = 0
        Dim P_Sube_Id As Integer = 0
        Dim P_Fiyat_Kodu As Integer = 0

        ' The branch id and price code taken here are written into a_subeid and a_cid of every row
        ' this handler inserts.
        P_Sube_Id = Val(Label6.Tag)
        P_Fiyat_Kodu = Val(Label2.Tag)
        Dim SacSIL As String = ComboBox1.Text
        Dim SacTIP As Integer = 0
        ' Maps the sale type to the a_satdurum code: Satış is 0, Bedelsiz is 1, İkram is 2, and
        ' any other text falls back to 0.
        Select Case SacSIL
            Case "Satış"
                SacTIP = 0
            Case "Bedelsiz"
                SacTIP = 1
            Case "İkram"
                SacTIP = 2
            Case Else
                SacTIP = 0
        End Select
        If Val(SMASA.Tag) = 0 Then
            eyaz.eyazdll4.MKUTU("Masa Seçmeden Kayıt Eklenemez.", "T", "Uyarı") : Exit Sub
        End If

        ' A bill number of 0 means the table has no open bill; Adisyon_Ac must run before the
        ' inserts, because each insert stores Val(L_ANOSU.Text) as a_master_id.
        If Val(L_ANOSU.Text) = 0 Then Adisyon_Ac()

        ' A complimentary item passes three checks in turn: the table's bill must hold a free
        ' menu, the product must belong to one of those menus, and the free quantity already given
        ' must stay below what those menus include.
        If ComboBox1.Text = "İkram" Then
            SQL_KOMUT = ""
            ' Rows of this table's bill whose item also appears in men_menu2mas are the free
            ' menus; with none the complimentary line is refused.
            SQL_KOMUT = "SELECT " & eyaz.eyazdll4.KUL.tfrm & "men_adisyon.a_mid, " & eyaz.eyazdll4.KUL.tfrm & "men_adisyon.a_sid, " & eyaz.eyazdll4.KUL.tfrm & "men_adisyon.a_mik, " & eyaz.eyazdll4.KUL.tfrm & "men_adisyon.a_brf"
            SQL_KOMUT += " FROM " & eyaz.eyazdll4.KUL.tfrm & "men_adisyon INNER JOIN"
            SQL_KOMUT += " " & eyaz.eyazdll4.KUL.tfrm & "men_menu2mas ON " & eyaz.eyazdll4.KUL.tfrm & "men_adisyon.a_sid = " & eyaz.eyazdll4.KUL.tfrm & "men_menu2mas.a_sid"
            SQL_KOMUT += " WHERE " & eyaz.eyazdll4.KUL.tfrm & "men_adisyon.a_mid = " & Val(SMASA.Tag) & ""
            SQL_TABLO = eyaz.eyazdll4.SQL_TABLO(SQL_KOMUT, "STOK", False, False, False)
            If SQL_TABLO.Rows.Count = 0 Then
                eyaz.eyazdll4.MKUTU("Adisyonda Serbest Menü ürünü olmadan ikram eklenemez.", "T", "Uyarı") : XGrid1.Focus() : Exit Sub
            End If
            ' Joining on to men_menu2det keeps only the menus on the bill whose contents include
            ' the chosen product.
            SQL_KOMUT = "SELECT " & eyaz.eyazdll4.KUL.tfrm & "men_adisyon.a_mid, " & eyaz.eyazdll4.KUL.tfrm & "men_adisyon.a_sid, " & eyaz.eyazdll4.KUL.tfrm & "men_adisyon.a_mik, " & eyaz.eyazdll4.KUL.tfrm & "men_adisyon.a_brf, " & eyaz.eyazdll4.KUL.tfrm & "men_menu2det.a_sid AS I_STOK"
            SQL_KOMUT += " FROM " & eyaz.eyazdll4.KUL.tfrm & "men_adisyon INNER JOIN"
            SQL_KOMUT += " " & eyaz.eyazdll4.KUL.tfrm & "men_menu2mas ON " & eyaz.eyazdll4.KUL.tfrm & "men_adisyon.a_sid = " & eyaz.eyazdll4.KUL.tfrm & "men_menu2mas.a_sid INNER JOIN"
            SQL_KOMUT += " " & eyaz.eyazdll4.KUL.tfrm & "men_menu2det ON " & eyaz.eyazdll4.KUL.tfrm & "men_menu2mas.a_id = " & eyaz.eyazdll4.KUL.tfrm & "men_menu2det.a_id"
            SQL_KOMUT += " WHERE (" & eyaz.eyazdll4.KUL.tfrm & "men_adisyon.a_mid = " & Val(SMASA.Tag) & ") AND (" & eyaz.eyazdll4.KUL.tfrm & "men_menu2det.a_sid = " & Val(Label10.Tag) & ")"
            SQL_TABLO = eyaz.eyazdll4.SQL_TABLO(SQL_KOMUT, "STOK", False, False, False)
            If SQL_TABLO.Rows.Count = 0 Then
                eyaz.eyazdll4.MKUTU("Seçilen Ürün Adisyonda olan Serbest Menüler İçinde Yok. İkram Edilemez.", "T", "Uyarı") : XGrid1.Focus() : Exit Sub
            End If
            ' The sum runs over every joined bill row, so a menu that sits on the bill twice
            ' counts its content twice: a menu holding 1 of the product, on two bill rows, gives
            ' an allowance of 2.
            SQL_KOMUT = "SELECT SUM(" & eyaz.eyazdll4.KUL.tfrm & "men_menu2det.a_mik) AS Adet"
            SQL_KOMUT += " FROM " & eyaz.eyazdll4.KUL.tfrm & "men_adisyon INNER JOIN"
            SQL_KOMUT += " " & eyaz.eyazdll4.KUL.tfrm & "men_menu2mas ON " & eyaz.eyazdll4.KUL.tfrm & "men_adisyon.a_sid = " & eyaz.eyazdll4.KUL.tfrm & "men_menu2mas.a_sid INNER JOIN"
            SQL_KOMUT += " " & eyaz.eyazdll4.KUL.tfrm & "men_menu2det ON " & eyaz.eyazdll4.KUL.tfrm & "men_menu2mas.a_id = " & eyaz.eyazdll4.KUL.tfrm & "men_menu2det.a_id"
            SQL_KOMUT += " WHERE (" & eyaz.eyazdll4.KUL.tfrm & "men_adisyon.a_mid = " & Val(SMASA.Tag) & ") AND (" & eyaz.eyazdll4.KUL.tfrm & "men_menu2det.a_sid = " & Val(Label10.Tag) & ")"
            SQL_TABLO = eyaz.eyazdll4.SQL_TABLO(SQL_KOMUT, "STOK", False, False, False)
            SM_MIKTAR = eyaz.eyazdll4.NULN(SQL_TABLO, 0, "Adet") 'Serbest Menude SM_MIKTAR kadar vardır

            ' Adds up a_mik of this product's zero-priced rows on the table's bill; once that
            ' reaches the allowance no further line is allowed, so with an allowance of 2 a third
            ' free unit is refused.
            SQL_KOMUT = "SELECT SUM(a_mik) AS Adet"
            SQL_KOMUT += " FROM " & eyaz.eyazdll4.KUL.tfrm & "men_adisyon"
            SQL_KOMUT += " WHERE (a_mid = " & Val(SMASA.Tag) & ") AND (a_sid = " & Val(Label10.Tag) & ") AND (a_brf = 0)"
            SQL_TABLO = eyaz.eyazdll4.SQL_TABLO(SQL_KOMUT, "STOK", False, False, False)
            If eyaz.eyazdll4.NULN(SQL_TABLO, 0, "Adet") >= SM_MIKTAR Then
                eyaz.eyazdll4.MKUTU("Ürün Yeteri Sayıda İkram Edilmiş. Daha fazla ikram edilemez.", "T", "Uyarı") : XGrid1.Focus() : Exit Sub
            End If
        End If

        ' For a selectable menu, PAN_ADI.Tag is the menu's own stock id; when the menu is not yet
        ' on the table's bill, a menu row and then the chosen item row are inserted, and otherwise
        ' only the item row, within its group's limit.
        If PAN_KOD.Text = "Seçimli Menüler" Then
            SQL_KOMUT = ""
            SQL_KOMUT = "SELECT a_mid, a_sid, a_mik "
            SQL_KOMUT += " FROM " & eyaz.eyazdll4.KUL.tfrm & "men_adisyon "
            SQL_KOMUT += " WHERE (a_mid = " & Val(SMASA.Tag) & ") AND (a_sid = " & Val(PAN_ADI.Tag) & ")"

            SQL_TABLO = eyaz.eyazdll4.SQL_TABLO(SQL_KOMUT, "V", False, False, False)
            If SQL_TABLO.Rows.Count = 0 Then
                SQL_KOMUT = ""
                ' The next line number is one above the table's highest a_sira, so rows keep their
                ' order of entry.
                SQL_KOMUT = "SELECT  MAX(a_sira) AS EB"
                SQL_KOMUT += " FROM " & eyaz.eyazdll4.KUL.tfrm & "men_adisyon"
                SQL_KOMUT += " WHERE(a_mid = " & Val(SMASA.Tag) & ")"

                SQL_TABLO = eyaz.eyazdll4.SQL_TABLO(SQL_KOMUT, "V", False, False, False)
                p_sira = eyaz.eyazdll4.NULN(SQL_TABLO, 0, "EB") + 1
                ' The menu's selling price is read from the stok table by id and becomes both its
                ' unit price and its total, since its quantity is 1.
                pan_fiyat = Val(eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "stok", "a_id", "a_sfiyat", Val(PAN_ADI.Tag)))

                ' The kitchens of both the menu and the item are looked up before the first
                ' insert, so a missing kitchen for either one stops the add before any row is
                ' written.
                P_Mutfak_Id = Genel.MUTFAK_BUL(Val(PAN_ADI.Tag), P_Sube_Id)
                If P_Mutfak_Id = 0 Then
                    eyaz.eyazdll4.MKUTU("Seçilen Ürünün " & Label6.Text & " Şubesinde hangi mutfakta üretileceği belli değil.", "T", "Uyarı")
                    Exit Sub
                End If
                If Genel.MUTFAK_BUL(Val(Label10.Tag), P_Sube_Id) = 0 Then
                    eyaz.eyazdll4.MKUTU("Seçilen Ürünün " & Label6.Text & " Şubesinde hangi mutfakta üretileceği belli değil.", "T", "Uyarı")
                    Exit Sub
                End If

                ' This is the menu row: quantity, portion and amount are all 1, it is marked with
                ' '*', its status is '0-Bekleyen', and it carries the menu price.
                SQL_KOMUT = ""
                SQL_KOMUT = "INSERT INTO " & eyaz.eyazdll4.KUL.tfrm & "men_adisyon"
                SQL_KOMUT += " (a_yildiz, a_mid, a_sira, a_sid, a_adet, a_porsiyon, a_mik, a_brf, a_tut, a_tarih, a_saat, a_userid, "
                SQL_KOMUT += " a_not, a_durum, a_yer, a_cid, a_subeid, a_mutfakid, a_satdurum, a_iskoran, a_isktutar, a_master_id)"
                SQL_KOMUT += " VALUES ("
                SQL_KOMUT += " '*', "
                SQL_KOMUT += " " & Val(SMASA.Tag) & ", "
                SQL_KOMUT += " " & p_sira & ", "
                SQL_KOMUT += " " & Val(PAN_ADI.Tag) & ", "
                SQL_KOMUT += " " & 1 & ", "
                SQL_KOMUT += " " & 1 & ", "
                SQL_KOMUT += " " & 1 & ", "
                SQL_KOMUT += " " & pan_fiyat & ", "
                SQL_KOMUT += " " & pan_fiyat & ", "
                ' The date comes from TTAR.TARIH converted by TR2UK, while the time is taken from
                ' the system clock.
                SQL_KOMUT += " '" & eyaz.eyazdll4.TTAR.TR2UK(eyaz.eyazdll4.TTAR.TARIH) & "', "
                SQL_KOMUT += " '" & Now.ToLongTimeString & "', "
                SQL_KOMUT += " " & Val(eyaz.eyazdll4.KUL.KOD) & ","
                ' Apostrophes in the note are doubled so the text stays inside its SQL string
                ' literal.
                SQL_KOMUT += " '" & Replace(TextBox2.Text, "'", "''") & "',"
                SQL_KOMUT += " '0-Bekleyen',"
                ' a_yer comes from the end of the form caption, whichever brand word starts it, so a
                ' caption ending in neither text leaves this insert one value short.
                If Me.Text.EndsWith("Paket Adisyon Modülü") Then SQL_KOMUT += " 'Paket Adisyon',"
                If Me.Text.EndsWith("Hızlı Adisyon Modülü") Then SQL_KOMUT += " 'Hızlı Adisyon',"
                SQL_KOMUT += " " & P_Fiyat_Kodu & ", "
                SQL_KOMUT += " " & P_Sube_Id & ", "
                SQL_KOMUT += " " & P_Mutfak_Id & " ,"
                SQL_KOMUT += " " & SacTIP & " ,"
                SQL_KOMUT += "  0 , "
                SQL_KOMUT += "  0 , "
                SQL_KOMUT += "  " & Val(L_ANOSU.Text) & "  "
                SQL_KOMUT += " )"
                eyaz.eyazdll4.SQL_KOS(SQL_KOMUT, False)

                ' The item is placed at the next line number after the menu row, so it is listed
                ' directly beneath the menu.
                P_Mutfak_Id = Genel.MUTFAK_BUL(Val(Label10.Tag), P_Sube_Id)
                If P_Mutfak_Id = 0 Then
                    eyaz.eyazdll4.MKUTU("Seçilen Ürünün " & Label6.Text & " Şubesinde hangi mutfakta üretileceği belli değil.", "T", "Uyarı")
                    Exit Sub
                End If
                p_sira += 1
                SQL_KOMUT = ""
                SQL_KOMUT = "INSERT INTO " & eyaz.eyazdll4.KUL.tfrm & "men_adisyon"
                SQL_KOMUT += " (a_yildiz, a_mid, a_sira, a_sid, a_adet, a_porsiyon, a_mik, a_brf, a_tut, a_tarih, a_saat, a_userid, "
                SQL_KOMUT += " a_not, a_durum, a_yer, a_cid, a_subeid, a_mutfakid, a_satdurum, a_iskoran, a_isktutar, a_master_id)"
                SQL_KOMUT += " VALUES ("
                SQL_KOMUT += " '*', "
                SQL_KOMUT += " " & Val(SMASA.Tag) & ", "
                SQL_KOMUT += " " & p_sira & ", "
                ' The item row uses the entered quantity and portion with a price and total of 0,
                ' so the charge rests on the menu row alone; a_mik is quantity × portion, for
                ' example 2 × 1.5 = 3.
                SQL_KOMUT += " " & Val(Label10.Tag) & ", "
                SQL_KOMUT += " " & Val(Tb_Adet.Text) & ", "
                SQL_KOMUT += " " & Val(Tb_Porsiyon.Text) & ", "
                SQL_KOMUT += " " & Val(Tb_Adet.Text) * Val(Tb_Porsiyon.Text) & ", "
                SQL_KOMUT += " " & 0 & ", "
                SQL_KOMUT += " " & 0 & ", "
                SQL_KOMUT += " '" & eyaz.eyazdll4.TTAR.TR2UK(eyaz.eyazdll4.TTAR.TARIH) & "', "
                SQL_KOMUT += " '" & Now.ToLongTimeString & "', "
                SQL_KOMUT += " " & Val(eyaz.eyazdll4.KUL.KOD) & ","
                SQL_KOMUT += " '" & Replace(TextBox2.Text, "'", "''") & "',"
                SQL_KOMUT += " '0-Bekleyen',"
                If Me.Text.EndsWith("Paket Adisyon Modülü") Then SQL_KOMUT += " 'Paket Adisyon',"
                If Me.Text.EndsWith("Hızlı Adisyon Modülü") Then SQL_KOMUT += " 'Hızlı Adisyon',"
                SQL_KOMUT += " " & P_Fiyat_Kodu & ", "
                SQL_KOMUT += " " & P_Sube_Id & ", "
                SQL_KOMUT += " " & P_Mutfak_Id & " ,"
                SQL_KOMUT += " " & SacTIP & " ,"
                SQL_KOMUT += "  0 , "
                SQL_KOMUT += "  0 , "
                SQL_KOMUT += "  " & Val(L_ANOSU.Text) & "  "
                SQL_KOMUT += " )"
                eyaz.eyazdll4.SQL_KOS(SQL_KOMUT, False)
            Else
                ' The menu is already on the bill, so the product's group inside this menu and
                ' that group's allowance (GMIK) are looked up.
                SQL_KOMUT = ""
                SQL_KOMUT = "SELECT " & eyaz.eyazdll4.KUL.tfrm & "men_smenugstok.a_gadi, " & eyaz.eyazdll4.KUL.tfrm & "men_smenugrp.a_mik AS GMIK, " & eyaz.eyazdll4.KUL.tfrm & "men_smenugstok.a_mik AS SMIK"
                SQL_KOMUT += " FROM " & eyaz.eyazdll4.KUL.tfrm & "men_smenugstok INNER JOIN"
                SQL_KOMUT += " " & eyaz.eyazdll4.KUL.tfrm & "men_smenugrp ON " & eyaz.eyazdll4.KUL.tfrm & "men_smenugstok.a_id = " & eyaz.eyazdll4.KUL.tfrm & "men_smenugrp.a_id AND " & eyaz.eyazdll4.KUL.tfrm & "men_smenugstok.a_gadi = " & eyaz.eyazdll4.KUL.tfrm & "men_smenugrp.a_gadi"
                SQL_KOMUT += " WHERE (" & eyaz.eyazdll4.KUL.tfrm & "men_smenugstok.a_id = " & Val(PAN_ADI.Tag) & ") AND (" & eyaz.eyazdll4.KUL.tfrm & "men_smenugstok.a_sid = " & Val(Label10.Tag) & ")"


                SQL_TABLO = eyaz.eyazdll4.SQL_TABLO(SQL_KOMUT, "V", False, False, False)
                ' Only the first returned row is used, so the group and allowance come from that
                ' row.
                p_grp_adi = eyaz.eyazdll4.NULA(SQL_TABLO, 0, "a_gadi")
                p_grp_mik = eyaz.eyazdll4.NULD(SQL_TABLO, 0, "GMIK")
                p_smenu_mik = eyaz.eyazdll4.NULD(SQL_TABLO, 0, "SMIK")
                SQL_KOMUT = "SELECT SUM(a_mik) AS adet"
                SQL_KOMUT += " FROM " & eyaz.eyazdll4.KUL.tfrm & "men_adisyon"
                SQL_KOMUT += " WHERE (a_mid = " & Val(SMASA.Tag) & ") AND (a_sid = " & Val(PAN_ADI.Tag) & ")"

                SQL_TABLO = eyaz.eyazdll4.SQL_TABLO(SQL_KOMUT, "V", False, False, False)
                ' The group allowance is multiplied by the menu quantity already on the bill: an
                ' allowance of 2 with a menu quantity of 3 gives 6, and a sum of 0 leaves the
                ' allowance as it is.
                If eyaz.eyazdll4.NULN(SQL_TABLO, 0, "adet") <> 0 Then
                    p_grp_mik *= eyaz.eyazdll4.NULN(SQL_TABLO, 0, "adet")
                End If

                SQL_KOMUT = ""
                ' SUM(1) counts rows, not quantities: each zero-priced row on this table's bill
                ' whose product belongs to the same group of this menu counts as one choice.
                SQL_KOMUT = "SELECT SUM(1) AS ADET"
                SQL_KOMUT += " FROM " & eyaz.eyazdll4.KUL.tfrm & "men_adisyon INNER JOIN"
                SQL_KOMUT += " " & eyaz.eyazdll4.KUL.tfrm & "men_smenugstok ON " & eyaz.eyazdll4.KUL.tfrm & "men_adisyon.a_sid = " & eyaz.eyazdll4.KUL.tfrm & "men_smenugstok.a_sid"
                SQL_KOMUT += " WHERE (" & eyaz.eyazdll4.KUL.tfrm & "men_adisyon.a_mid = " & Val(SMASA.Tag) & ") "
                SQL_KOMUT += " AND (" & eyaz.eyazdll4.KUL.tfrm & "men_adisyon.a_brf = 0) "
                SQL_KOMUT += " AND (" & eyaz.eyazdll4.KUL.tfrm & "men_smenugstok.a_id = " & Val(PAN_ADI.Tag) & ") "
                SQL_KOMUT += " AND (" & eyaz.eyazdll4.KUL.tfrm & "men_smenugstok.a_gadi = '" & Replace(p_grp_adi, "'", "''") & "')"

                SQL_TABLO = eyaz.eyazdll4.SQL_TABLO(SQL_KOMUT, "V", False, False, False)
                ' The check uses ">=" so the count must still be below the allowance: with an
                ' allowance of 6 and 6 rows already present, the new choice is refused.
                If eyaz.eyazdll4.NULD(SQL_TABLO, 0, "ADET") >= p_grp_mik Then
                    eyaz.eyazdll4.MKUTU(p_grp_adi & " grubu içinden " & p_grp_mik & " adet den fazla ürün seçilemez.", "T", "Uyarı")
                    XGrid1.Focus() : Exit Sub
                End If
                SQL_KOMUT = ""
                SQL_KOMUT = "SELECT  MAX(a_sira) AS EB"
                SQL_KOMUT += " FROM " & eyaz.eyazdll4.KUL.tfrm & "men_adisyon"
                SQL_KOMUT += " WHERE(a_mid = " & Val(SMASA.Tag) & ")"

                SQL_TABLO = eyaz.eyazdll4.SQL_TABLO(SQL_KOMUT, "V", False, False, False)
                p_sira = eyaz.eyazdll4.NULN(SQL_TABLO, 0, "EB") + 1
                ' Here only the item's kitchen matters, because the menu row already exists.
                P_Mutfak_Id = Genel.MUTFAK_BUL(Val(Label10.Tag), P_Sube_Id)
                If P_Mutfak_Id = 0 Then
                    eyaz.eyazdll4.MKUTU("Seçilen Ürünün " & Label6.Text & " Şubesinde hangi mutfakta üretileceği belli değil.", "T", "Uyarı")
                    Exit Sub
                End If
                ' Unlike a new menu, a group choice is always written with quantity, portion and
                ' amount 1 and a price of 0, whatever Tb_Adet holds.
                SQL_KOMUT = ""
                SQL_KOMUT = "INSERT INTO " & eyaz.eyazdll4.KUL.tfrm & "men_adisyon"
                SQL_KOMUT += " (a_yildiz, a_mid, a_sira, a_sid, a_adet, a_porsiyon, a_mik, a_brf, a_tut, a_tarih, a_saat, a_userid,"
                SQL_KOMUT += "  a_not, a_durum, a_yer, a_cid, a_subeid, a_mutfakid, a_satdurum, a_iskoran, a_isktutar, a_master_id)"
                SQL_KOMUT += " VALUES ("
                SQL_KOMUT += " '*', "
                SQL_KOMUT += " " & Val(SMASA.Tag) & ", "
                SQL_KOMUT += " " & p_sira & ", "
                SQL_KOMUT += " " & Val(Label10.Tag) & ", "
                SQL_KOMUT += " " & 1 & ", "
                SQL_KOMUT += " " & 1 & ", "
                SQL_KOMUT += " " & 1 & ", "
                SQL_KOMUT += " " & 0 & ", "
                SQL_KOMUT += " " & 0 & ", "
                SQL_KOMUT += " '" & eyaz.eyazdll4.TTAR.TR2UK(eyaz.eyazdll4.TTAR.TARIH) & "', "
                SQL_KOMUT += " '" & Now.ToLongTimeString & "', "
                SQL_KOMUT += " " & Val(eyaz.eyazdll4.KUL.KOD) & ","
                SQL_KOMUT += " '" & Replace(TextBox2.Text, "'", "''") & "',"
                SQL_KOMUT += " '0-Bekleyen',"
                If Me.Text.EndsWith("Paket Adisyon Modülü") Then SQL_KOMUT += " 'Paket Adisyon',"
                If Me.Text.EndsWith("Hızlı Adisyon Modülü") Then SQL_KOMUT += " 'Hızlı Adisyon',"
                SQL_KOMUT += " " & P_Fiyat_Kodu & ", "
                SQL_KOMUT += " " & P_Sube_Id & ", "
                SQL_KOMUT += " " & P_Mutfak_Id & " ,"
                SQL_KOMUT += " " & SacTIP & " ,"
                SQL_KOMUT += "  0 , "
                SQL_KOMUT += "  0 , "
                SQL_KOMUT += "  " & Val(L_ANOSU.Text) & "  "
                SQL_KOMUT += " )"
                eyaz.eyazdll4.SQL_KOS(SQL_KOMUT, False)
            End If
            ' After the insert the bill view is rebuilt for this table and bill, and the quantity
            ' and sale type go back to 1 and the first list entry, ready for the next line.
            Masa_Adisyon(Val(SMASA.Tag), Val(L_ANOSU.Text))
            Tb_Adet.Text = "1" : ComboBox1.SelectedIndex = 0
        Else
            ' For a plain product, the existence of men_urundetay rows for it decides whether the
            ' Ozellik dialog opens to let the user compose a note.
            SQL_KOMUT = ""
            SQL_KOMUT = "SELECT a_sid, a_not"
            SQL_KOMUT += " FROM " & eyaz.eyazdll4.KUL.tfrm & "men_urundetay"
            SQL_KOMUT += " WHERE(a_sid = " & Val(Label10.Tag) & ")"
            SQL_TABLO = eyaz.eyazdll4.SQL_TABLO(SQL_KOMUT, "DET", False, False, False)
            If SQL_TABLO.Rows.Count <> 0 Then
                Dim SOZ As New Ozellik
                SOZ.Label1.Text = Label10.Text
                SOZ.Label1.Tag = Label10.Tag

                SOZ.ShowDialog()
                ' The dialog's text replaces anything already typed into TextBox2, and that text
                ' becomes the row's a_not.
                TextBox2.Text = SOZ.ButList1.TextBox1.Text
                SOZ.Dispose()
            End If

            SQL_KOMUT = ""
            SQL_KOMUT = "SELECT  MAX(a_sira) AS EB"
            SQL_KOMUT += " FROM " & eyaz.eyazdll4.KUL.tfrm & "men_adisyon"
            SQL_KOMUT += " WHERE(a_mid = " & Val(SMASA.Tag) & ")"

            SQL_TABLO = eyaz.eyazdll4.SQL_TABLO(SQL_KOMUT, "V", False, False, False)
            ' The line number is taken here, after the dialog has closed, and not before it.
            p_sira = eyaz.eyazdll4.NULN(SQL_TABLO, 0, "EB") + 1
            P_Mutfak_Id = Genel.MUTFAK_BUL(Val(Label10.Tag), P_Sube_Id)
            If P_Mutfak_Id = 0 Then
                eyaz.eyazdll4.MKUTU("Seçilen Ürünün " & Label6.Text & " Şubesinde hangi mutfakta üretileceği belli değil.", "T", "Uyarı") : Exit Sub
            End If
            SQL_KOMUT = ""
            SQL_KOMUT = "INSERT INTO " & eyaz.eyazdll4.KUL.tfrm & "men_adisyon"
            SQL_KOMUT += " (a_yildiz, a_mid, a_sira, a_sid, a_adet, a_porsiyon, a_mik, a_brf, a_tut, a_tarih, a_saat, a_userid,"
            SQL_KOMUT += " a_not, a_durum, a_yer, a_cid, a_subeid, a_mutfakid, a_satdurum, a_iskoran, a_isktutar, a_master_id)"
            SQL_KOMUT += " VALUES ("
            SQL_KOMUT += " '*', "
            SQL_KOMUT += " " & Val(SMASA.Tag) & ", "
            SQL_KOMUT += " " & p_sira & ", "
            SQL_KOMUT += " " & Val(Label10.Tag) & ", "
            SQL_KOMUT += " " & Val(Tb_Adet.Text) & ", "
            SQL_KOMUT += " " & Val(Tb_Porsiyon.Text) & ", "
            SQL_KOMUT += " " & Val(Tb_Adet.Text) * Val(Tb_Porsiyon.Text) & ", "
            ' The unit price is the text of Label4 passed through V_SIL, and the total is quantity
            ' × price with the portion left out: 3 at 12.5 gives 37.5.
            SQL_KOMUT += " " & Val(eyaz.eyazdll4.V_SIL(Label4.Text)) & ", "
            SQL_KOMUT += " " & Val(Tb_Adet.Text) * Val(eyaz.eyazdll4.V_SIL(Label4.Text)) & ", "
            SQL_KOMUT += " '" & eyaz.eyazdll4.TTAR.TR2UK(eyaz.eyazdll4.TTAR.TARIH) & "', "
            SQL_KOMUT += " '" & Now.ToLongTimeString & "', "
            SQL_KOMUT += " " & Val(eyaz.eyazdll4.KUL.KOD) & ","
            SQL_KOMUT += " '" & Replace(TextBox2.Text, "'", "''") & "',"
            SQL_KOMUT += " '0-Bekleyen',"
            If Me.Text.EndsWith("Paket Adisyon Modülü") Then SQL_KOMUT += " 'Paket Adisyon',"
            If Me.Text.EndsWith("Hızlı Adisyon Modülü") Then SQL_KOMUT += " 'Hızlı Adisyon',"
            SQL_KOMUT += " " & P_Fiyat_Kodu & ", "
            SQL_KOMUT += " " & P_Sube_Id & ", "
            SQL_KOMUT += " " & P_Mutfak_Id & " ,"
            SQL_KOMUT += " " & SacTIP & " ,"
            SQL_KOMUT += "  0 , "
            SQL_KOMUT += "  0 ,  "
            SQL_KOMUT += "  " & Val(L_ANOSU.Text) & "  "
            SQL_KOMUT += " )"
            eyaz.eyazdll4.SQL_KOS(SQL_KOMUT, False)
            ' The same refresh and reset as the menu route, so both routes leave the form in the
            ' same state.
            Masa_Adisyon(Val(SMASA.Tag), Val(L_ANOSU.Text))
            Tb_Adet.Text = "1" : ComboBox1.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>Opens the table's bill (Button1, Button13) and shows its number in L_ANOSU.</summary>
    Private Sub Adisyon_Ac()
        ' Fills a bill record from the form's current selection: table, branch, the Label2.Tag
        ' value, the number of people from TextBox3, the current user and status 0. Val turns a
        ' non-numeric people count into 0.
        Dim Yeni_Adisyon As New Genel.Adisyon_Fisleri
        Yeni_Adisyon.Kayit_Tarihi = eyaz.eyazdll4.TTAR.TARIH
        Yeni_Adisyon.Kayit_Saati = eyaz.eyazdll4.TTAR.SAAT
        Yeni_Adisyon.Kayit_Masa_Id = Val(SMASA.Tag)
        Yeni_Adisyon.Kayit_Sube_Id = Val(Label6.Tag)
        Yeni_Adisyon.Kayit_Notu = ""
        Yeni_Adisyon.Kayit_Cari_Id = Val(Label2.Tag)
        Yeni_Adisyon.Kayit_Fis_Nosu = ""
        Yeni_Adisyon.Kayit_Kisi_Sayisi = Val(TextBox3.Text)
        Yeni_Adisyon.Kayit_Durum_Bilgisi = 0
        Yeni_Adisyon.Kayit_Kullanici_Bilgisi = Val(eyaz.eyazdll4.KUL.KOD)
        ' The value returned by Ekle becomes the text of L_ANOSU, which Button1_Click reads back
        ' with Val as the a_master_id of each new row.
        L_ANOSU.Text = (Yeni_Adisyon.Ekle)
    End Sub
End Class
