' Builds the order-entry screen when the form loads and keeps its three category list boxes
' chained. Load sets up the order grid and a product grid styled from a settings row, and fills
' the category lists and sale types allowed for the current user. It then picks a negative table
' id that men_adisyon does not yet use, loads the order for it, and applies per-user and global
' switches to buttons and check boxes. The SW field gates the list handlers: a choice in ListBox1
' narrows ListBox2 and resets ListBox3, a choice in ListBox2 narrows ListBox3, and each then calls
' Stok_Getir once.
Imports eyaz.eyazdll4
Imports eyaz.eyazdll4.TTAR
Partial Public Class satisH
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Gate for the list-box SelectedIndexChanged handlers, which return at once while it is False;
    ''' Load sets it True only after every list is filled, and the handlers clear it while they
    ''' rebuild the lists below them.
    ''' </summary>
    Public SW As Boolean
    ''' <summary>
    ''' Copied into Label2's text and tag during Load, so both must be set before the form is shown;
    ''' Label2.Tag is later read as the customer id of any order record Load creates.
    ''' </summary>
    Public GCari_Id As Long
    Public GCari_Ad As String

    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents ListBox3 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents SMASA As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents ListBox4 As System.Windows.Forms.ListBox
    Friend WithEvents DGV2 As System.Windows.Forms.DataGridView
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' The order of steps matters: the lists are filled while SW is False, a free id is chosen
    ''' before the order is loaded, and the global switches run after the caption check, so they
    ''' decide CheckBox1's final state.
    ''' </summary>
    Private Sub satis_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim S As String = ""
        Dim KKK As Integer
        Dim SIRNO As String = ""
        KKK = 0

        Dim G2 As IZGARA2
        Dim NO As Long = 0
        Dim ALT As Long
        Dim NN3 As DataTable

        Dim DX As String
        Dim Y As Integer
        Dim SID As Long

        SID = 0
        NN3 = New DataTable
        DX = ""
        Dim ATAB As New DataTable
        Dim NS As New DataTable
        ' Cleared before the list boxes are filled, so setting their SelectedIndex to 0 below does
        ' not start the handlers' queries.
        SW = False
        Keypad2.Visible = False
        Keypad2.Kapat_Link.Visible = True
        Keypad2.LabelARTI.Visible = False
        Keypad2.LabelEKSI.Visible = False

        Dim FONTXGRID As New Font("Arial", 12, FontStyle.Bold)
        ' Each call passes a column index from 0 to 15, a caption and a bound field name, and
        ' every call passes the same bold Arial 12 font.
        XGrid1.X_Kolon_Ekle("T", 0, "Masa Id", "a_mid", 20, 10, "", "", 0, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.NotSortable, FONTXGRID)
        XGrid1.X_Kolon_Ekle("T", 1, "Sıra No", "a_sira", 20, 10, "", "", 0, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.NotSortable, FONTXGRID)
        XGrid1.X_Kolon_Ekle("T", 2, "Stok Id", "a_sid", 20, 10, "", "", 0, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.NotSortable, FONTXGRID)
        XGrid1.X_Kolon_Ekle("T", 3, "Yazdır", "a_yildiz", 20, 10, "", "", 0, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.NotSortable, FONTXGRID)

        XGrid1.X_Kolon_Ekle("T", 4, "Ürün Adı", "a_adi", 100, 20, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.NotSortable, FONTXGRID)
        XGrid1.X_Kolon_Ekle("T", 5, "Adet", "a_adet", 50, 50, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.NotSortable, FONTXGRID)
        XGrid1.X_Kolon_Ekle("T", 6, "Porsiyon", "a_porsiyon", 50, 50, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.NotSortable, FONTXGRID)

        XGrid1.X_Kolon_Ekle("T", 7, "Miktar", "a_mik", 50, 50, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.NotSortable, FONTXGRID)
        XGrid1.X_Kolon_Ekle("T", 8, "Fiyat", "a_brf", 50, 50, "", "##,###.#0", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.NotSortable, FONTXGRID)
        XGrid1.X_Kolon_Ekle("T", 9, "İsk(%)", "a_iskoran", 50, 50, "", "##,###.#0", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.NotSortable, FONTXGRID)
        XGrid1.X_Kolon_Ekle("T", 10, "Tutar", "a_tut", 50, 50, "", "##,###.#0", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.NotSortable, FONTXGRID)


        XGrid1.X_Kolon_Ekle("T", 11, "Tarih", "a_tarih", 70, 20, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.NotSortable, FONTXGRID)
        XGrid1.X_Kolon_Ekle("T", 12, "Saat", "a_saat", 700, 20, "", "HH:mm:ss", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.NotSortable, FONTXGRID)
        XGrid1.X_Kolon_Ekle("T", 13, "Kullanıcı Id", "a_userid", 0, 20, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.NotSortable, FONTXGRID)
        XGrid1.X_Kolon_Ekle("T", 14, "Kullanıcı Adı", "padi", 100, 20, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.NotSortable, FONTXGRID)

        XGrid1.X_Kolon_Ekle("T", 15, "Notlar", "a_not", 50, 50, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.NotSortable, FONTXGRID)

        XGrid1.X_Tasarim_Yukle()


        XGrid1.GridView1.OptionsView.ShowGroupPanel = False
        XGrid1.GridView1.RowHeight = 35
        XGrid1.GridView1.Appearance.SelectedRow.BackColor = Color.LightGreen
        XGrid1.GridView1.OptionsSelection.MultiSelect = False
        XGrid1.GridView1.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
        XGrid1.Renk_Tayfi = True
        XGrid1.MenuItem28.Enabled = False
        XGrid1.Filtre_Kapat()

        Dim FONTADI As String = ""
        Dim FONTEBAT As Integer = 12
        Dim SORGU As String = ""

        ' Only the settings row with a_id = 1 is read, and every value below comes from row 0 of
        ' that result.
        SORGU = "SELECT a_id, a_satyuk, a_sutgen, a_fontadi, a_fontebat, a_fontstil, a_fonthiza, a_yazirenk, a_zeminrenk "
        SORGU &= " FROM " & KUL.tfrm & "men_ozellik"
        SORGU &= " WHERE a_id = 1"
        NN3 = SQL_TABLO(SORGU, "T", False, False, False)

        GEN = NULN(NN3, 0, "a_sutgen")
        YUK = NULN(NN3, 0, "a_satyuk")
        FONTADI = NULA(NN3, 0, "a_fontadi")
        FONTEBAT = NULN(NN3, 0, "a_fontebat")
        ' Val reads leading digits and stops at the first other character, so "12px" gives 12 and
        ' non-numeric text gives 0.
        HIZ = Val(Trim(NULA(NN3, 0, "a_fonthiza")))
        Dim YAZI_RENK As Color = ColorFromString(NULA(NN3, 0, "a_yazirenk"))
        Dim ZEMIN_RENK As Color = ColorFromString(NULA(NN3, 0, "a_zeminrenk"))

        Dim FONTSTIL As String = Trim(NULA(NN3, 0, "a_fontstil"))
        Dim Fonty As Font
        ' The trimmed style text must match a case exactly; any other value, including an empty
        ' one, falls back to bold, the same as "Kalın".
        Select Case FONTSTIL
            Case "Normal"
                Fonty = New Font(FONTADI, FONTEBAT, FontStyle.Regular, GraphicsUnit.Point)
            Case "Kalın"
                Fonty = New Font(FONTADI, FONTEBAT, FontStyle.Bold, GraphicsUnit.Point)
            Case "İtalik"
                Fonty = New Font(FONTADI, FONTEBAT, FontStyle.Italic, GraphicsUnit.Point)
            Case "Kalın İtalik"
                Fonty = New Font(FONTADI, FONTEBAT, FontStyle.Bold Or FontStyle.Italic, GraphicsUnit.Point)
            Case Else
                Fonty = New Font(FONTADI, FONTEBAT, FontStyle.Bold, GraphicsUnit.Point)
        End Select

        G2 = New IZGARA2
        ' DGV2 gets four pairs of columns: an a_sidN column with width 0 and False flags, then an
        ' a_adiN column using GEN and HIZ, so each grid row carries four id/name pairs.
        G2.Kolon_Ekle(DGV2, "T", 0, "", "a_sid1", 0, "", "", 0, False, False, ZEMIN_RENK, YAZI_RENK, DataGridViewColumnSortMode.NotSortable, Fonty)
        G2.Kolon_Ekle(DGV2, "T", 1, " ", "a_adi1", GEN, "", "", HIZ, True, True, ZEMIN_RENK, YAZI_RENK, DataGridViewColumnSortMode.NotSortable, Fonty)
        G2.Kolon_Ekle(DGV2, "T", 2, "", "a_sid2", 0, "", "", 0, False, False, ZEMIN_RENK, YAZI_RENK, DataGridViewColumnSortMode.NotSortable, Fonty)
        G2.Kolon_Ekle(DGV2, "T", 3, " ", "a_adi2", GEN, "", "", HIZ, True, True, ZEMIN_RENK, YAZI_RENK, DataGridViewColumnSortMode.NotSortable, Fonty)
        G2.Kolon_Ekle(DGV2, "T", 4, "", "a_sid3", 0, "", "", 0, False, False, ZEMIN_RENK, YAZI_RENK, DataGridViewColumnSortMode.NotSortable, Fonty)
        G2.Kolon_Ekle(DGV2, "T", 5, " ", "a_adi3", GEN, "", "", HIZ, True, True, ZEMIN_RENK, YAZI_RENK, DataGridViewColumnSortMode.NotSortable, Fonty)
        G2.Kolon_Ekle(DGV2, "T", 6, "", "a_sid4", 0, "", "", 0, False, False, ZEMIN_RENK, YAZI_RENK, DataGridViewColumnSortMode.NotSortable, Fonty)
        G2.Kolon_Ekle(DGV2, "T", 7, " ", "a_adi4", GEN, "", "", HIZ, True, True, ZEMIN_RENK, YAZI_RENK, DataGridViewColumnSortMode.NotSortable, Fonty)


        SORGU = ""
        SORGU = "SELECT a_id, a_adi, a_kiskod"
        SORGU &= " FROM " & KUL.tfrm & "stoktur"
        ' Leaves out types with an empty name or with a_uyar equal to 'Evet', and sorts by
        ' a_kiskod rather than by name.
        SORGU &= " WHERE (a_adi <> '') And (a_uyar <> 'Evet')"
        SORGU &= " ORDER BY a_kiskod"
        ATAB = SQL_TABLO(SORGU, "V", False, False, False)
        ListBox1.Items.Clear()
        ListBox1.Items.Add("Tümü")
        For NO = 0 To ATAB.Rows.Count - 1
            ' Each item is Yasla's result for width 100, a space, then a_id; the handlers get the
            ' id back by reading the text from character 100 on through Trim and Val, and "Tümü"
            ' yields 0 there because Mid past the end returns an empty string.
            ListBox1.Items.Add(Yasla(NULA(ATAB, NO, "a_adi"), 100, "SOL") & " " & NULA(ATAB, NO, "a_id"))
        Next
        ListBox1.SelectedIndex = 0

        SORGU = ""
        SORGU = "SELECT a_gid, a_id, a_adi"
        SORGU &= " FROM " & KUL.tfrm & "stoktur1"
        SORGU &= " ORDER BY a_adi"
        ATAB = SQL_TABLO(SORGU, "V", False, False, False)
        ListBox2.Items.Clear()
        ListBox2.Items.Add("Tümü")
        For NO = 0 To ATAB.Rows.Count - 1
            ListBox2.Items.Add(Yasla(NULA(ATAB, NO, "a_adi"), 100, "SOL") & " " & NULA(ATAB, NO, "a_id"))
        Next
        ListBox2.SelectedIndex = 0

        SORGU = ""
        SORGU = "SELECT a_gid, a_gid1, a_id, a_adi"
        SORGU &= " FROM " & KUL.tfrm & "stoktur2"
        SORGU &= " ORDER BY a_adi"
        ATAB = SQL_TABLO(SORGU, "V", False, False, False)
        ListBox3.Items.Clear()
        ListBox3.Items.Add("Tümü")
        For NO = 0 To ATAB.Rows.Count - 1
            ListBox3.Items.Add(Yasla(NULA(ATAB, NO, "a_adi"), 100, "SOL") & " " & NULA(ATAB, NO, "a_id"))
        Next
        ListBox3.SelectedIndex = 0

        ComboBox1.Items.Clear()
        SORGU = "SELECT a_userid, a_bedelsiz, a_ikram "
        SORGU &= " FROM " & KUL.tfrm & "men_yetki_user"
        ' The sale types depend on the current user's row; "Satış" is always added first, so index
        ' 0 is always a plain sale, and the other two appear only when their column equals
        ' XL_Evet.
        SORGU &= " WHERE(a_userid = " & Val(KUL.KOD) & ")"
        ATAB = SQL_TABLO(SORGU, "T", False, False, False)
        ComboBox1.Items.Add("Satış")
        If NULA(ATAB, 0, "a_ikram") = XL_Evet Then
            ComboBox1.Items.Add("İkram")
        End If
        If NULA(ATAB, 0, "a_bedelsiz") = XL_Evet Then
            ComboBox1.Items.Add("Bedelsiz")
        End If

        ComboBox1.SelectedIndex = 0
        ButPan1.SUBE_ID = Val(Label6.Tag)

        TabControl2.Location = New Point(0, 0)
        TabControl2.Size = New Size(1010, 693)
        TabControl2.Visible = True

        Menu_Doldur()

        Listele4()

