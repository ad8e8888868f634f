Imports eyaz.eyazdll4
Partial Public Class satisH
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' GroupBox2's caption is rewritten on every Timer1 tick with the name of the user who last
    ''' unlocked the form.
    ''' </summary>
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Label10 holds the picked product: Tag carries the stock id that the price and note lookups
    ''' use, and Text carries its name.
    ''' </summary>
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    ''' <summary>
    ''' Label4.Tag keeps the list price and Label4.Text the price shown for the current sale type,
    ''' so switching the type can restore Text from Tag.
    ''' </summary>
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    ''' <summary>
    ''' ListBox5 item texts are fixed-width, with the menu name in characters 1 to 100 and its id in
    ''' 101 to 110.
    ''' </summary>
    Friend WithEvents ListBox5 As System.Windows.Forms.ListBox
    ''' <summary>
    ''' TextBox2 collects the notes toggled from ListBox7 and is emptied whenever a new product is
    ''' picked.
    ''' </summary>
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' ListBox7 lists the notes stored in men_urundetay for the product in Label10.Tag.
    ''' </summary>
    Friend WithEvents ListBox7 As System.Windows.Forms.ListBox

    Private Sub TextBox4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox4.KeyDown
    End Sub

    Private Sub TextBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox4.KeyPress
        Dim tablo1 As DataTable
        Dim SQL As String

        ' Only Enter starts the lookup. Other keys reach the box as normal typing.
        If e.KeyChar = Chr(13) Then  'Enter Tuşu

            SQL = ""
            tablo1 = New DataTable
            ' Marking the key handled stops the Enter character from being processed further by
            ' the text box.
            e.Handled = True

            SQL = ""
            SQL = "SELECT a_id, a_kod, a_adi"
            SQL = SQL & " FROM tbl_user"
            ' Single quotes in the typed code are doubled so they stay inside the SQL string
            ' literal.
            SQL = SQL & " WHERE (a_kod = '" & Replace(TextBox4.Text, "'", "''") & "')"
            tablo1 = SQL_TABLO(SQL, "VERI", False, False, False)
            ' A zero a_id counts as an unknown code: the box is emptied and the form stays locked.
            If NULN(tablo1, 0, "a_id") = 0 Then
                MKUTU("Kullanıcı Kodu Hatalı. Lütfen Tekrar Deneyiniz.", "T", "Uyarı")
                TextBox4.Text = ""
                TextBox4.Focus()
                Exit Sub
            End If
            ' These session values are read elsewhere. For example, Button13 stores Val(KUL.KOD)
            ' as a_userid on each new bill row.
            Kul.KOD = NULN(tablo1, 0, "a_id")
            Kul.ADI = NULA(tablo1, 0, "a_adi")

            SQL = ""
            SQL = "SELECT a_userid, a_firma, a_depoid, a_kasaid, a_bankaid"
            SQL = SQL & " FROM tbl_userfrm"
            ' Fetches this user's warehouse, cash and bank ids for the current firm only.
            SQL = SQL & " WHERE (a_userid = " & Val(Kul.KOD) & ") AND (a_firma = " & Val(Kul.FIRMA) & ")"

            tablo1 = SQL_TABLO(SQL)

            Kul.ID_BANKA = NULN(tablo1, 0, "a_bankaid")
            Kul.ID_DEPO = NULN(tablo1, 0, "a_depoid")
            Kul.ID_KASA = NULN(tablo1, 0, "a_kasaid")


            TextBox4.Text = ""
            ' "0 = 1" evaluates to False and "1 = 1" to True, so this hides the login group and
            ' shows the sales tabs.
            GroupBox1.Visible = 0 = 1
            TabControl2.Visible = 1 = 1

            ' The sale types are rebuilt on each login, so the permissions of the previous user
            ' are not carried over.
            ComboBox1.Items.Clear()

            SQL = "SELECT a_userid, a_bedelsiz, a_ikram "
            SQL = SQL & " FROM " & Kul.tfrm & "men_yetki_user"
            SQL = SQL & " WHERE(a_userid = " & Val(Kul.KOD) & ")"

            tablo1 = eyaz.eyazdll4.SQL_TABLO(SQL, "T", False, False, False)

            ' Satış is always offered. İkram and Bedelsiz are added only when the user's
            ' men_yetki_user row has XL_Evet in that column.
            ComboBox1.Items.Add("Satış")

            If NULA(tablo1, 0, "a_ikram") = XL_Evet Then
                ComboBox1.Items.Add("İkram")
            End If
            If NULA(tablo1, 0, "a_bedelsiz") = XL_Evet Then
                ComboBox1.Items.Add("Bedelsiz")
            End If


            ' Index 0 is always Satış, so each login starts in normal sale mode.
            ComboBox1.SelectedIndex = 0

        End If
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click

        ' Locking is refused while the bill grid still has rows.
        If XGrid1.Rows.Count <> 0 Then
            MKUTU("Adisyonu olan pencere Kilitlenemez.", "T", "Uyarı")
            Exit Sub
        End If

        ' Reverses the login toggle: the sales tabs are hidden and the login group shown with an
        ' empty code box.
        TabControl2.Visible = 1 = 0
        GroupBox1.Visible = 1 = 1
        TextBox4.Text = ""
        TextBox4.Focus()

    End Sub

    Private Sub ListBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox3.SelectedIndexChanged
        Stok_Getir()

    End Sub

    Private Sub ListBox5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox5.SelectedIndexChanged
        PAN_KOD.Text = "Ürün Menüleri"
        PAN_ADI.Text = ListBox5.Text
    End Sub

    Private Sub ListBox6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox6.SelectedIndexChanged
        Dim tablo1 As New DataTable
        Dim SQL As String = ""

        PAN_KOD.Text = "Seçimli Menüler"
        PAN_ADI.Text = ListBox6.Text
        ' PAN_ADI.Tag keeps the selected menu id, which both queries in Stok_Getir_SMenu filter
        ' on.
        PAN_ADI.Tag = ListBox6.SelectedValue

        SQL = "SELECT a_gadi, a_mik"
        SQL = SQL & " FROM " & Kul.tfrm & "men_smenugrp"
        SQL = SQL & " WHERE(a_id = " & Val(PAN_ADI.Tag) & ")"

        tablo1 = eyaz.eyazdll4.SQL_TABLO(SQL, "T", False, False, False)

        ' ListBox8 is bound to this menu's groups. Each shows a_gadi and carries a_mik as its
        ' value.
        ListBox8.ValueMember = "a_mik"
        ListBox8.DisplayMember = "a_gadi"
        ListBox8.DataSource = tablo1

        Stok_Getir_SMenu()

    End Sub

    Private Sub ListBox8_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox8.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Lays out a choice menu in DGV2. Each group gets a half-height header row with its name in
    ''' the first name column, black on red. Its products follow beneath, four per row.
    ''' </summary>
    Sub Stok_Getir_SMenu()
        Dim SQL As String = ""
        Dim tablo As New DataTable
        Dim tablo1 As New DataTable
        Dim i, c, n As Long
        c = 0
        n = 0

        ' While SW is False the grid is left as it is.
        If SW = False Then
            Exit Sub
        End If


        ' Rows are removed from the last one down, so each index stays valid while removing.
        For i = DGV2.Rows.Count - 1 To 0 Step -1
            DGV2.Rows.RemoveAt(i)
        Next


        SQL = "SELECT a_gadi, a_mik"
        SQL = SQL & " FROM " & Kul.tfrm & "men_smenugrp"
        SQL = SQL & " WHERE(a_id = " & Val(PAN_ADI.Tag) & ")"


        tablo1 = eyaz.eyazdll4.SQL_TABLO(SQL, "T", False, False, False)

        For n = 0 To tablo1.Rows.Count - 1

            DGV2.Rows.Add(1)
            ' Integer division, so a YUK of 41 gives header rows 20 high.
            DGV2.Rows(DGV2.Rows.Count - 1).Height = YUK \ 2

            DGV2.Rows(DGV2.Rows.Count - 1).Cells("a_sid1").Value = ""
            DGV2.Rows(DGV2.Rows.Count - 1).Cells("a_adi1").Value = NULA(tablo1, n, "a_gadi")

            DGV2.Rows(DGV2.Rows.Count - 1).Cells("a_sid2").Value = ""
            DGV2.Rows(DGV2.Rows.Count - 1).Cells("a_adi2").Value = ""

            DGV2.Rows(DGV2.Rows.Count - 1).Cells("a_sid3").Value = ""
            DGV2.Rows(DGV2.Rows.Count - 1).Cells("a_adi3").Value = ""

            DGV2.Rows(DGV2.Rows.Count - 1).Cells("a_sid4").Value = ""
            DGV2.Rows(DGV2.Rows.Count - 1).Cells("a_adi4").Value = ""

            DGV2("a_adi1", DGV2.Rows.Count - 1).Style.BackColor = Color.Black
            DGV2("a_adi1", DGV2.Rows.Count - 1).Style.ForeColor = Color.Red
            DGV2("a_adi2", DGV2.Rows.Count - 1).Style.BackColor = Color.Black
            DGV2("a_adi2", DGV2.Rows.Count - 1).Style.ForeColor = Color.Red
            DGV2("a_adi3", DGV2.Rows.Count - 1).Style.BackColor = Color.Black
            DGV2("a_adi3", DGV2.Rows.Count - 1).Style.ForeColor = Color.Red
            DGV2("a_adi4", DGV2.Rows.Count - 1).Style.BackColor = Color.Black
            DGV2("a_adi4", DGV2.Rows.Count - 1).Style.ForeColor = Color.Red

            SQL = "SELECT " & Kul.tfrm & "stok.a_id, " & Kul.tfrm & "stok.a_adi"
            SQL = SQL & " FROM " & Kul.tfrm & "men_smenugstok INNER JOIN"
            SQL = SQL & " " & Kul.tfrm & "stok ON " & Kul.tfrm & "men_smenugstok.a_sid = " & Kul.tfrm & "stok.a_id"
            SQL = SQL & " WHERE (" & Kul.tfrm & "men_smenugstok.a_id = " & Val(PAN_ADI.Tag) & ") AND ("
            ' The group name is quoted with its single quotes doubled.
            SQL = SQL & Kul.tfrm & "men_smenugstok.a_gadi = '" & Replace(NULA(tablo1, n, "a_gadi"), "'", "''") & "')"
            SQL = SQL & " ORDER BY " & Kul.tfrm & "stok.a_adi"

            tablo = eyaz.eyazdll4.SQL_TABLO(SQL, "S", False, False, False)

            c = tablo.Rows.Count



            c = c \ 3


            c += 1

            If c <> 0 Then


                ' i steps by 4 and fills columns 1 to 4 from rows i to i+3. With 6 products, rows
                ' 0 to 3 fill one grid row and rows 4 and 5 the next. Each cell pair has its own
                ' Try, so a failed read leaves only that pair empty.
                For i = 0 To tablo.Rows.Count - 1 Step 4

                    DGV2.Rows.Add(1)
                    DGV2.Rows(DGV2.Rows.Count - 1).Height = YUK

                    Try
                        DGV2.Rows(DGV2.Rows.Count - 1).Cells("a_sid1").Value = NULA(tablo, i, "a_id")
                        DGV2.Rows(DGV2.Rows.Count - 1).Cells("a_adi1").Value = NULA(tablo, i, "a_adi")
                    Catch ex As Exception


                    End Try
                    Try
                        DGV2.Rows(DGV2.Rows.Count - 1).Cells("a_sid2").Value = NULA(tablo, i + 1, "a_id")
                        DGV2.Rows(DGV2.Rows.Count - 1).Cells("a_adi2").Value = NULA(tablo, i + 1, "a_adi")

                    Catch ex As Exception


                    End Try
                    Try
                        DGV2.Rows(DGV2.Rows.Count - 1).Cells("a_sid3").Value = NULA(tablo, i + 2, "a_id")
                        DGV2.Rows(DGV2.Rows.Count - 1).Cells("a_adi3").Value = NULA(tablo, i + 2, "a_adi")

                    Catch ex As Exception


                    End Try
                    Try
                        DGV2.Rows(DGV2.Rows.Count - 1).Cells("a_sid4").Value = NULA(tablo, i + 3, "a_id")
                        DGV2.Rows(DGV2.Rows.Count - 1).Cells("a_adi4").Value = NULA(tablo, i + 3, "a_adi")

                    Catch ex As Exception


                    End Try

                Next
            End If

        Next

        ' The caption shows the menu and the group currently selected in ListBox8.
        PAN_KOD.Text = "Seçimli Menüler"
        PAN_ADI.Text = ListBox6.Text & "/" & ListBox8.Text
        PAN_ADI.Tag = ListBox6.SelectedValue


    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        ' The button panel is shown only while CheckBox2 is checked, and it is reloaded each time
        ' it is shown.
        ButPan1.Visible = CheckBox2.Checked
        If CheckBox2.Checked = True Then
            ButPan1.Yukle_0Sifir()

        End If
    End Sub

    Private Sub ButPan1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButPan1.Load

    End Sub

    Private Sub ButPan1_X_Eyaz_Sec(ByVal Tur As String, ByVal Id As Long, ByVal Ad As String) Handles ButPan1.X_Eyaz_Sec
        Dim SQL As String = ""
        Dim TABLO As New DataTable
        Dim i As Long = 0

        ' Only selections of type "S" are treated as products. Any other type is ignored and the
        ' current pick is kept.
        If Tur <> "S" Then
            Exit Sub
        End If
        Label10.Tag = Id
        Label10.Text = Ad

        ' The price is looked up as in a grid click: first today's active price list for the
        ' branch, then the stock card's sale price.
        If Val(Label10.Tag) <> 0 Then

            SQL = ""
            SQL += "SELECT M.a_subeid, D.a_sid, S.a_kod, D.a_afiyat, D.a_sfiyat"
            SQL += " FROM "
            SQL += " " & Kul.tfrm & "flistem AS M INNER JOIN"
            SQL += " " & Kul.tfrm & "flisted AS D ON M.a_id = D.a_fid INNER JOIN"
            SQL += " " & Kul.tfrm & "sube AS S ON M.a_subeid = S.a_id"
            SQL += " WHERE (M.a_aktif = 'E') AND (D.a_sid = " & Val(Label10.Tag) & ") AND (S.a_kod = '" & Val(Label6.Tag) & "')"
            SQL += " AND (M.a_bastar <= '" & TTAR.TR2UK(TTAR.TARIH()) & "') AND (M.a_bittar >= '" & TTAR.TR2UK(TTAR.TARIH()) & "')"

            TABLO = eyaz.eyazdll4.SQL_TABLO(SQL, "V", False, False, False)
            If TABLO.Rows.Count <> 0 Then
                Label4.Tag = Format(NULD(TABLO, 0, "a_sfiyat"), "##,###.#0")
                Label4.Text = Label4.Tag
            Else
                SQL = ""
                SQL = "SELECT a_id, a_adi, a_afiyat, a_sfiyat, a_ofiyat1, a_ofiyat2, a_ofiyat3, a_ofiyat4, a_ofiyat5, a_ofiyat6"
                SQL = SQL & " FROM " & Kul.tfrm & "stok"
                SQL = SQL & " WHERE(a_id = " & Val(Label10.Tag) & ")"

                TABLO = eyaz.eyazdll4.SQL_TABLO(SQL, "V", False, False, False)

                Label4.Tag = Format(NULD(TABLO, 0, "a_sfiyat"), "##,###.#0")
                Label4.Text = Label4.Tag

            End If


        Else
            Label4.Tag = "0"
            Label4.Text = "0"
        End If

        ' İkram and Bedelsiz show 0 while Tag keeps the list price. Satış and Personele show the
        ' Tag value.
        If ComboBox1.Text = "İkram" Then
            Label4.Text = "0"
        End If
        If ComboBox1.Text = "Bedelsiz" Then Label4.Text = "0"
        If ComboBox1.Text = "Satış" Then

            Label4.Text = Label4.Tag
        End If
        If ComboBox1.Text = "Personele" Then

            Label4.Text = Label4.Tag
        End If


        SQL = ""
        SQL = "SELECT a_sid, a_not"
        SQL = SQL & " FROM " & Kul.tfrm & "men_urundetay"
        SQL = SQL & " WHERE(a_sid = " & Val(Label10.Tag) & ")"


        TABLO = eyaz.eyazdll4.SQL_TABLO(SQL, "DET", False, False, False)

        ListBox7.Items.Clear()

        For i = 0 To TABLO.Rows.Count - 1

            ListBox7.Items.Add(NULA(TABLO, i, "a_not"))

        Next


        TextBox2.Text = ""


        ' The caption is reset to the product panels, as if the pick came from ListBox4.
        PAN_KOD.Text = "Ürün Panelleri"
        PAN_ADI.Text = ListBox4.Text

        ' With CheckBox1 checked, the product goes onto the bill at once through Button1's
        ' handler.
        If CheckBox1.Checked = True Then
            Button1.PerformClick()
        End If

    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged

    End Sub

    Private Sub Splitter2_SplitterMoved(ByVal sender As System.Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles Splitter2.SplitterMoved
        ' Repaints the tabs so they draw correctly at the splitter's new position.
        TabControl1.Refresh()
    End Sub

    Private Sub TextBox5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox5.KeyPress
        Dim SQL As String
        Dim tablo1 As DataTable

        If e.KeyChar = Chr(13) Then  'Enter Tuşu

            ' "1 = 1" is True, so the Enter key is marked handled.
            e.Handled = 1 = 1
            tablo1 = New DataTable

            SQL = ""
            SQL = ""
            SQL = "SELECT  a_id, a_kod, a_adi, a_barkod"
            SQL = SQL & " FROM " & Kul.tfrm & "cari"
            SQL = SQL & " WHERE (a_kod = '" & Replace(TextBox5.Text, "'", "''") & "')"

            tablo1 = eyaz.eyazdll4.SQL_TABLO(SQL, "C", False, False, False)

            ' A match on the customer code wins. The barcode is searched only when no code
            ' matches.
            If tablo1.Rows.Count <> 0 Then


                ' Only the form's customer label changes here. Unlike PictureBox3, nothing is
                ' written to men_masa or men_adisyon.
                Label2.Text = NULA(tablo1, 0, "a_adi")
                Label2.Tag = NULN(tablo1, 0, "a_id")

                TextBox5.Text = ""


            Else

                SQL = ""
                SQL = "SELECT  a_id, a_kod, a_adi, a_barkod"
                SQL = SQL & " FROM " & Kul.tfrm & "cari"
                SQL = SQL & " WHERE (a_barkod = '" & Replace(TextBox5.Text, "'", "''") & "')"

                tablo1 = eyaz.eyazdll4.SQL_TABLO(SQL, "C", False, False, False)

                If tablo1.Rows.Count <> 0 Then


                    Label2.Text = NULA(tablo1, 0, "a_adi")
                    Label2.Tag = NULN(tablo1, 0, "a_id")

                    TextBox5.Text = ""


                Else

                    ' With no match the typed text is kept, so it can be corrected.
                    MKUTU("Üye Kaydı Bulunamadı", "T", "Uyarı")
                    TextBox5.Focus()
                    Exit Sub
                End If
            End If

        Else

        End If

    End Sub


    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.KeyPress

    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click
        Dim SQL As String = ""
        Dim KisiFrm As New Kisi_Sayisi

        KisiFrm.TextBox4.Text = TextBox3.Text

        KisiFrm.ShowDialog()

        ' An empty box after the dialog keeps the previous guest count.
        If KisiFrm.TextBox4.Text <> "" Then
            TextBox3.Text = KisiFrm.TextBox4.Text
        End If

        KisiFrm.Dispose()

        ' The count is written to the table row after every dialog. Text that is not numeric gives
        ' 0 through Val.
        SQL = ""
        SQL = "Update " & Kul.tfrm & "men_masa"
        SQL = SQL & " SET "
        SQL = SQL & " a_kisisay = " & Val(TextBox3.Text) & " "
        SQL = SQL & " WHERE(a_id = " & Val(SMASA.Tag) & ")"

        eyaz.eyazdll4.SQL_KOS(SQL)

    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        GroupBox2.Text = "Adisyon  Kullanıcı : " & Kul.ADI

    End Sub

    Private Sub XGrid1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XGrid1.Load

    End Sub

End Class
