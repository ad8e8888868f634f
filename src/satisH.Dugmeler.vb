' Event handlers for a restaurant ticket screen. Clicking a product cell prices it from the
' branch's active price list, or from the stock card when no list applies, and loads that
' product's preset notes. Panel and menu lists fill the product grid or post a whole menu as
' ticket lines. Print, kitchen and payment buttons call shared routines and then clear the '*'
' mark on the table's lines. After every change the ticket is redrawn with Masa_Adisyon, so XGrid1
' always reflects the database afterwards.
Imports eyaz.eyazdll4
Imports eyaz.XGrid
Partial Public Class satisH
    Inherits System.Windows.Forms.Form

    Private Sub DGV2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV2.CellClick
        Dim SOZ As String = ""
        Dim TAB As New DataTable
        Dim I As Long = 0
        Try
            ' The product id sits in the column left of the clicked name cell. A click on column 0
            ' or on a header row (index -1) throws, and the Catch then clears both label values so
            ' the price branch below sees 0.
            Me.Label10.Tag = DGV2.Item(e.ColumnIndex - 1, e.RowIndex).Value()
            Me.Label10.Text = DGV2.Item(e.ColumnIndex, e.RowIndex).Value()
        Catch ex As Exception
            Me.Label10.Tag = ""
            Me.Label10.Text = ""
        End Try
        ' A blank cell also ends up here, because Val of an empty or Nothing tag is 0. The
        ' displayed price is then forced to "0".
        If Val(Me.Label10.Tag) <> 0 Then
            SOZ = ""
            SOZ = SOZ & "SELECT M.a_subeid, D.a_sid, S.a_kod, D.a_afiyat, D.a_sfiyat"
            SOZ = SOZ & " FROM "
            SOZ = SOZ & " " & KUL.tfrm & "flistem AS M INNER JOIN"
            SOZ = SOZ & " " & KUL.tfrm & "flisted AS D ON M.a_id = D.a_fid INNER JOIN"
            SOZ = SOZ & " " & KUL.tfrm & "sube AS S ON M.a_subeid = S.a_id"
            ' The branch is matched by its code (Label6.Tag), not its id, and only active lists
            ' whose start and end dates include today qualify. If several lists match, the first
            ' returned row wins.
            SOZ = SOZ & " WHERE (M.a_aktif = 'E') AND (D.a_sid = " & Val(Me.Label10.Tag) & ") AND (S.a_kod = '" & Val(Me.Label6.Tag) & "')"
            SOZ = SOZ & " AND (M.a_bastar <= '" & TTAR.TR2UK(TTAR.TARIH()) & "') AND (M.a_bittar >= '" & TTAR.TR2UK(TTAR.TARIH()) & "')"
            TAB = SQL_TABLO(SOZ, "V", False, False, False)
            If TAB.Rows.Count <> 0 Then
                ' The price is kept formatted in Tag, e.g. 1234.5 becomes "1,234.50" with the
                ' current culture's separators. The sale-type lines below copy this formatted
                ' string back into Text.
                Me.Label4.Tag = Format(NULD(TAB, 0, "a_sfiyat"), "##,###.#0")
                Me.Label4.Text = Me.Label4.Tag
            Else
                ' With no matching price list, the price falls back to the stock card's a_sfiyat
                ' for the same product id.
                SOZ = ""
                SOZ = "SELECT a_id, a_adi, a_afiyat, a_sfiyat, a_ofiyat1, a_ofiyat2, a_ofiyat3, a_ofiyat4, a_ofiyat5, a_ofiyat6"
                SOZ = SOZ & " FROM " & KUL.tfrm & "stok"
                SOZ = SOZ & " WHERE(a_id = " & Val(Me.Label10.Tag) & ")"
                TAB = SQL_TABLO(SOZ, "V", False, False, False)
                Me.Label4.Tag = Format(NULD(TAB, 0, "a_sfiyat"), "##,###.#0")
                Me.Label4.Text = Me.Label4.Tag
            End If
        Else
            Me.Label4.Tag = "0"
            Me.Label4.Text = "0"
        End If
        ' Free and treat sales show 0 but leave Tag holding the real price, so switching back to
        ' Satış or Personele restores it. The same rule is repeated in
        ' ComboBox1_SelectedIndexChanged.
        If Me.ComboBox1.Text = "Bedelsiz" Then Me.Label4.Text = "0"
        If Me.ComboBox1.Text = "İkram" Then Me.Label4.Text = "0"
        If Me.ComboBox1.Text = "Satış" Then Me.Label4.Text = Me.Label4.Tag
        If Me.ComboBox1.Text = "Personele" Then Me.Label4.Text = Me.Label4.Tag


        ' This query runs even when no product was resolved, in which case it asks for a_sid = 0.
        SOZ = ""
        SOZ = "SELECT a_sid, a_not"
        SOZ = SOZ & " FROM " & KUL.tfrm & "men_urundetay"
        SOZ = SOZ & " WHERE(a_sid = " & Val(Me.Label10.Tag) & ")"
        TAB = SQL_TABLO(SOZ, "DET", False, False, False)

        ' The preset notes of the clicked product replace the previous list. The free-text note
        ' box is emptied so notes from the earlier product do not carry over.
        Me.ListBox7.Items.Clear()
        For I = 0 To TAB.Rows.Count - 1
            Me.ListBox7.Items.Add(NULA(TAB, I, "a_not"))
        Next

        Me.TextBox2.Text = ""

        ' With CheckBox1 ticked, a cell click immediately acts as pressing Button1, using the
        ' price and label values set above.
        If Me.CheckBox1.Checked = True Then
            Me.Button1.PerformClick()
        End If
    End Sub

    Private Sub DGV2_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV2.CellContentClick

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim TUT As New Tutar_Kapat
        ' The payment dialog receives the ticket number, table, customer and total. It reports its
        ' outcome as a string in SON, which is read after it closes.
        TUT.L_ANOSU.Text = Me.L_ANOSU.Text
        TUT.L_ANOTU.Text = Me.L_ANOTU.Text
        TUT.SMASA.Text = Me.SMASA.Text
        TUT.SMASA.Tag = Me.SMASA.Tag
        TUT.Label1.Text = Me.Label15.Text
        TUT.LCari_Hesap.Text = Me.Label2.Text
        TUT.LCari_Hesap.Tag = Me.Label2.Tag
        TUT.ShowDialog()
        ' Every outcome handled here reloads the ticket. An unrecognised SON value leaves the
        ' screen as it was.
        If TUT.SON = "ONAYLA_TUM" Then
            Masa_Adisyon(Val(Me.SMASA.Tag), Val(Me.L_ANOSU.Text))
            If Me.XGrid1.Rows.Count = 0 Then
                If Me.CheckBox3.Checked = True Then
                    ' The dialog is disposed before the form itself. Exit Sub keeps the code from
                    ' reaching the second Dispose at the end and from reading the disposed form.
                    TUT.Dispose()
                    Me.Dispose()
                    Exit Sub
                End If
            End If
        End If
        If TUT.SON = "ONAYLA" Then
            Masa_Adisyon(Val(Me.SMASA.Tag), Val(Me.L_ANOSU.Text))
        End If
        If TUT.SON = "ÇIKIŞ" Then
            Masa_Adisyon(Val(Me.SMASA.Tag), Val(Me.L_ANOSU.Text))
        End If
        TUT.Dispose()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        If Me.ComboBox1.Text = "Bedelsiz" Then Me.Label4.Text = "0"
        If Me.ComboBox1.Text = "İkram" Then Me.Label4.Text = "0"
        If Me.ComboBox1.Text = "Satış" Then Me.Label4.Text = Me.Label4.Tag
        If Me.ComboBox1.Text = "Personele" Then Me.Label4.Text = Me.Label4.Tag

    End Sub

    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        Dim SOZ As String = ""
        Dim MUS As New musteri
        MUS.ShowDialog()
        ' A customer whose tag is 0 counts as nothing picked. Otherwise the customer is written
        ' both to the table record and to every ticket line of that table, so the two stay in
        ' step.
        If Val(MUS.Label1.Tag) <> 0 Then
            Me.Label2.Text = MUS.Label1.Text
            Me.Label2.Tag = MUS.Label1.Tag

            SOZ = ""
            SOZ = "Update " & KUL.tfrm & "men_masa"
            SOZ = SOZ & " SET "
            SOZ = SOZ & " a_cariid  = " & Val(Me.Label2.Tag) & " "
            SOZ = SOZ & " WHERE(a_id = " & Val(Me.SMASA.Tag) & ")"
            SQL_KOS(SOZ)

            SOZ = ""
            SOZ = "Update " & KUL.tfrm & "men_adisyon"
            SOZ = SOZ & " SET "
            SOZ = SOZ & " a_cid  = " & Val(Me.Label2.Tag) & " "
            SOZ = SOZ & " WHERE(a_mid = " & Val(Me.SMASA.Tag) & ")"
            SQL_KOS(SOZ)


        End If
        MUS.Dispose()
    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub

    Private Sub ListBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox4.Click
        Dim I As Integer = 0
        Dim SOZ As String = ""
        Dim TAB As New DataTable
        Dim ADI As String = ""
        Dim PID As Long = 0
        ' SW gates the panel load; while it is False a click does nothing.
        If SW = False Then
            Exit Sub
        Else
            ' Each list entry is fixed-width text: the name fills the first 100 characters and the
            ' panel id follows in characters 101–110. A shorter entry gives an id of 0 through
            ' Val("").
            ADI = Trim(Mid(ListBox4.Text, 1, 100))
            PID = Val(Trim(Mid(ListBox4.Text, 101, 10)))
            ' The grid is rebuilt from scratch as 100 empty rows of height YUK, so stored cell
            ' positions up to row 99 can be addressed directly.
            For I = DGV2.Rows.Count - 1 To 0 Step -1
                DGV2.Rows.RemoveAt(I)
            Next
            For I = 1 To 100
                DGV2.Rows.Add(1)
                DGV2.Rows(DGV2.Rows.Count - 1).Height = YUK
            Next
            SOZ = ""
            SOZ = "SELECT " & KUL.tfrm & "men_pandet.a_pid, " & KUL.tfrm & "men_pandet.a_sat, " & KUL.tfrm & "men_pandet.a_sut, " & KUL.tfrm & "men_pandet.a_sid, " & KUL.tfrm & "stok.a_adi"
            SOZ = SOZ & " FROM " & KUL.tfrm & "men_pandet INNER JOIN"
            SOZ = SOZ & " " & KUL.tfrm & "stok ON " & KUL.tfrm & "men_pandet.a_sid = " & KUL.tfrm & "stok.a_id"
            SOZ = SOZ & " WHERE(" & KUL.tfrm & "men_pandet.a_pid = " & PID & ")"
            SOZ = SOZ & " ORDER BY " & KUL.tfrm & "men_pandet.a_sat, " & KUL.tfrm & "men_pandet.a_sut"
            TAB = SQL_TABLO(SOZ, "MY", False, False, False)
            ' a_sat is the grid row and a_sut picks the column pair: 0, 2, 4 and 6 map to pairs
            ' 1–4. Other a_sut values are ignored, and a row index outside the grid is swallowed
            ' by the Try.
            For I = 0 To TAB.Rows.Count - 1 Step 1

                If NULN(TAB, I, "a_sut") = 0 Then
                    Try
                        DGV2.Rows(NULN(TAB, I, "a_sat")).Cells.Item("a_sid1").Value = NULN(TAB, I, "a_sid")
                        DGV2.Rows(NULN(TAB, I, "a_sat")).Cells.Item("a_adi1").Value = NULA(TAB, I, "a_adi")
                    Catch ex As Exception
                    End Try
                End If
                If NULN(TAB, I, "a_sut") = 2 Then
                    Try
                        DGV2.Rows(NULN(TAB, I, "a_sat")).Cells.Item("a_sid2").Value = NULN(TAB, I, "a_sid")
                        DGV2.Rows(NULN(TAB, I, "a_sat")).Cells.Item("a_adi2").Value = NULA(TAB, I, "a_adi")
                    Catch ex As Exception
                    End Try
                End If
                If NULN(TAB, I, "a_sut") = 4 Then
                    Try
                        DGV2.Rows(NULN(TAB, I, "a_sat")).Cells.Item("a_sid3").Value = NULN(TAB, I, "a_sid")
                        DGV2.Rows(NULN(TAB, I, "a_sat")).Cells.Item("a_adi3").Value = NULA(TAB, I, "a_adi")
                    Catch ex As Exception
                    End Try
                End If
                If NULN(TAB, I, "a_sut") = 6 Then
                    Try
                        DGV2.Rows(NULN(TAB, I, "a_sat")).Cells.Item("a_sid4").Value = NULN(TAB, I, "a_sid")
                        DGV2.Rows(NULN(TAB, I, "a_sat")).Cells.Item("a_adi4").Value = NULA(TAB, I, "a_adi")
                    Catch ex As Exception
                    End Try
                End If

            Next
        End If
    End Sub
    Private Sub ListBox7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox7.Click
        Dim NOT1 As String = ""
        NOT1 = ListBox7.Text
        If NOT1 = "" Then Exit Sub
        ' The note toggles: if its text already appears in the box, every occurrence is removed,
        ' otherwise it is appended after a space. Because InStr matches substrings, a note
        ' contained in a longer chosen note also counts as present.
        If InStr(Me.TextBox2.Text, NOT1) > 0 Then
            Me.TextBox2.Text = Trim(Me.TextBox2.Text)
            Me.TextBox2.Text = Me.TextBox2.Text.Replace(NOT1, "")
        Else
            Me.TextBox2.Text = Trim(Me.TextBox2.Text)
            Me.TextBox2.Text = Me.TextBox2.Text & " " & NOT1
        End If
    End Sub
    Private Sub ListBox7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox7.SelectedIndexChanged

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim I As Integer = 0
        Dim ZZ As Integer = 0
        Dim SOZ As String = ""
        Dim TAB As New DataTable
        ' Closing by items goes through tahsilat; FIS_NO is the printed bill number (0 before
        ' Button5 prints one). The ticket is reloaded afterwards, and a payment that leaves it
        ' empty closes the form when CheckBox3 is checked, as after Tutar_Kapat.
        Dim ODENDI As Boolean = MASA_KAPA(Val(Me.SMASA.Tag), Val(Me.Button5.Tag))
        ' The ticket is reloaded whatever the payment outcome, so the grid shows what remains
        ' open.
        Masa_Adisyon(Val(Me.SMASA.Tag), Val(Me.L_ANOSU.Text))
        If ODENDI = True And Me.XGrid1.Rows.Count = 0 And Me.CheckBox3.Checked = True Then Me.Dispose()
    End Sub

    ''' <summary>
    ''' When the kitchen print button is enabled and the bill has rows, the kitchen slip is printed
    ''' before the form closes.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim SOZ As String = ""
        If XGrid1.Rows.Count <> 0 Then
            If Me.Button2.Enabled = True Then
                ' Printing depends on Button2 being enabled, which ties this close button to the
                ' same availability as the kitchen print button.
                Mutfak_Yazdir(Val(Me.SMASA.Tag), Me.SMASA.Text, Val(Me.Label2.Tag), Val(L_ANOSU.Text))
                SOZ = ""
                SOZ = "UPDATE " & KUL.tfrm & "men_adisyon"
                SOZ = SOZ & " SET "
                ' After printing, every line of the table loses its '*' mark, the value Button13
                ' writes on newly added lines.
                SOZ = SOZ & " a_yildiz = ''"
                SOZ = SOZ & " WHERE (a_mid = " & Val(Me.SMASA.Tag) & ")"
                SQL_KOS(SOZ, False)
                Masa_Adisyon(Val(Me.SMASA.Tag), Val(Me.L_ANOSU.Text))
            End If
        End If
        ' The form closes in every case, printed or not.
        Me.Dispose()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If XGrid1.Rows.Count <= 0 Then
            MKUTU("Adisyonda Yazdırılacak Ürün Yok", "T", "Uyarı")
            XGrid1.Focus()

        Else
            ' The bill number is drawn once and kept on the button's Tag, so reprints reuse it.
            ' Button4 passes the same number to MASA_KAPA.
            If Val(Button5.Tag) = 0 Then Button5.Tag = Max_Bul(1)
            Adisyon_Yazdir(Me.Label15.Text, Val(Me.Label2.Tag), Me.SMASA.Text, Val(Me.SMASA.Tag), Val(Button5.Tag), "P", Val(Label6.Tag), Val(L_ANOSU.Text))
            Dim SOZ As String = ""
            SOZ = ""
            SOZ = "UPDATE " & KUL.tfrm & "men_adisyon"
            SOZ = SOZ & " SET "
            ' As after the kitchen print, every line of the table has its '*' mark cleared once
            ' the bill is printed.
            SOZ = SOZ & " a_yildiz = ''"
            SOZ = SOZ & " WHERE (a_mid = " & Val(Me.SMASA.Tag) & ")"
            SQL_KOS(SOZ, False)
            Masa_Adisyon(Val(Me.SMASA.Tag), Val(Me.L_ANOSU.Text))
        End If
    End Sub

    Private Sub ListBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox4.SelectedIndexChanged
        PAN_KOD.Text = "Ürün Panelleri"
        PAN_ADI.Text = ListBox4.Text

    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        Dim SOZ As String = ""
        Dim TABM As New DataTable
        Dim TABS As New DataTable
        Dim ADI As String = ""

        Dim GID As Long = 0
        Dim I As Long = 0
        Dim EB As Long

        EB = 0

        SOZ = ""
        ' New lines continue the table's line order: the first menu line gets the current maximum
        ' a_sira plus 1, and each later line adds 1.
        SOZ = "SELECT  MAX(a_sira) AS EB"
        SOZ = SOZ & " FROM " & KUL.tfrm & "men_adisyon"
        SOZ = SOZ & " WHERE(a_mid = " & Val(Me.SMASA.Tag) & ")"
        TABM = SQL_TABLO(SOZ, "V", False, False, False)
        EB = NULN(TABM, 0, "EB") + 1

        Try
            ' ListBox5 entries use the same fixed-width layout as the panel list, with the menu id
            ' in characters 101–110.
            ADI = Trim(Mid(ListBox5.Text, 1, 100))
            GID = Val(Trim(Mid(ListBox5.Text, 101, 10)))
        Catch ex As Exception
            Exit Sub
        End Try

        SOZ = ""
        ' Each menu line is priced at the menu's own a_fiyat, not the price list. a_tutar is the
        ' quantity times that price.
        SOZ = "SELECT " & KUL.tfrm & "men_menudet.a_id, " & KUL.tfrm & "men_menudet.a_sid, " & KUL.tfrm & "stok.a_adi, " & KUL.tfrm & "men_menudet.a_mik, " & KUL.tfrm & "men_menudet.a_fiyat, " & KUL.tfrm & "men_menudet.a_fiyat * " & KUL.tfrm & "men_menudet.a_mik AS a_tutar"
        SOZ = SOZ & " FROM " & KUL.tfrm & "men_menudet INNER JOIN"
        SOZ = SOZ & " " & KUL.tfrm & "stok ON " & KUL.tfrm & "men_menudet.a_sid = " & KUL.tfrm & "stok.a_id"
        SOZ = SOZ & " WHERE(" & KUL.tfrm & "men_menudet.a_id = " & GID & ")"
        TABS = SQL_TABLO(SOZ, "T", False, False, False)

        ' Each line goes to its kitchen in the branch, as in Button1; a menu with a product that
        ' has none is refused before anything is written.
        Dim MUTFAK(TABS.Rows.Count) As Integer
        For I = 0 To TABS.Rows.Count - 1
            MUTFAK(I) = Genel.MUTFAK_BUL(NULN(TABS, I, "a_sid"), Val(Label6.Tag))
            If MUTFAK(I) = 0 Then MKUTU("Seçilen Ürünün " & Label6.Text & " Şubesinde hangi mutfakta üretileceği belli değil.", "T", "Uyarı") : Exit Sub
        Next
        ' A ticket is opened only when the menu has lines and the form has no ticket number yet,
        ' so an empty menu creates nothing.
        If TABS.Rows.Count > 0 And Val(L_ANOSU.Text) = 0 Then Adisyon_Ac()

        For I = 0 To TABS.Rows.Count - 1 Step 1
            SOZ = ""
            SOZ = "INSERT INTO " & KUL.tfrm & "men_adisyon"
            SOZ = SOZ & " (a_yildiz, a_mid, a_sira, a_sid, a_mik, a_brf, a_tut, a_tarih, a_saat, a_userid, a_not,"
            SOZ = SOZ & " a_adet, a_porsiyon, a_durum, a_yer, a_cid, a_subeid, a_mutfakid, a_satdurum, a_master_id)"
            SOZ = SOZ & " VALUES ("
            ' New lines carry the '*' mark until a print clears it, and start in state
            ' '0-Bekleyen' with one portion.
            SOZ = SOZ & " '*', "
            SOZ = SOZ & " " & Val(Me.SMASA.Tag) & ", "
            SOZ = SOZ & " " & EB & ", "
            SOZ = SOZ & " " & NULN(TABS, I, "a_sid") & ", "
            SOZ = SOZ & " " & NULN(TABS, I, "a_mik") & ", "
            SOZ = SOZ & " " & NULD(TABS, I, "a_fiyat") & ", "
            ' For example, a_mik 2 and a_fiyat 12.5 give a line total of 25. a_adet repeats a_mik.
            SOZ = SOZ & " " & NULN(TABS, I, "a_mik") * NULD(TABS, I, "a_fiyat") & ", "
            SOZ = SOZ & " '" & TTAR.TR2UK(TTAR.TARIH()) & "', "
            SOZ = SOZ & " '" & Now.ToLongTimeString & "', "
            SOZ = SOZ & " " & Val(KUL.KOD) & ","
            SOZ = SOZ & " '',"
            SOZ = SOZ & " " & NULN(TABS, I, "a_mik") & ", 1, '0-Bekleyen',"
            ' a_yer is taken from the form title, so the same code serves both the package and the
            ' quick-ticket modules.
            If Me.Text.EndsWith("Paket Adisyon Modülü") Then SOZ = SOZ & " 'Paket Adisyon',"
            If Me.Text.EndsWith("Hızlı Adisyon Modülü") Then SOZ = SOZ & " 'Hızlı Adisyon',"
            ' L_ANOSU.Text is read here, after Adisyon_Ac may have run, so the lines carry
            ' whatever ticket number it holds at this point.
            SOZ = SOZ & " " & Val(Label2.Tag) & ", " & Val(Label6.Tag) & ", " & MUTFAK(I) & ", 0, " & Val(L_ANOSU.Text)
            SOZ = SOZ & " )"
            SQL_KOS(SOZ, False)
            EB = EB + 1
        Next
        ' The ticket is redrawn once, after all lines have been inserted.
        Masa_Adisyon(Val(Me.SMASA.Tag), Val(Me.L_ANOSU.Text))

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If XGrid1.Rows.Count <= 0 Then
            MKUTU("Adisyonda Yazdırılacak Ürün Yok", "T", "Uyarı")
            XGrid1.Focus()
        Else
            ' The kitchen slip is printed first; only then are the '*' marks cleared and the
            ' ticket redrawn. Reversing the order would clear the marks before the print runs.
            Mutfak_Yazdir(Val(Me.SMASA.Tag), Me.SMASA.Text, Val(Me.Label2.Tag), Val(L_ANOSU.Text))
            Dim SOZ As String = ""
            SOZ = ""
            SOZ = ""
            SOZ = "UPDATE " & KUL.tfrm & "men_adisyon"
            SOZ = SOZ & " SET "
            SOZ = SOZ & " a_yildiz = ''"
            SOZ = SOZ & " WHERE (a_mid = " & Val(Me.SMASA.Tag) & ")"
            SQL_KOS(SOZ, False)
            Masa_Adisyon(Val(Me.SMASA.Tag), Val(L_ANOSU.Text))
        End If
    End Sub

    Private Sub PictureBox6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        ' Each click flips the on-screen keypad between shown and hidden.
        If Keypad1.Visible = False Then
            Keypad1.Visible = True
        ElseIf Keypad1.Visible = True Then
            Keypad1.Visible = False
        Else

        End If
    End Sub

End Class