12:     KKK = Int((1000000 * Rnd()) + 1)
        ' The loop draws a value from 1 to 1,000,000, adds the current second (0 to 59) and
        ' negates it, so 500000 drawn at second 30 gives -500030; it jumps back to the label while
        ' men_adisyon already has rows with that a_mid.
        KKK = KKK + (Now.Second)
        KKK = KKK * -1
        SORGU = ""
        SORGU = "SELECT TOP 1 a_mid"
        SORGU &= " FROM " & KUL.tfrm & "men_adisyon"
        SORGU &= " Where a_mid = " & KKK & ""
        ATAB = SQL_TABLO(SORGU, "EK", False, False, False)
        If ATAB.Rows.Count <> 0 Then
            GoTo 12
        End If

        SMASA.Text = "SATIŞ"
        ' Later steps read the chosen id back from this tag through Val.
        SMASA.Tag = KKK

        Label2.Text = GCari_Ad
        Label2.Tag = GCari_Id

        Button5.Tag = 0
        ' A new order record is built only when L_ANOSU holds no number (empty text gives 0) and
        ' men_adisyon already has rows for this id; Ekle's return value becomes the shown number.
        If Val(L_ANOSU.Text) = 0 Then
            SORGU = ""
            SORGU = "SELECT a_mid, a_sira"
            SORGU &= " FROM " & KUL.tfrm & "men_adisyon"
            SORGU &= " WHERE a_mid=" & Val(SMASA.Tag)
            ATAB = SQL_TABLO(SORGU, "T", False, False, False)
            If ATAB.Rows.Count <> 0 Then
                Dim ADS As New Adisyon_Fisleri
                ADS.Kayit_Tarihi = TARIH()
                ADS.Kayit_Saati = SAAT()
                ADS.Kayit_Masa_Id = Val(SMASA.Tag)
                ADS.Kayit_Sube_Id = Val(KUL.ID_SUBE)
                ADS.Kayit_Notu = ""
                ADS.Kayit_Cari_Id = Val(Label2.Tag)
                ADS.Kayit_Fis_Nosu = ""
                ADS.Kayit_Kisi_Sayisi = Val(TextBox3.Text)
                ADS.Kayit_Durum_Bilgisi = 0
                ADS.Kayit_Kullanici_Bilgisi = Val(KUL.KOD)
                L_ANOSU.Text = ADS.Ekle()

                ' Only rows whose a_master_id is still NULL are linked to the new number, so rows
                ' already tied to an order keep their link.
                SORGU = "Update " & KUL.tfrm & "men_adisyon"
                SORGU &= " SET a_master_id = " & Val(L_ANOSU.Text) & ""
                SORGU &= " WHERE (a_mid = " & Val(SMASA.Tag) & ") AND (a_master_id IS NULL)"
                SQL_KOS(SORGU, False)

            End If
        End If

        ' Receives the table id and the order number, which is 0 when no number was shown or
        ' created.
        Masa_Adisyon(Val(SMASA.Tag), Val(L_ANOSU.Text))

        Dim NNS As New DataTable
        SORGU = ""
        SORGU = "SELECT " & KUL.tfrm & "stok.a_id, " & KUL.tfrm & "stok.a_adi"
        SORGU &= " FROM " & KUL.tfrm & "men_smenu INNER JOIN"
        SORGU &= " " & KUL.tfrm & "stok ON " & KUL.tfrm & "men_smenu.a_id = " & KUL.tfrm & "stok.a_id"
        NNS = SQL_TABLO(SORGU, "T", False, False, False)
        ' ValueMember and DisplayMember are set before DataSource, so the binding takes a_adi for
        ' display and a_id as the value.
        ListBox6.ValueMember = "a_id"
        ListBox6.DisplayMember = "a_adi"
        ListBox6.DataSource = NNS

        ' SW becomes True only now, so choosing ListBox4's first item here is the first selection
        ' that runs full handler logic; any exception from it, such as an empty ListBox4 rejecting
        ' index 0, is caught and ignored.
        SW = True
        Try
            ListBox4.Focus()
            ListBox4.SelectedIndex = 0
            ListBox4_Click(sender, e)
        Catch ex As Exception

        End Try

        ' The quick mode depends on an exact match with the form's caption; any other caption
        ' leaves the tab view shown.
        If Text = "T-Set Hızlı Adisyon Modülü" Then
            CheckBox1.Checked = True
            CheckBox3.Checked = False
            TabControl2.Visible = False
            GroupBox1.Visible = True
            TextBox4.Text = ""
            TextBox4.Focus()
        End If

        Dim DEGERGENISLIK As Rectangle
        DEGERGENISLIK = Screen.PrimaryScreen.Bounds
        ' For example, a 1024-pixel-wide screen gives 610, while an 800-pixel screen gives 460,
        ' since the test is strictly greater than 800.
        If DEGERGENISLIK.Width > 800 Then
            GroupBox4.Width = 610
        Else
            GroupBox4.Width = 460
        End If
        SORGU = "SELECT a_mamsttik, a_mausttik, a_maugttik, a_hausttik, a_haugttik"
        SORGU &= " FROM " & KUL.tfrm & "men_tanim "
        SORGU &= " WHERE a_id = 1"
        ATAB = SQL_TABLO(SORGU, "T", False, False, False)
        ' Runs after the caption check, so this setting decides CheckBox1 even in quick mode.
        If NULN(ATAB, 0, "a_hausttik") = 1 Then
            CheckBox1.Checked = True
        Else
            CheckBox1.Checked = False
        End If
        ' ButPan1 is filled through Yukle_0Sifir only when it is made visible.
        If NULN(ATAB, 0, "a_haugttik") = 1 Then
            ButPan1.Visible = True
            ButPan1.Yukle_0Sifir()
            CheckBox2.Checked = True
        Else
            ButPan1.Visible = False
            CheckBox2.Checked = False
        End If

        SORGU = "SELECT a_userid, a_tutkap, a_urukap, a_adiyaz, a_mutyaz"
        SORGU &= " FROM " & KUL.tfrm & "men_yetki_user"
        SORGU &= " WHERE(a_userid = " & Val(KUL.KOD) & ")"
        ATAB = SQL_TABLO(SORGU, "T", False, False, False)
        ' Each of the four columns disables its button only on the exact text "Hayır"; any other
        ' value, including an empty one or a missing row, leaves the button enabled.
        If NULA(ATAB, 0, "a_tutkap") = "Hayır" Then
            Button3.Enabled = False
        Else
            Button3.Enabled = True
        End If
        If NULA(ATAB, 0, "a_urukap") = "Hayır" Then
            Button4.Enabled = False
        Else
            Button4.Enabled = True
        End If
        If NULA(ATAB, 0, "a_adiyaz") = "Hayır" Then
            Button5.Enabled = False
        Else
            Button5.Enabled = True
        End If
        If NULA(ATAB, 0, "a_mutyaz") = "Hayır" Then
            Button2.Enabled = False
        Else
            Button2.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Narrows ListBox2 to the subtypes of the chosen main type, resets ListBox3, then reloads the
    ''' stock list once.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        Dim S As String = ""
        Dim TABX As New DataTable
        Dim GID As Long = 0
        Dim NO As Long = 0

        If SW = False Then
            Exit Sub
        End If
        ' "Tümü" or an item with no readable id gives 0, which means no filter.
        GID = Val(Trim(Mid(ListBox1.Text, 100, Len(ListBox1.Text))))

        S = ""
        S = "SELECT a_gid, a_id, a_adi"
        S &= " FROM " & KUL.tfrm & "stoktur1"
        ' With GID 0 the query has no WHERE clause and lists every row of stoktur1.
        If GID <> 0& Then
            S &= " WHERE(a_gid = " & GID & ")"
        End If
        S &= " ORDER BY a_adi"
        TABX = SQL_TABLO(S, "V", False, False, False)

        ' Turn SW off while ListBox2 is rebuilt and ListBox3 goes back to "Tümü" alone, so their
        ' handlers do not run. Stok_Getir then runs once, after the lists are set.
        SW = False
        ListBox2.Items.Clear()
        ListBox2.Items.Add("Tümü")
        For NO = 0 To TABX.Rows.Count - 1
            ListBox2.Items.Add(Yasla(NULA(TABX, NO, "a_adi"), 100, "SOL") & " " & NULA(TABX, NO, "a_id"))
        Next
        ListBox2.SelectedIndex = 0
        ListBox3.Items.Clear()
        ListBox3.Items.Add("Tümü")
        ListBox3.SelectedIndex = 0
        SW = True
        Stok_Getir()
    End Sub
    ''' <summary>
    ''' Narrows ListBox3 using both upper selections, leaves ListBox1 and ListBox2 as they are, then
    ''' reloads the stock list once.
    ''' </summary>
    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged
        Dim S As String = ""
        Dim TABX As New DataTable
        Dim GID As Long = 0
        Dim GID1 As Long = 0
        Dim NO As Long = 0
        If SW = False Then
            Exit Sub
        End If
        GID = Val(Trim(Mid(ListBox1.Text, 100, Len(ListBox1.Text))))
        GID1 = Val(Trim(Mid(ListBox2.Text, 100, Len(ListBox2.Text))))
        S = ""
        S = "SELECT a_gid, a_gid1, a_id, a_adi"
        S &= " FROM " & KUL.tfrm & "stoktur2"
        ' The three checks are mutually exclusive: GID 0 with GID1 5 adds only "a_gid1 = 5", and
        ' both 0 adds no WHERE clause.
        If GID <> 0& And GID1 <> 0& Then
            S &= " WHERE(a_gid = " & GID & ") AND (a_gid1 = " & GID1 & ")"
        End If
        If GID = 0& And GID1 <> 0& Then
            S &= " WHERE (a_gid1 = " & GID1 & ")"
        End If
        If GID <> 0& And GID1 = 0& Then
            S &= " WHERE (a_gid = " & GID & ")"
        End If

        S &= " ORDER BY a_adi"
        TABX = SQL_TABLO(S, "V", False, False, False)
        ' Cleared while ListBox3 is rebuilt and set back to index 0, so its own handler does not
        ' run in the middle of the change.
        SW = False
        ListBox3.Items.Clear()
        ListBox3.Items.Add("Tümü")
        For NO = 0 To TABX.Rows.Count - 1
            ListBox3.Items.Add(Yasla(NULA(TABX, NO, "a_adi"), 100, "SOL") & " " & NULA(TABX, NO, "a_id"))
        Next
        ListBox3.SelectedIndex = 0
        SW = True
        Stok_Getir()
    End Sub
End Class
