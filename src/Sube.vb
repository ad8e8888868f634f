' Maintains rows of the KUL.tfrm-prefixed sube table (a_id, a_kod, a_adi, a_yazyol) and their link
' rows in men_sube_user (pointing to tbl_user) and men_sube_depo (pointing to the ambar table).
' Every statement is built as a SQL string and run through SQL_TABLO for reads or SQL_KOS for
' writes. Tab 0 holds the search grid DGV1; tab 1 holds the edit fields and four list boxes, and
' TabControl1.Tag gates tab changes so that only code can open tab 1. L_KKON carries the shared
' edit state: its Text ("YENİ KAYIT" or "ESKİ KAYIT") chooses insert or update in B_Kaydet, and
' its Tag holds the a_id under which every link button writes. Searches fill the grid, Duzelt
' loads the selected row into the editor, and each link button refreshes ListBox2 or ListBox4
' after its change.
Imports eyaz.eyazdll4

Public Class Sube
    ''' <summary>
    ''' Late-bound targets for B_Sec. CT_Kod must expose a metin member with text and tag, and
    ''' CT_Adi must expose text. If either is not set, B_Sec's assignment throws and is swallowed.
    ''' </summary>
    Public CT_Kod, CT_Adi As Object
    ''' <summary>
    ''' Read only by DGV1_KeyDown. With 0, Enter in the grid opens the row for editing; with 1,
    ''' Enter picks the row through B_Sec. Any other value makes Enter do nothing there.
    ''' </summary>
    Public CT_Mod As Integer = 0
    ''' <summary>
    ''' Escape goes through B_Cik2, which returns to the search tab and reruns the search, so the
    ''' grid reflects any save made on the edit tab. The Ad argument is not read.
    ''' </summary>
    Sub EYAZ_KeyPress(ByVal Ad As String, ByVal Sender As Object, ByVal e As KeyPressEventArgs)
        If e.KeyChar = ChrW(Keys.Escape) Then
            e.Handled = True
            B_Cik2.PerformClick()
        End If
    End Sub
    Sub EYAZ_KeyDown(ByVal Ad As String, ByVal Sender As Object, ByVal e As KeyEventArgs)
        ' `=` binds tighter than `And`, so this reads as Alt held together with the key being K.
        ' Alt+K only moves focus to the save button and does not save.
        If e.Alt And e.KeyCode = Keys.K Then
            e.Handled = True
            B_Kaydet.Focus()
        End If
    End Sub
    Sub EYAZ_LostFocus(ByVal Ad As String, ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    ''' <summary>
    ''' Exact lookup on a_kod from T_HBUL. A hit binds the grid and opens it in edit mode; a miss
    ''' offers to start a new record that is prefilled with the typed code.
    ''' </summary>
    Private Sub Hizli_Bul()
        Dim SQLSTR As String = ""
        Dim T_Tablo As New DataTable
        Dim V_Kosul As String = ""
        Dim V_Tanimlayici As String = ""
        Dim V_Deger As String = ""

        SQLSTR = ""
        T_Tablo = New DataTable

        V_Kosul = ""
        V_Tanimlayici = ""
        V_Deger = ""

        SQLSTR = ""

        SQLSTR = "SELECT a_id, a_kod, a_adi"
        SQLSTR = SQLSTR + " FROM " & KUL.tfrm + "sube"
        ' Doubling single quotes keeps a typed apostrophe inside the SQL string literal. For
        ' example, O'K becomes 'O''K'.
        SQLSTR = SQLSTR + " WHERE (a_kod =  '" & Replace(T_HBUL.Text, "'", "''") & "')"
        SQLSTR = SQLSTR + " ORDER BY a_kod"
        T_Tablo = SQL_TABLO(SQLSTR, "sube", False, False, False)

        If T_Tablo.Rows.Count > 0 Then
            DGV1.DataSource = T_Tablo
            ' Duzelt reads the id from the grid's selected row rather than from T_Tablo, so this
            ' depends on DGV1 having a selected row right after its DataSource is replaced. When
            ' several rows share the code, the row that is selected decides which one opens.
            Duzelt("D")
        Else
            If MKUTU("Aranılan Kayıt Bulunamadı. Yeni bir kayıt oluşturulsun mu ? ", "EH", "Uyarı") = XL_Evet Then
                ' The order matters here. B_Ekle calls temizle, which blanks Tmetin1, so the typed
                ' code has to be copied in after the click and not before.
                B_Ekle.PerformClick()
                Tmetin1.Metin.Text = T_HBUL.Text
            Else
                T_HBUL.Focus()
                T_HBUL.SelectAll()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Loads the grid's selected row into tab 1. Tur "D" enables saving and "İ" opens the row
    ''' read-only. Any other value leaves B_Kaydet.Enabled as it was.
    ''' </summary>
    Private Sub Duzelt(ByVal Tur As String)
        Dim RKAYITID As Long = 0
        Dim SQLSTR As String = ""
        Dim TKAYNAK As New DataTable
        Dim T_Kullanici As New DataTable
        Dim T_Ambar As New DataTable
        Dim T_Local As New DataTable

        ' Clearing first means that a failed lookup below leaves empty fields and lists instead of
        ' the previous record's values.
        temizle()
        Try
            ' The grid lookup throws when no row is selected or the column is missing. That
            ' exception is the only way this method detects "nothing selected".
            RKAYITID = DGV1.X_NULA(DGV1.X_Secili_Satir, "a_id")
        Catch ex As Exception
            MKUTU("Düzeltilmek İstenilen Kayıt Seçilmemiş", "T", "Uyarı")
            DGV1.Focus()
            Exit Sub
        End Try

        SQLSTR = ""
        SQLSTR = "SELECT a_id, a_kod, a_adi, a_yazyol "
        SQLSTR += " FROM " & KUL.tfrm & "sube"
        SQLSTR += " WHERE(a_id = " & RKAYITID & ")"

        ' The row is re-read by id instead of being taken from the grid, so the editor shows the
        ' current database values, and a row deleted since the search is reported instead of being
        ' edited.
        TKAYNAK = SQL_TABLO(SQLSTR, "Tablo", False, False, False)

        If TKAYNAK.Rows.Count = 0 Then
            MKUTU("Düzeltilmek İstenilen Kayıt Bulunamıyor. Başka bir kullanıcı tarafından silinmiş olabilir.", "T", "Uyarı")
            DGV1.Focus()
        Else
            ' L_KKON.Tag becomes the id that B_Kaydet's update and every link button use through
            ' Val(L_KKON.Tag). K_ID only displays it.
            L_KKON.Tag = NULA(TKAYNAK, 0, "a_id")
            K_ID.Text = NULA(TKAYNAK, 0, "a_id")
            Tmetin1.Metin.Text = NULA(TKAYNAK, 0, "a_kod")
            Tmetin1.Metin.Tag = NULA(TKAYNAK, 0, "a_kod")
            Tmetin2.Metin.Text = NULA(TKAYNAK, 0, "a_adi")
            Tmetin3.Metin.Text = NULA(TKAYNAK, 0, "a_yazyol")

            SQLSTR = ""
            SQLSTR = "SELECT tbl_user.a_id, tbl_user.a_adi"
            SQLSTR += " FROM tbl_user INNER JOIN"
            SQLSTR += " " & KUL.tfrm & "men_sube_user ON tbl_user.a_id = "
            SQLSTR += KUL.tfrm & "men_sube_user.a_uid"
            ' The links are read back from the join table, so ListBox2 lists only users joined to
            ' this a_sid through men_sube_user.a_uid.
            SQLSTR += " WHERE (" & KUL.tfrm & "men_sube_user.a_sid = " & Val(L_KKON.Tag) & ")"
            T_Kullanici = SQL_TABLO(SQLSTR, "T", False, False, False)

            ListBox2.ValueMember = "a_id"
            ListBox2.DisplayMember = "a_adi"
            ListBox2.DataSource = T_Kullanici

            SQLSTR = ""
            SQLSTR = "SELECT " & KUL.tfrm + "ambar.a_id, " & KUL.tfrm + "ambar.a_adi"
            SQLSTR += " FROM " & KUL.tfrm + "ambar INNER JOIN"
            SQLSTR += " " & KUL.tfrm + "men_sube_depo ON " & KUL.tfrm + "ambar.a_id = "
            SQLSTR += KUL.tfrm + "men_sube_depo.a_did"
            SQLSTR += " WHERE (" & KUL.tfrm & "men_sube_depo.a_sid = " & Val(L_KKON.Tag) & ")"
            T_Ambar = SQL_TABLO(SQLSTR, "T", False, False, False)

            ListBox4.ValueMember = "a_id"
            ListBox4.DisplayMember = "a_adi"
            ListBox4.DataSource = T_Ambar

            ' "İ" disables B_Kaydet, but the link buttons do not check B_Kaydet.Enabled, so links
            ' can still change in that mode.
            If Tur = "D" Then B_Kaydet.Enabled = True
            If Tur = "İ" Then B_Kaydet.Enabled = False

            ' Setting "ESKİ KAYIT" routes the next B_Kaydet to the UPDATE branch and lets the link
            ' buttons pass their "YENİ KAYIT" check.
            L_KKON.Text = "ESKİ KAYIT"
            L_KKON.ForeColor = Drawing.Color.Green
            ' Tag "1" makes TabControl1_SelectedIndexChanged let this switch to tab 1 through. It
            ' is reset to "0" right after, so user clicks on the tabs are bounced back to tab 0
            ' again.
            TabControl1.Tag = "1"
            TabControl1.SelectedIndex = 1
            TabControl1.Tag = "0"
            Tmetin1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Blanks the edit fields and rebinds ListBox2 and ListBox4 to the same joined queries used per
    ''' record, keyed on a_sid = -1.
    ''' </summary>
    Private Sub temizle()
        Tmetin1.Metin.Text = ""
        Tmetin2.Metin.Text = ""
        Tmetin3.Metin.Text = ""
        K_ID.Text = ""

        Dim SQLSTR As String = ""
        Dim T_Kullanici As New DataTable
        Dim T_Ambar As New DataTable

        SQLSTR = ""
        SQLSTR = "SELECT tbl_user.a_id, tbl_user.a_adi"
        SQLSTR += " FROM tbl_user INNER JOIN"
        SQLSTR += " " & KUL.tfrm & "men_sube_user ON tbl_user.a_id = "
        SQLSTR += KUL.tfrm & "men_sube_user.a_uid"
        ' The -1 key gives the same a_id/a_adi column layout as the per-record query, so
        ' ValueMember and DisplayMember stay valid. The list holds only links stored under a_sid
        ' -1, and ids made by B_Kaydet start at MAX(a_id)+1.
        SQLSTR += " WHERE (" & KUL.tfrm & "men_sube_user.a_sid = -1)"
        T_Kullanici = SQL_TABLO(SQLSTR, "T", False, False, False)

        ListBox2.ValueMember = "a_id"
        ListBox2.DisplayMember = "a_adi"
        ListBox2.DataSource = T_Kullanici

        SQLSTR = ""
        SQLSTR = "SELECT " & KUL.tfrm + "ambar.a_id, " & KUL.tfrm + "ambar.a_adi"
        SQLSTR += " FROM " & KUL.tfrm + "ambar INNER JOIN"
        SQLSTR += " " & KUL.tfrm + "men_sube_depo ON " & KUL.tfrm + "ambar.a_id = "
        SQLSTR += KUL.tfrm + "men_sube_depo.a_did"
        SQLSTR += " WHERE (" & KUL.tfrm & "men_sube_depo.a_sid = -1)"
        T_Ambar = SQL_TABLO(SQLSTR, "T", False, False, False)

        ListBox4.ValueMember = "a_id"
        ListBox4.DisplayMember = "a_adi"
        ListBox4.DataSource = T_Ambar
    End Sub
    Private Sub B_Cik_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Cik.Click
        ' Disposes the form outright. B_Sec, by contrast, only hides it.
        Me.Dispose()
    End Sub
    Private Sub B_Cik2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Cik2.Click
        ' While Tag is "0", the change handler re-selects index 0, so this switch needs no Tag
        ' juggling. The search is rerun so the grid shows saved changes.
        TabControl1.SelectedIndex = 0
        B_Bul.PerformClick()
    End Sub
    Private Sub Sube_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Runs on every activation, so returning to the form always puts the cursor in the search
        ' box.
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Builds the search options, the grid columns and the field navigation. It binds ListBox1 and
    ''' ListBox3 to every user and every ambar row as the pick sources, and ListBox2 and ListBox4 to
    ''' the empty-shaped link queries until a record is opened.
    ''' </summary>
    Private Sub Sube_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ComboBox1.Items.Clear()
        ComboBox1.Items.Add("Adı")
        ' "Adı" is the only search field, and B_Bul maps it to a_adi. A new entry here needs a
        ' matching Case in B_Bul, or the WHERE clause there is built with no column name.
        ComboBox1.SelectedIndex = 0

        ComboBox2.Items.Clear()
        ComboBox2.Items.Add("Benzer")
        ComboBox2.Items.Add("Ayni")
        ' The texts "Benzer" and "Ayni" are matched literally in B_Bul's Select Case. Renaming one
        ' here without changing it there leaves the operator empty.
        ComboBox2.SelectedIndex = 0

        Dim SQLSTR As String = ""
        Dim T_Kullanici As New DataTable
        Dim T_Kullanici2 As New DataTable
        Dim T_Ambar As New DataTable
        Dim T_Ambar2 As New DataTable

        Dim IZ As New Genel.IZGARA2
        Dim VFont As New Font("Arial", 10, FontStyle.Regular)
        ' The field names given here ("a_id", "a_kod", "a_adi", "a_yazyol") must match the column
        ' names of the tables later assigned to DGV1.DataSource. X_NULA lookups elsewhere also use
        ' them.
        DGV1.X_Kolon_Ekle("T", 0, "Şube Id", "a_id", 100, 100, "", "", 0,
                   True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, VFont)
        DGV1.X_Kolon_Ekle("T", 1, "Şube Kodu", "a_kod", 180, 180, "", "", 0,
                   True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, VFont)
        DGV1.X_Kolon_Ekle("T", 2, "Şube Adı", "a_adi", 400, 400, "", "", 0,
                   True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, VFont)
        DGV1.X_Kolon_Ekle("T", 3, "Adisyon Yazıcı Yolu", "a_yazyol", 400, 400, "", "", 0,
                  True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, VFont)
        DGV1.X_Tasarim_Yukle()

        Tmetin1.Yukle("kod", Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 50, "",
                      Me)
        Tmetin2.Yukle("adi", Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 150, "",
                      Me)

        '***      EYAZCM( Enter Git, Yukarı Git)       ***
        Tmetin1.ENT_GIT = Tmetin2
        ' Pressing Enter moves Tmetin1 → Tmetin2 → B_Kaydet, and up from Tmetin2 returns to
        ' Tmetin1. Tmetin3 (a_yazyol) is outside this chain.
        Tmetin1.YUK_GIT = Tmetin1
        Tmetin2.ENT_GIT = B_Kaydet
        Tmetin2.YUK_GIT = Tmetin1
        '***      EYAZCM( Enter Git, Yukarı Git)       ***

        TabControl1.SelectedIndex = 0
        ' From here on, "0" means that any tab change not wrapped in Tag "1" is sent back to tab
        ' 0.
        TabControl1.Tag = "0"

        SQLSTR = ""
        T_Kullanici = New DataTable
        T_Kullanici2 = New DataTable
        T_Ambar = New DataTable
        T_Ambar2 = New DataTable

        SQLSTR = ""
        SQLSTR = "SELECT a_id, a_adi"
        SQLSTR += " FROM tbl_user"
        ' No filter, so ListBox1 offers every tbl_user row, whether or not it is already linked.
        T_Kullanici = SQL_TABLO(SQLSTR, "T", False, False, False)

        ListBox1.ValueMember = "a_id"
        ListBox1.DisplayMember = "a_adi"
        ListBox1.DataSource = T_Kullanici

        SQLSTR = ""
        SQLSTR = "SELECT tbl_user.a_id, tbl_user.a_adi"
        SQLSTR += " FROM tbl_user INNER JOIN"
        SQLSTR += " " & KUL.tfrm & "men_sube_user ON tbl_user.a_id = "
        SQLSTR += KUL.tfrm & "men_sube_user.a_uid"
        SQLSTR += " WHERE (" & KUL.tfrm & "men_sube_user.a_sid = -1)"
        T_Kullanici2 = SQL_TABLO(SQLSTR, "T", False, False, False)

        ListBox2.ValueMember = "a_id"
        ListBox2.DisplayMember = "a_adi"
        ListBox2.DataSource = T_Kullanici2

        SQLSTR = ""
        SQLSTR = "SELECT a_id, a_adi"
        SQLSTR += " FROM " & KUL.tfrm & "ambar "
        ' Likewise unfiltered: ListBox3 offers every ambar row.
        T_Ambar = SQL_TABLO(SQLSTR, "T", False, False, False)

        ListBox3.ValueMember = "a_id"
        ListBox3.DisplayMember = "a_adi"
        ListBox3.DataSource = T_Ambar

        SQLSTR = ""
        SQLSTR = "SELECT " & KUL.tfrm + "ambar.a_id, " & KUL.tfrm + "ambar.a_adi"
        SQLSTR += " FROM " & KUL.tfrm + "ambar INNER JOIN"
        SQLSTR += " " & KUL.tfrm + "men_sube_depo ON " & KUL.tfrm + "ambar.a_id = "
        SQLSTR += KUL.tfrm + "men_sube_depo.a_did"
        SQLSTR += " WHERE (" & KUL.tfrm & "men_sube_depo.a_sid = -1)"
        T_Ambar2 = SQL_TABLO(SQLSTR, "T", False, False, False)

        ListBox4.ValueMember = "a_id"
        ListBox4.DisplayMember = "a_adi"
        ListBox4.DataSource = T_Ambar2

        Me.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' Searches sube by the chosen column and match mode, binds the result to DGV1, shows the row
    ''' count in LKAYSAY and puts the executed SQL into V_SQL.
    ''' </summary>
    Private Sub B_Bul_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Bul.Click
        Dim SQLSTR As String = ""
        Dim TABLO As New DataTable
        Dim V_Kosul As String = ""
        Dim V_Tanimlayici As String = ""
        Dim V_Deger As String = ""

        SQLSTR = ""
        TABLO = New DataTable


        V_Kosul = ""
        V_Tanimlayici = ""
        V_Deger = ""

        Select Case ComboBox1.Text
            Case "Adı" : V_Tanimlayici = "a_adi"
        End Select

        Select Case ComboBox2.Text
            ' "Benzer" appends % after the text, so it is a prefix match: "Mer" gives a_adi LIKE
            ' 'Mer%'. An empty search box gives LIKE '%', which matches every non-null a_adi.
            Case "Benzer" : V_Kosul = "LIKE" : V_Deger = "%"
            ' "Ayni" appends nothing, so "Mer" gives a_adi = 'Mer'.
            Case "Ayni" : V_Kosul = "=" : V_Deger = ""
        End Select

        SQLSTR = ""

        SQLSTR = "SELECT a_id, a_kod, a_adi, a_yazyol "
        SQLSTR += " FROM " & KUL.tfrm + "sube "
        ' The quote-doubled text sits inside one literal with V_Deger appended. When no Case above
        ' matched, V_Tanimlayici and V_Kosul remain empty strings.
        SQLSTR += " WHERE (" & V_Tanimlayici & " " & V_Kosul & " '" & Replace(TextBox1.Text, "'", "''") & "" & V_Deger & "')"
        SQLSTR += " ORDER BY " & V_Tanimlayici

        TABLO = SQL_TABLO(SQLSTR, "Sube", False, False, False)
        LKAYSAY.Text = TABLO.Rows.Count
        DGV1.DataSource = TABLO
        DGV1.Focus()
        V_SQL.Text = SQLSTR
    End Sub
    Private Sub B_Sec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Sec.Click
        Try
            ' Any failure here, such as unset CT_Kod or CT_Adi or no selected row, jumps to the
            ' Catch and leaves the form visible with nothing reported. Fields assigned before the
            ' failing line keep their new values.
            CT_Kod.metin.text = DGV1.X_NULA(DGV1.X_Secili_Satir, "a_kod")
            CT_Kod.metin.tag = DGV1.X_NULA(DGV1.X_Secili_Satir, "a_id")
            CT_Adi.text = DGV1.X_NULA(DGV1.X_Secili_Satir, "a_adi")
        Catch ex As Exception
            Exit Sub
        End Try
        ' Hiding instead of disposing keeps the form instance and its grid state alive.
        Me.Visible = False
    End Sub
    Private Sub DGV1_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Puts the editor into insert mode. temizle empties the fields and link lists, and "YENİ
    ''' KAYIT" makes B_Kaydet insert and makes the link buttons refuse to act until that insert
    ''' succeeds.
    ''' </summary>
    Private Sub B_Ekle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Ekle.Click
        temizle()
        B_Kaydet.Enabled = True
        L_KKON.Text = "YENİ KAYIT"
        L_KKON.ForeColor = Drawing.Color.Red
        ' Tag "1" lets the switch to tab 1 pass the bounce in TabControl1_SelectedIndexChanged. It
        ' is restored to "0" after the switch.
        TabControl1.Tag = "1"

        TabControl1.SelectedIndex = 1
        TabControl1.Tag = "0"
        Tmetin1.Focus()
    End Sub
    Private Sub B_Duzelt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Duzelt.Click
        Duzelt("D")
    End Sub
    Private Sub B_incele_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_incele.Click
        Duzelt("İ")
    End Sub
    Private Sub TabControl1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.Enter
    End Sub
    ''' <summary>
    ''' Gate for tab changes: when Tag is "0", the selection is forced back to 0. Tag is set to "1"
    ''' around that assignment, so the event it raises again falls through instead of recursing.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        If TabControl1.Tag = "0" Then
            TabControl1.Tag = "1"
            TabControl1.SelectedIndex = 0
            TabControl1.Tag = "0"
        End If
    End Sub
    Private Sub TextBox1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus
        ' Records the focused control in nesne. T_HBUL_GotFocus does the same for the quick-search
        ' box.
        nesne = Me.ActiveControl
    End Sub
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Enter runs the search, and focus moves to the grid only when rows came back, so an empty
        ' result keeps the cursor in the box for another try.
        If e.KeyChar = ChrW(Keys.Enter) Then
            B_Bul.PerformClick()
            e.Handled = True
            With DGV1.Rows
                If .Count <> 0 Then
                    DGV1.Focus()
                End If
            End With
        End If
        ' Escape moves to the grid without searching.
        If e.KeyChar = ChrW(Keys.Escape) Then
            e.Handled = True
            DGV1.Focus()
        End If
    End Sub
    Private Sub DGV1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        B_Duzelt.PerformClick()
    End Sub
    ''' <summary>
    ''' Enter either edits or picks, depending on CT_Mod. Both branches use PerformClick, so they
    ''' follow the same paths as the buttons.
    ''' </summary>
    Private Sub DGV1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            If CT_Mod = 0 Then
                B_Duzelt.PerformClick()
            End If
            If CT_Mod = 1 Then
                B_Sec.PerformClick()
            End If
        End If
    End Sub
    Private Sub DGV1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(Keys.Escape) Then
            e.Handled = True
            TextBox1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Saves the editor. L_KKON.Text chooses the path: "YENİ KAYIT" inserts with a new id, and
    ''' "ESKİ KAYIT" updates the row whose id is in L_KKON.Tag. Both paths reject an empty code or
    ''' name and a code already held by another row.
    ''' </summary>
    Private Sub B_Kaydet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Kaydet.Click
        Dim SQLSTR As String = ""
        Dim TKAYNAK As New DataTable

        Dim RENKODU As Long = 0
        Dim RKAYITID As Long = 0


        If L_KKON.Text = "YENİ KAYIT" Then
            ' `Or` evaluates both sides; the result is the same, since both operands are plain
            ' string comparisons.
            If Tmetin1.Metin.Text = "" Or Tmetin2.Metin.Text = "" Then
                MKUTU("Kod ve/veya Ad boş bırakılamaz.", "T", "Uyarı")
                Tmetin1.Focus()
                Exit Sub
            End If

            SQLSTR = ""
            SQLSTR = "SELECT a_kod, a_adi"
            SQLSTR += " FROM " & KUL.tfrm & "sube"
            SQLSTR += " WHERE (a_kod = '" & Replace(Tmetin1.Metin.Text, "'", "''") & "')"
            TKAYNAK = SQL_TABLO(SQLSTR, "sube", False, False, False)

            ' Only a returned row whose a_kod equals the typed code blocks the insert, and the
            ' message names that row's code and a_adi.
            If NULA(TKAYNAK, 0, "a_kod") = Tmetin1.Metin.Text Then
                MKUTU(NULA(TKAYNAK, 0, "a_kod") & " kodu " & NULA(TKAYNAK, 0, "a_adi") & " kaydı tarafından kullanılıyor. Lütfen değiştiriniz.", "T", "Uyarı")
                Tmetin1.Focus()
                Exit Sub
            End If

            SQLSTR = ""
            SQLSTR = "SELECT MAX(a_id) AS EB"
            SQLSTR += " FROM " & KUL.tfrm & "sube"
            TKAYNAK = SQL_TABLO(SQLSTR, "ebcari", False, False, False)

            ' The new id is the current maximum plus one. For example, if the largest a_id is 7,
            ' the new row gets 8. On an empty table the value comes from NULN's result for the
            ' null MAX.
            RKAYITID = NULN(TKAYNAK, 0, "EB") + 1

            SQLSTR = ""
            SQLSTR = "INSERT INTO " & KUL.tfrm & "sube"
            SQLSTR += " (a_id, a_kod, a_adi, a_yazyol )"
            SQLSTR += " VALUES ("
            SQLSTR += " " & RKAYITID & ", "
            SQLSTR += " '" & Replace(Tmetin1.Metin.Text, "'", "''") & "', "
            SQLSTR += " '" & Replace(Tmetin2.Metin.Text, "'", "''") & "', "
            SQLSTR += " '" & Replace(Tmetin3.Metin.Text, "'", "''") & "' "
            SQLSTR += " )"

            ' The second argument of SQL_KOS is True for the sube row writes and False for the
            ' link-table writes in this form.
            If SQL_KOS(SQLSTR, True) = True Then
                MKUTU("Kayıt Eklendi", "T", "Bilgi")
                ' L_KKON.Tag and K_ID take the new id, so link buttons pressed next write under
                ' it.
                L_KKON.Tag = RKAYITID
                L_KKON.Text = "ESKİ KAYIT"
                L_KKON.ForeColor = Drawing.Color.Green
                K_ID.Text = RKAYITID
                ' This Exit is needed: L_KKON now reads "ESKİ KAYIT", so without it the update
                ' block below would run at once against the row just inserted. On a failed insert
                ' the label stays "YENİ KAYIT" and that block is skipped anyway.
                Exit Sub
            Else
                MKUTU("Kayıt Eklenirken Hata Oluştu.", "T", "Hata")
            End If
        End If

        If L_KKON.Text = "ESKİ KAYIT" Then
            If Tmetin1.Metin.Text = "" Or Tmetin2.Metin.Text = "" Then
                MKUTU("Kod ve/veya Ad boş bırakılamaz.", "T", "Uyarı")
                Tmetin1.Focus()
                Exit Sub
            End If

            SQLSTR = ""
            SQLSTR = "SELECT a_id, a_kod, a_adi"
            SQLSTR += " FROM " & KUL.tfrm & "sube"
            ' The own-row exclusion lets a record keep its code. For example, editing id 3 with
            ' code "A1" passes unless some other id, such as 5, already holds "A1".
            SQLSTR += " WHERE (a_id <> " & Val(L_KKON.Tag) & ") AND (a_kod = '" & Replace(Tmetin1.Metin.Text, "'", "''") & "')"
            TKAYNAK = SQL_TABLO(SQLSTR, "Cari", False, False, False)

            If NULA(TKAYNAK, 0, "a_kod") = Tmetin1.Metin.Text Then
                MKUTU(NULA(TKAYNAK, 0, "a_kod") & " kodu " & NULA(TKAYNAK, 0, "a_adi") & " kaydı tarafından kullanılıyor. Lütfen değiştiriniz.", "T", "Uyarı")
                Tmetin1.Focus()
                Exit Sub
            End If

            SQLSTR = ""
            SQLSTR = "Update " & KUL.tfrm & "sube"
            SQLSTR += " SET "
            SQLSTR += " a_kod  = '" & Replace(Tmetin1.Metin.Text, "'", "''") & "', "
            SQLSTR += " a_adi  = '" & Replace(Tmetin2.Metin.Text, "'", "''") & "', "
            SQLSTR += " a_yazyol  = '" & Replace(Tmetin3.Metin.Text, "'", "''") & "' "
            ' The key comes from L_KKON.Tag, set by Duzelt or by a successful insert, not from the
            ' grid, so changing the grid selection after opening a record does not change which
            ' row is updated.
            SQLSTR += " WHERE(a_id = " & Val(L_KKON.Tag) & ")"

            If SQL_KOS(SQLSTR, True) = True Then
                MKUTU("Kayıt Güncellendi", "T", "Bilgi")
            Else
                MKUTU("Kayıt Güncellemede Hata Oluştu.", "T", "Hata")
            End If

            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Deletes the grid's selected row after re-checking that it exists and asking for
    ''' confirmation, then deletes its link rows.
    ''' </summary>
    Private Sub B_Sil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Sil.Click
        Dim RKAYITID As Long = 0
        Dim SQLSTR As String = ""
        Dim TKAYNAK As New DataTable

        Try
            RKAYITID = DGV1.X_NULA(DGV1.X_Secili_Satir, "a_id")
        Catch ex As Exception
            MKUTU("Silinmek İstenilen Kayıt Seçilmemiş", "T", "Uyarı")
            DGV1.Focus()
            Exit Sub
        End Try

        SQLSTR = ""
        SQLSTR = "SELECT a_id, a_kod, a_adi"
        SQLSTR += " FROM " & KUL.tfrm & "sube"
        SQLSTR += " WHERE(a_id = " & RKAYITID & ")"
        TKAYNAK = SQL_TABLO(SQLSTR, "Tablo", False, False, False)

        If TKAYNAK.Rows.Count = 0 Then
            MKUTU("Silinmek İstenilen Kayıt Bulunamıyor. Başka bir kullanıcı tarafından silinmiş olabilir.", "T", "Uyarı")
            DGV1.Focus()
            Exit Sub
        Else
            ' The "HE" prompt is compared against XL_Hayir only. Any other answer goes on to
            ' delete.
            If MKUTU(NULA(TKAYNAK, 0, "a_adi") & " kaydını silmek istiyor musunuz ? ", "HE", "Uyarı") = XL_Hayir Then
                DGV1.Focus()
                Exit Sub
            Else
                SQLSTR = ""
                SQLSTR = "DELETE FROM " & KUL.tfrm & "sube"
                SQLSTR += " WHERE(a_id = " & RKAYITID & ")"

                ' The sube row is deleted first, and a False result stops here, so the link rows
                ' in men_sube_user and men_sube_depo are removed only after the main row's delete
                ' has reported success.
                If SQL_KOS(SQLSTR, True) = False Then
                    MKUTU("Silinmek İstenilen Kayıt Bulunamıyor. Başka bir kullanıcı tarafından silinmiş olabilir.", "T", "Uyarı")
                    DGV1.Focus()
                    Exit Sub
                Else
                    SQLSTR = ""
                    SQLSTR = "DELETE FROM " & KUL.tfrm & "men_sube_user"
                    SQLSTR += " WHERE(a_sid = " & RKAYITID & ")"
                    ' The results of these two link deletes are not checked. A record with no
                    ' links also reaches "Kayıt Silindi".
                    SQL_KOS(SQLSTR, True)

                    SQLSTR = ""
                    SQLSTR = "DELETE FROM " & KUL.tfrm & "men_sube_depo"
                    SQLSTR += " WHERE(a_sid = " & RKAYITID & ")"
                    SQL_KOS(SQLSTR, True)

                    MKUTU("Kayıt Silindi", "T", "Bilgi")
                    ' Rerunning the search drops the deleted row from the grid.
                    B_Bul.PerformClick()
                    DGV1.Focus()
                End If
            End If
        End If
    End Sub
    Private Sub ComboBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox1.KeyPress
        ' ChrW(13) is Enter. Pressing it walks ComboBox1 → ComboBox2 → TextBox1, so the whole
        ' search can be driven from the keyboard.
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
            ComboBox2.Focus()
        End If
    End Sub
    Private Sub ComboBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox2.KeyPress
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
            TextBox1.Focus()
        End If
    End Sub
    Private Sub T_HBUL_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T_HBUL.GotFocus
        nesne = Me.ActiveControl
    End Sub
    Private Sub T_HBUL_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles T_HBUL.KeyPress
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
            ' Enter is the only trigger for the quick search; typing alone does nothing.
            Hizli_Bul()
        End If
    End Sub
    Private Sub T_HBUL_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_HBUL.TextChanged
    End Sub
    Private Sub Tmetin16_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub Tmetin17_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub ComboBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
            B_Kaydet.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Links the user selected in ListBox1 to the open record. Unlike Button2–Button4, it first
    ''' tries to save a record that is still new.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If L_KKON.Text = "YENİ KAYIT" Then
            B_Kaydet.PerformClick()
            ' A successful insert switches the label to "ESKİ KAYIT", so reading it again after
            ' PerformClick is how this code learns whether the save worked.
            If L_KKON.Text = "YENİ KAYIT" Then
                MKUTU("Şube Kaydı Tamamlanmadan Kullanıcılar Şubeye Bağlanamaz.", "T", "Uyarı")
                B_Kaydet.Focus()
                Exit Sub
            End If
        End If

        Dim SQLSTR As String = ""
        Dim T_Kullanici As New DataTable

        SQLSTR = ""
        T_Kullanici = New DataTable

        SQLSTR = "INSERT INTO " & KUL.tfrm & "men_sube_user (a_sid, a_uid)"
        SQLSTR += " VALUES "
        SQLSTR += " ("
        SQLSTR += " " & Val(L_KKON.Tag) & ","
        ' The a_uid comes from the bound a_id through ListBox1.ValueMember, not from the displayed
        ' name.
        SQLSTR += " " & Val(ListBox1.SelectedValue) & " "
        SQLSTR += " )"

        SQL_KOS(SQLSTR, False)

        SQLSTR = ""
        SQLSTR = "SELECT tbl_user.a_id, tbl_user.a_adi"
        SQLSTR += " FROM tbl_user INNER JOIN"
        SQLSTR += " " & KUL.tfrm & "men_sube_user ON tbl_user.a_id = "
        SQLSTR += KUL.tfrm & "men_sube_user.a_uid"
        SQLSTR += " WHERE (" & KUL.tfrm & "men_sube_user.a_sid = " & Val(L_KKON.Tag) & ")"
        ' ListBox2 is rebuilt from the database, not edited in place, so it shows what the join
        ' table now holds.
        T_Kullanici = SQL_TABLO(SQLSTR, "T", False, False, False)

        ListBox2.ValueMember = "a_id"
        ListBox2.DisplayMember = "a_adi"
        ListBox2.DataSource = T_Kullanici
    End Sub

    ''' <summary>
    ''' Links every user in ListBox1 to the open record. A record still in insert mode is refused
    ''' here without a save attempt.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        If L_KKON.Text = "YENİ KAYIT" Then
            MKUTU("Şube Kaydı Tamamlanmadan Kullanıcılar Şubeye Bağlanamaz.", "T", "Uyarı")
            B_Kaydet.Focus()
            Exit Sub
        End If

        Dim X1 As Integer = 0
        Dim SQLSTR As String = ""
        Dim T_Kullanici As New DataTable

        SQLSTR = ""
        T_Kullanici = New DataTable

        For X1 = 0 To ListBox1.Items.Count - 1
            ' Each item is selected in turn because SelectedValue is what exposes its bound a_id.
            ' ListBox1 is left on its last item afterwards.
            ListBox1.SelectedIndex = X1
            SQLSTR = "INSERT INTO " & KUL.tfrm & "men_sube_user (a_sid, a_uid)"
            SQLSTR += " VALUES "
            SQLSTR += " ("
            SQLSTR += " " & Val(L_KKON.Tag) & ","
            SQLSTR += " " & Val(ListBox1.SelectedValue) & " "
            SQLSTR += " )"
            SQL_KOS(SQLSTR, False)
        Next

        SQLSTR = ""
        SQLSTR = "SELECT tbl_user.a_id, tbl_user.a_adi"
        SQLSTR += " FROM tbl_user INNER JOIN"
        SQLSTR += " " & KUL.tfrm & "men_sube_user ON tbl_user.a_id = "
        SQLSTR += KUL.tfrm & "men_sube_user.a_uid"
        SQLSTR += " WHERE (" & KUL.tfrm & "men_sube_user.a_sid = " & Val(L_KKON.Tag) & ")"
        T_Kullanici = SQL_TABLO(SQLSTR, "T", False, False, False)

        ListBox2.ValueMember = "a_id"
        ListBox2.DisplayMember = "a_adi"
        ListBox2.DataSource = T_Kullanici
    End Sub

    ''' <summary>
    ''' Removes only the link between the open record and the user selected in ListBox2. The user's
    ''' tbl_user row is untouched.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        If L_KKON.Text = "YENİ KAYIT" Then
            MKUTU("Şube Kaydı Tamamlanmadan Kullanıcılar Şubeye Bağlanamaz.", "T", "Uyarı")
            B_Kaydet.Focus()
            Exit Sub
        End If

        Dim SQLSTR As String = ""
        Dim T_Kullanici As New DataTable

        SQLSTR = ""
        T_Kullanici = New DataTable

        SQLSTR = "DELETE "
        SQLSTR += " FROM " & KUL.tfrm & "men_sube_user"
        SQLSTR += " WHERE a_sid = " & Val(L_KKON.Tag) & " AND a_uid = " & Val(ListBox2.SelectedValue) & ""
        SQL_KOS(SQLSTR, False)

        SQLSTR = ""
        SQLSTR = "SELECT tbl_user.a_id, tbl_user.a_adi"
        SQLSTR += " FROM tbl_user INNER JOIN"
        SQLSTR += " " & KUL.tfrm & "men_sube_user ON tbl_user.a_id = "
        SQLSTR += KUL.tfrm & "men_sube_user.a_uid"
        SQLSTR += " WHERE (" & KUL.tfrm & "men_sube_user.a_sid = " & Val(L_KKON.Tag) & ")"
        T_Kullanici = SQL_TABLO(SQLSTR, "T", False, False, False)

        ListBox2.ValueMember = "a_id"
        ListBox2.DisplayMember = "a_adi"
        ListBox2.DataSource = T_Kullanici
    End Sub

    ''' <summary>
    ''' Removes every user link of the open record by matching on a_sid alone.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        If L_KKON.Text = "YENİ KAYIT" Then
            MKUTU("Şube Kaydı Tamamlanmadan Kullanıcılar Şubeye Bağlanamaz.", "T", "Uyarı")
            B_Kaydet.Focus()
            Exit Sub
        End If

        Dim SQLSTR As String = ""
        Dim T_Kullanici As New DataTable

        SQLSTR = ""
        T_Kullanici = New DataTable

        SQLSTR = "DELETE "
        SQLSTR += " FROM " & KUL.tfrm & "men_sube_user"
        SQLSTR += " WHERE a_sid = " & Val(L_KKON.Tag) & ""
        SQL_KOS(SQLSTR, False)

        SQLSTR = ""
        SQLSTR = "SELECT tbl_user.a_id, tbl_user.a_adi"
        SQLSTR += " FROM tbl_user INNER JOIN"
        SQLSTR += " " & KUL.tfrm & "men_sube_user ON tbl_user.a_id = "
        SQLSTR += KUL.tfrm & "men_sube_user.a_uid"
        SQLSTR += " WHERE (" & KUL.tfrm & "men_sube_user.a_sid = " & Val(L_KKON.Tag) & ")"
        T_Kullanici = SQL_TABLO(SQLSTR, "T", False, False, False)

        ListBox2.ValueMember = "a_id"
        ListBox2.DisplayMember = "a_adi"
        ListBox2.DataSource = T_Kullanici
    End Sub

    ''' <summary>
    ''' Links the ambar row selected in ListBox3 to the open record through men_sube_depo.a_did. It
    ''' first tries to save a new record and stops if the label is still "YENİ KAYIT" afterwards.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        If L_KKON.Text = "YENİ KAYIT" Then
            B_Kaydet.PerformClick()
            If L_KKON.Text = "YENİ KAYIT" Then
                MKUTU("Şube Kaydı Tamamlanmadan Kullanıcılar Şubeye Bağlanamaz.", "T", "Uyarı")
                B_Kaydet.Focus()
                Exit Sub
            End If
        End If

        Dim SQLSTR As String = ""
        Dim T_Kullanici As New DataTable

        SQLSTR = ""
        T_Kullanici = New DataTable

        SQLSTR = "INSERT INTO " & KUL.tfrm & "men_sube_depo (a_sid, a_did)"
        SQLSTR += " VALUES "
        SQLSTR += " ("
        SQLSTR += " " & Val(L_KKON.Tag) & ","
        SQLSTR += " " & Val(ListBox3.SelectedValue) & " "
        SQLSTR += " )"

        SQL_KOS(SQLSTR, False)

        SQLSTR = ""
        SQLSTR = "SELECT " & KUL.tfrm + "ambar.a_id, " & KUL.tfrm + "ambar.a_adi"
        SQLSTR += " FROM " & KUL.tfrm + "ambar INNER JOIN"
        SQLSTR += " " & KUL.tfrm + "men_sube_depo ON " & KUL.tfrm + "ambar.a_id = "
        SQLSTR += KUL.tfrm + "men_sube_depo.a_did"
        SQLSTR += " WHERE (" & KUL.tfrm & "men_sube_depo.a_sid = " & Val(L_KKON.Tag) & ")"
        T_Kullanici = SQL_TABLO(SQLSTR, "T", False, False, False)

        ListBox4.ValueMember = "a_id"
        ListBox4.DisplayMember = "a_adi"
        ListBox4.DataSource = T_Kullanici
    End Sub

    ''' <summary>
    ''' Links every ambar row in ListBox3 to the open record. Each item is selected in turn to read
    ''' its a_id through SelectedValue.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click

        If L_KKON.Text = "YENİ KAYIT" Then
            MKUTU("Şube Kaydı Tamamlanmadan Kullanıcılar Şubeye Bağlanamaz.", "T", "Uyarı")
            B_Kaydet.Focus()
            Exit Sub
        End If

        Dim X1 As Integer = 0
        Dim SQLSTR As String = ""
        Dim T_Kullanici As New DataTable

        SQLSTR = ""
        T_Kullanici = New DataTable

        For X1 = 0 To ListBox3.Items.Count - 1
            ListBox3.SelectedIndex = X1
            SQLSTR = "INSERT INTO " & KUL.tfrm & "men_sube_depo (a_sid, a_did)"
            SQLSTR += " VALUES "
            SQLSTR += " ("
            SQLSTR += " " & Val(L_KKON.Tag) & ","
            SQLSTR += " " & Val(ListBox3.SelectedValue) & " "
            SQLSTR += " )"
            SQL_KOS(SQLSTR, False)
        Next

        SQLSTR = ""
        SQLSTR = "SELECT " & KUL.tfrm + "ambar.a_id, " & KUL.tfrm + "ambar.a_adi"
        SQLSTR += " FROM " & KUL.tfrm + "ambar INNER JOIN"
        SQLSTR += " " & KUL.tfrm + "men_sube_depo ON " & KUL.tfrm + "ambar.a_id = "
        SQLSTR += KUL.tfrm + "men_sube_depo.a_did"
        SQLSTR += " WHERE (" & KUL.tfrm & "men_sube_depo.a_sid = " & Val(L_KKON.Tag) & ")"
        T_Kullanici = SQL_TABLO(SQLSTR, "T", False, False, False)

        ListBox4.ValueMember = "a_id"
        ListBox4.DisplayMember = "a_adi"
        ListBox4.DataSource = T_Kullanici
    End Sub

    ''' <summary>
    ''' Removes only the link between the open record and the ambar row selected in ListBox4.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click

        If L_KKON.Text = "YENİ KAYIT" Then
            MKUTU("Şube Kaydı Tamamlanmadan Kullanıcılar Şubeye Bağlanamaz.", "T", "Uyarı")
            B_Kaydet.Focus()
            Exit Sub
        End If

        Dim SQLSTR As String = ""
        Dim T_Kullanici As New DataTable

        SQLSTR = ""
        T_Kullanici = New DataTable

        SQLSTR = "DELETE "
        SQLSTR += " FROM " & KUL.tfrm & "men_sube_depo"
        SQLSTR += " WHERE a_sid = " & Val(L_KKON.Tag) & " AND a_did = " & Val(ListBox4.SelectedValue) & ""
        SQL_KOS(SQLSTR, False)

        SQLSTR = ""
        SQLSTR = "SELECT " & KUL.tfrm + "ambar.a_id, " & KUL.tfrm + "ambar.a_adi"
        SQLSTR += " FROM " & KUL.tfrm + "ambar INNER JOIN"
        SQLSTR += " " & KUL.tfrm + "men_sube_depo ON " & KUL.tfrm + "ambar.a_id = "
        SQLSTR += KUL.tfrm + "men_sube_depo.a_did"
        SQLSTR += " WHERE (" & KUL.tfrm & "men_sube_depo.a_sid = " & Val(L_KKON.Tag) & ")"
        T_Kullanici = SQL_TABLO(SQLSTR, "T", False, False, False)

        ListBox4.ValueMember = "a_id"
        ListBox4.DisplayMember = "a_adi"
        ListBox4.DataSource = T_Kullanici

    End Sub

    ''' <summary>
    ''' Removes every ambar link of the open record by matching on a_sid alone.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        If L_KKON.Text = "YENİ KAYIT" Then
            MKUTU("Şube Kaydı Tamamlanmadan Kullanıcılar Şubeye Bağlanamaz.", "T", "Uyarı")
            B_Kaydet.Focus()
            Exit Sub
        End If

        Dim SQLSTR As String = ""
        Dim T_Kullanici As New DataTable

        SQLSTR = ""
        T_Kullanici = New DataTable

        SQLSTR = "DELETE "
        SQLSTR += " FROM " & KUL.tfrm & "men_sube_depo"
        SQLSTR += " WHERE a_sid = " & Val(L_KKON.Tag) & ""
        SQL_KOS(SQLSTR, False)

        SQLSTR = ""
        SQLSTR = "SELECT " & KUL.tfrm + "ambar.a_id, " & KUL.tfrm + "ambar.a_adi"
        SQLSTR += " FROM " & KUL.tfrm + "ambar INNER JOIN"
        SQLSTR += " " & KUL.tfrm + "men_sube_depo ON " & KUL.tfrm + "ambar.a_id = "
        SQLSTR += KUL.tfrm + "men_sube_depo.a_did"
        SQLSTR += " WHERE (" & KUL.tfrm & "men_sube_depo.a_sid = " & Val(L_KKON.Tag) & ")"
        T_Kullanici = SQL_TABLO(SQLSTR, "T", False, False, False)

        ListBox4.ValueMember = "a_id"
        ListBox4.DisplayMember = "a_adi"
        ListBox4.DataSource = T_Kullanici
    End Sub

    Private Sub DGV1_XGrid_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV1.XGrid_DoubleClick
        B_Duzelt.PerformClick()
    End Sub

    ''' <summary>
    ''' Does the same reset as B_Ekle but leaves the current tab selected, so from tab 1 it starts a
    ''' new record in place.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        temizle()
        B_Kaydet.Enabled = True
        L_KKON.Text = "YENİ KAYIT"
        L_KKON.ForeColor = Drawing.Color.Red
        Tmetin1.Focus()
    End Sub
End Class
