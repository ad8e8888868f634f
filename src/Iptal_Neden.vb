' Maintains the rows of the men_iptal_neden table (a_id, a_kod, a_adi) through a search list on
' tab 0 and an edit panel on tab 1. Searches fill DGV1, and Duzelt reloads the selected row into
' Tmetin1/Tmetin2. B_Kaydet then chooses between insert and update from L_KKON.Text ("YENİ KAYIT"
' or "ESKİ KAYIT"), and L_KKON.Tag carries the row's a_id. TabControl1.Tag acts as a gate: the
' SelectedIndexChanged handler snaps back to tab 0 unless Tag is "1", so every programmatic tab
' switch sets "1" first and restores "0" after. When the form is used as a picker, B_Sec writes
' the chosen row into the caller-supplied CT_Kod/CT_Adi and hides the form.
Imports eyaz.eyazdll4
Imports eyaz.eyazdll4.KUL

Public Class Iptal_Neden
    ''' <summary>
    ''' Untyped, so B_Sec reaches CT_Kod.metin.text/tag and CT_Adi.text by late binding. The caller
    ''' must assign both before B_Sec is used, otherwise the assignments there fail inside its Try
    ''' and the form stays open.
    ''' </summary>
    Public CT_Kod
    Public CT_Adi
    ''' <summary>
    ''' Read only by DGV1_KeyDown: 0 makes Enter in the grid open the row for editing, 1 makes it
    ''' select the row for the caller; any other value makes Enter do nothing.
    ''' </summary>
    Public CT_Mod As Integer = 0
    Public Sub EYAZ_KeyPress(ByVal Ad As String, ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Escape goes through B_Cik2, so leaving the edit panel this way still gets the
        ' unsaved-changes prompt.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Escape) Then
            e.Handled = True
            B_Cik2.PerformClick()
        End If
    End Sub
    Public Sub EYAZ_KeyDown(ByVal Ad As String, ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Alt+K only moves focus to the save button; it does not save.
        If e.Alt And e.KeyCode = Keys.K Then
            e.Handled = True
            B_Kaydet.Focus()
        End If
    End Sub
    Public Sub EYAZ_LostFocus(ByVal Ad As String, ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Exact-match lookup on a_kod from T_HBUL. A hit is bound to the grid and opened through
    ''' Duzelt in edit mode. A miss offers to start a new record with the typed text as its code.
    ''' </summary>
    Private Sub Hizli_Bul()
        Dim SQL As String = ""
        Dim TABLO As New DataTable
        Dim SQL_KOS1 As String = ""
        Dim SQL_OP As String = ""
        Dim SQL_WILD As String = ""
        Dim SQL_EK As String = ""

        SQL = ""
        SQL = "SELECT a_id, a_kod, a_adi "
        SQL = SQL & " FROM " & tfrm & "men_iptal_neden"
        ' Single quotes are doubled to keep the literal closed, e.g. typing O'K produces a_kod =
        ' 'O''K'.
        SQL = SQL & " WHERE (a_kod =  '" & Replace(T_HBUL.Text, "'", "''") & "')"
        SQL = SQL & " ORDER BY a_kod"
        TABLO = SQL_TABLO(SQL, "POL_CARI", False, False, False)
        If TABLO.Rows.Count > 0 Then
            DGV1.DataSource = TABLO
            Duzelt("D")
        Else
            If MKUTU("Aranılan Kayıt Bulunamadı. Yeni bir kayıt oluşturulsun mu ? ", "EH", "Uyarı") = XL_Evet Then
                ' The order matters: B_Ekle clears both fields through temizle, so the typed code
                ' must be filled in after the click, not before.
                B_Ekle.PerformClick()
                Tmetin1.Metin.Text = T_HBUL.Text
            Else
                T_HBUL.Focus()
                T_HBUL.SelectAll()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Reloads the grid's selected row from the database by a_id, so the panel shows current data
    ''' rather than grid contents. Tur "D" enables saving and "İ" disables it for view-only; any
    ''' other value leaves B_Kaydet as it was.
    ''' </summary>
    Private Sub Duzelt(ByVal Tur As String)
        Dim ID As Long = 0
        Dim SQL As String = ""
        Dim DCARI As New DataTable
        Dim DTEMP As New DataTable

        ' Clearing first means a failed selection or lookup below leaves the panel empty instead
        ' of showing a previous record.
        Call temizle()

        Try
            ' Any exception while reading the selected row's a_id is treated as "nothing
            ' selected".
            ID = DGV1.X_NULA(DGV1.X_Secili_Satir, "a_id")
        Catch ex As Exception
            MKUTU("Düzeltilmek İstenilen Kayıt Seçilmemiş", "T", "Uyarı")
            DGV1.Focus()
            Exit Sub
        End Try

        SQL = ""
        SQL = "SELECT a_id, a_kod, a_adi "
        SQL = SQL & " FROM " & tfrm & "men_iptal_neden"
        SQL = SQL & " WHERE(a_id = " & ID & ")"
        DCARI = SQL_TABLO(SQL, "Tablo", False, False, False)
        If DCARI.Rows.Count = 0 Then
            MKUTU("Düzeltilmek İstenilen Kayıt Bulunamıyor. Başka bir kullanıcı tarafından silinmiş olabilir.", "T", "Uyarı")
            DGV1.Focus()
            Exit Sub
        End If


        'Tabloda ilgili kayıtların gösterilmesi
        L_KKON.Tag = NULA(DCARI, 0, "a_id")
        Tmetin1.Metin.Text = NULA(DCARI, 0, "a_kod")
        ' Tag keeps the code as loaded, while Text is what the user edits.
        Tmetin1.Metin.Tag = NULA(DCARI, 0, "a_kod")
        Tmetin2.Metin.Text = NULA(DCARI, 0, "a_adi")

        If Tur = "D" Then B_Kaydet.Enabled = True
        If Tur = "İ" Then B_Kaydet.Enabled = False
        ' With this label, the next B_Kaydet runs the update branch against the a_id just stored
        ' in L_KKON.Tag.
        L_KKON.Text = "ESKİ KAYIT"
        L_KKON.ForeColor = Color.Green
        ' Tag "1" lets the switch to tab 1 pass the SelectedIndexChanged gate. Resetting it to "0"
        ' blocks the user from changing tabs by clicking the headers.
        TabControl1.Tag = "1"
        TabControl1.SelectedIndex = 1
        TabControl1.Tag = "0"
        Tmetin1.Focus()
    End Sub
    Private Sub temizle()
        Tmetin1.Metin.Text = ""
        Tmetin2.Metin.Text = ""
    End Sub
    Private Sub B_Cik_Click(sender As Object, e As EventArgs) Handles B_Cik.Click
        ' Disposes the whole form with no unsaved-changes check, unlike B_Cik2.
        Me.Dispose()
    End Sub
    Private Sub B_Cik2_Click(sender As Object, e As EventArgs) Handles B_Cik2.Click

        ' The prompt appears only when a field's Modified flag is set and saving is enabled, so
        ' view-only mode ("İ") returns to the list silently.
        Dim LDEGISIKLIK As Boolean = False
        If Tmetin1.Metin.Modified = True Then LDEGISIKLIK = True
        If Tmetin2.Metin.Modified = True Then LDEGISIKLIK = True

        If LDEGISIKLIK = True And B_Kaydet.Enabled = True Then
            If MKUTU("Değişiklikleri Kaydetmeden çıkmak istiyormusunuz ? ", "EH", "Uyarı") = XL_Hayir Then
                Tmetin1.Focus()
                Exit Sub
            End If
        End If
        TabControl1.SelectedIndex = 0

    End Sub
    Private Sub Iptal_Neden_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        TextBox1.Focus()
    End Sub
    Private Sub Iptal_Neden_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '##################################### ON HAZIRLIKLAR ##############################################

        'ÜST PANEL ARAMA EKRANI
        ComboBox1.Items.Clear()
        ' These item texts are matched literally by the Select Case blocks in B_Bul_Click, so
        ' renaming an item here needs the matching Case changed too.
        ComboBox1.Items.Add("Adı")
        ComboBox1.SelectedIndex = 0
        ComboBox2.Items.Clear()
        ComboBox2.Items.Add("Benzer")
        ComboBox2.Items.Add("Ayni")
        ComboBox2.SelectedIndex = 0

        'IZGARA
        Dim ODEK_Izgara As New Genel.IZGARA2
        Dim LFONT As New Font("Arial", 10, FontStyle.Regular)

        ' Column 0 is bound to a_id, the column Duzelt, B_Sil and B_Sec read from the selected row
        ' through X_NULA.
        DGV1.X_Kolon_Ekle("T", 0, "Neden Id", "a_id", 0, 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, LFONT)
        DGV1.X_Kolon_Ekle("T", 1, ODEK_Izgara.T_Kod, ODEK_Izgara.AD_Kod, ODEK_Izgara.G_Kod, ODEK_Izgara.WG_Kod, ODEK_Izgara.F_Kod, ODEK_Izgara.CF_kod, ODEK_Izgara.TR_Kod, True, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, LFONT)
        DGV1.X_Kolon_Ekle("T", 2, ODEK_Izgara.T_Adi, ODEK_Izgara.AD_adi, ODEK_Izgara.G_Adi, ODEK_Izgara.WG_adi, ODEK_Izgara.F_Kod, ODEK_Izgara.CF_kod, ODEK_Izgara.TR_Kod, True, True, Color.WhiteSmoke, Color.DarkBlue, Windows.Forms.DataGridViewColumnSortMode.Automatic, LFONT)
        DGV1.X_Tasarim_Yukle()

        Tmetin1.ENT_GIT = Tmetin2
        Tmetin1.YUK_GIT = Tmetin1
        Tmetin2.ENT_GIT = B_Kaydet
        Tmetin2.YUK_GIT = Tmetin1

        Tmetin1.Yukle("kod", Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 50, "", Me)
        Tmetin2.Yukle("adi", Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 150, "", Me)

        ' Start on the list tab with the gate closed.
        TabControl1.SelectedIndex = 0
        TabControl1.Tag = "0"

    End Sub
    Private Sub B_Bul_Click(sender As Object, e As EventArgs) Handles B_Bul.Click

        Dim SQL As String = ""
        Dim TABLO As New DataTable
        Dim SQL_KOS1 As String = ""
        Dim SQL_OP As String = ""
        Dim SQL_WILD As String = ""
        Dim SQL_EK As String = ""

        ' "Benzer" gives a prefix match and "Ayni" an exact match on a_adi. For example, "Kar"
        ' with Benzer yields a_adi LIKE 'Kar%', and with Ayni yields a_adi = 'Kar'. SQL_EK stays
        ' empty here, so it adds nothing between the text and the wildcard.
        Select Case ComboBox1.Text
            Case "Adı" : SQL_KOS1 = tfrm & "men_iptal_neden.a_adi"

        End Select

        Select Case ComboBox2.Text
            Case "Benzer"
                SQL_OP = "LIKE"
                SQL_WILD = "%"
            Case "Ayni"
                SQL_OP = "="
                SQL_WILD = ""
        End Select

        SQL = ""
        SQL = "SELECT TOP 100 PERCENT " & tfrm & "men_iptal_neden.a_id, " & tfrm & "men_iptal_neden.a_kod, " & tfrm & "men_iptal_neden.a_adi "
        SQL = SQL & " FROM " & tfrm & "men_iptal_neden"
        SQL = SQL & " WHERE (" & SQL_KOS1 & " " & SQL_OP & " '" & Replace(TextBox1.Text, "'", "''") & SQL_EK & SQL_WILD & "')"
        SQL = SQL & " ORDER BY " & SQL_KOS1
        TABLO = SQL_TABLO(SQL, "iptal_neden", False, False, False)
        ' LKAYSAY shows the row count and V_SQL shows the exact statement that was run.
        LKAYSAY.Text = TABLO.Rows.Count
        DGV1.DataSource = TABLO
        DGV1.Focus()
        V_SQL.Text = SQL
    End Sub
    ''' <summary>
    ''' Copies the selected row's a_kod and a_id into CT_Kod's metin text and tag, and a_adi into
    ''' CT_Adi. The form is then hidden rather than disposed. Any failure is swallowed and the form
    ''' stays visible.
    ''' </summary>
    Private Sub B_Sec_Click(sender As Object, e As EventArgs) Handles B_Sec.Click

        Try
            CT_Kod.metin.text = DGV1.X_NULA(DGV1.X_Secili_Satir, "a_kod")
            CT_Kod.metin.tag = DGV1.X_NULA(DGV1.X_Secili_Satir, "a_id")
            CT_Adi.text = DGV1.X_NULA(DGV1.X_Secili_Satir, "a_adi")
        Catch ex As Exception

            Exit Sub
        End Try
        Me.Visible = False
    End Sub
    Private Sub DGV1_Click(sender As Object, e As EventArgs)
        Try
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Puts the panel into insert mode. L_KKON.Tag is left as it was, but the insert branch of
    ''' B_Kaydet never reads it before overwriting it.
    ''' </summary>
    Private Sub B_Ekle_Click(sender As Object, e As EventArgs) Handles B_Ekle.Click
        Call temizle()
        B_Kaydet.Enabled = True
        L_KKON.Text = "YENİ KAYIT"
        L_KKON.ForeColor = Color.Red
        TabControl1.Tag = "1"
        TabControl1.SelectedIndex = 1
        TabControl1.Tag = "0"
        Tmetin1.Focus()
    End Sub
    Private Sub B_Duzelt_Click(sender As Object, e As EventArgs) Handles B_Duzelt.Click
        Call Duzelt("D")
    End Sub
    Private Sub B_incele_Click(sender As Object, e As EventArgs) Handles B_incele.Click
        Call Duzelt("İ")
    End Sub
    Private Sub TabControl1_Enter(sender As Object, e As EventArgs) Handles TabControl1.Enter

    End Sub
    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        ' The gate itself: a change made while Tag is "0" is forced back to tab 0. Tag is raised
        ' to "1" during the reset so the change made here passes the gate.
        If TabControl1.Tag = "0" Then
            TabControl1.Tag = "1"
            TabControl1.SelectedIndex = 0
            TabControl1.Tag = "0"
        End If
    End Sub
    Private Sub TextBox1_GotFocus(sender As Object, e As EventArgs) Handles TextBox1.GotFocus
        ' Records the focused search box in the shared NESNE variable.
        NESNE = Me.ActiveControl
    End Sub
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            B_Bul.PerformClick()
            e.Handled = True
            ' Focus moves to the grid only when the search returned rows, so an empty result
            ' leaves the cursor in the search box.
            If DGV1.Rows.Count <> 0 Then
                DGV1.Focus()
            End If
        End If
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Escape) Then
            e.Handled = True
            DGV1.Focus()
        End If
    End Sub
    Private Sub DGV1_DoubleClick(sender As Object, e As EventArgs)
        B_Duzelt.PerformClick()
    End Sub
    Private Sub DGV1_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Both checks run in turn, and CT_Mod decides which action the Enter key triggers.
            If CT_Mod = 0 Then
                B_Duzelt.PerformClick()
            End If
            If CT_Mod = 1 Then
                B_Sec.PerformClick()
            End If
        End If
    End Sub
    Private Sub DGV1_KeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Escape) Then
            e.Handled = True
            TextBox1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Branches on L_KKON.Text. Both branches reject an empty code or name and refuse a code
    ''' already used by another row.
    ''' </summary>
    Private Sub B_Kaydet_Click(sender As Object, e As EventArgs) Handles B_Kaydet.Click

        'SADECE KAYIT BUTONU
        Dim SQL As String = ""
        Dim TABLO As New DataTable
        Dim sID As Long = 0
        Dim SID0 As Long = 0

        If L_KKON.Text = "YENİ KAYIT" Then

            If Tmetin1.Metin.Text = "" Or Tmetin2.Metin.Text = "" Then
                MKUTU("Kod ve/veya Ad boş bırakılamaz.", "T", "Uyarı")
                Tmetin1.Focus()
                Exit Sub
            End If

            'Kayıt var mı bak varsa uyarı ver
            SQL = ""
            SQL = "SELECT a_kod, a_adi"
            SQL = SQL & " FROM " & tfrm & "men_iptal_neden"
            SQL = SQL & " WHERE (a_kod = '" & Replace(Tmetin1.Metin.Text, "'", "''") & "')"
            TABLO = SQL_TABLO(SQL, "Cari", False, False, False)
            ' The typed code must be non-empty to get this far, so a match here means another row
            ' already holds this code.
            If NULA(TABLO, 0, "a_kod") = Tmetin1.Metin.Text Then
                MKUTU(NULA(TABLO, 0, "a_kod") & " kodu " & NULA(TABLO, 0, "a_adi") & " üyesi tarafından kullanılıyor. Lütfen değiştiriniz.", "T", "Uyarı")
                Tmetin1.Focus()
                Exit Sub
            End If

            SQL = ""
            SQL = "SELECT MAX(a_id) AS EB"
            SQL = SQL & " FROM " & tfrm & "men_iptal_neden"
            TABLO = SQL_TABLO(SQL, "ebcari", False, False, False)
            ' The new id is the current maximum plus one, e.g. a largest a_id of 41 gives 42.
            SID0 = NULN(TABLO, 0, "EB") + 1

            'Kayıtı oluştur
            SQL = ""
            SQL = "INSERT INTO " & tfrm & "men_iptal_neden"
            SQL = SQL & " (a_id, a_kod, a_adi)"
            SQL = SQL & " VALUES ("
            SQL = SQL & " " & SID0 & ", "
            SQL = SQL & " '" & Replace(Tmetin1.Metin.Text, "'", "''") & "', "
            SQL = SQL & " '" & Replace(Tmetin2.Metin.Text, "'", "''") & "' "
            SQL = SQL & " )"
            ' On success the panel switches to "ESKİ KAYIT" with the new id, so a later save
            ' updates this same row. Exit Sub is required because otherwise the "ESKİ KAYIT" block
            ' below would run an update at once.
            If SQL_KOS(SQL, True) = True Then
                MKUTU("Kayıt Eklendi", "T", "Bilgi")
                L_KKON.Text = "ESKİ KAYIT"
                L_KKON.Tag = SID0
                L_KKON.ForeColor = Color.Green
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

            'Kayıt var mı bak varsa uyarı ver
            SQL = ""
            SQL = "SELECT a_id, a_kod, a_adi"
            SQL = SQL & " FROM " & tfrm & "men_iptal_neden"
            ' The record's own id is excluded so that saving without changing its code is not
            ' flagged as a duplicate. Val turns the Tag into a number, e.g. a Tag of 7 gives a_id
            ' <> 7.
            SQL = SQL & " WHERE (a_id <> " & Val(L_KKON.Tag) & ") AND (a_kod = '" & Replace(Tmetin1.Metin.Text, "'", "''") & "')"
            TABLO = SQL_TABLO(SQL, "Cari", False, False, False)
            If NULA(TABLO, 0, "a_kod") = Tmetin1.Metin.Text Then
                MKUTU(NULA(TABLO, 0, "a_kod") & " kodu " & NULA(TABLO, 0, "a_adi") & " üyesi tarafından kullanılıyor. Lütfen değiştiriniz.", "T", "Uyarı")
                Tmetin1.Focus()
                Exit Sub
            End If

            'Kayıtı güncelle
            SQL = ""
            SQL = "Update " & tfrm & "men_iptal_neden"
            SQL = SQL & " SET "
            SQL = SQL & " a_kod = '" & Replace(Tmetin1.Metin.Text, "'", "''") & "', "
            SQL = SQL & " a_adi = '" & Replace(Tmetin2.Metin.Text, "'", "''") & "' "
            SQL = SQL & " WHERE(a_id = " & Val(L_KKON.Tag) & ")"
            If SQL_KOS(SQL, True) = True Then
                MKUTU("Kayıt Güncellendi", "T", "Bilgi")
            Else
                MKUTU("Kayıt Güncellemede Hata Oluştu.", "T", "Hata")
            End If

        End If

    End Sub
    ''' <summary>
    ''' Re-reads the selected row to confirm it still exists and to show its name in the
    ''' confirmation. It deletes by a_id, then re-runs B_Bul with the current criteria to refresh
    ''' the list.
    ''' </summary>
    Private Sub B_Sil_Click(sender As Object, e As EventArgs) Handles B_Sil.Click

        Dim ID As Long = 0
        Dim SQL As String = ""
        Dim DCARI As New DataTable

        Try
            ID = DGV1.X_NULA(DGV1.X_Secili_Satir, "a_id")
        Catch ex As Exception
            MKUTU("Silinmek İstenilen Kayıt Seçilmemiş", "T", "Uyarı")
            DGV1.Focus()
            Exit Sub
        End Try

        SQL = ""
        SQL = "SELECT a_id, a_kod, a_adi "
        SQL = SQL & " FROM " & tfrm & "men_iptal_neden"
        SQL = SQL & " WHERE(a_id = " & ID & ")"
        DCARI = SQL_TABLO(SQL, "Tablo", False, False, False)
        If DCARI.Rows.Count = 0 Then
            MKUTU("Silinmek İstenilen Kayıt Bulunamıyor. Başka bir kullanıcı tarafından silinmiş olabilir.", "T", "Uyarı")
            DGV1.Focus()
            Exit Sub
        End If

        If MKUTU(NULA(DCARI, 0, "a_adi") & " kaydını silmek istiyor musunuz ? ", "HE", "Uyarı") = XL_Hayir Then
            DGV1.Focus()
            Exit Sub
        End If

        SQL = ""
        SQL = "DELETE FROM " & tfrm & "men_iptal_neden"
        SQL = SQL & " WHERE(a_id = " & ID & ")"
        ' A failed delete is reported with the same "not found" message as a missing row.
        If SQL_KOS(SQL, True) = False Then
            MKUTU("Silinmek İstenilen Kayıt Bulunamıyor. Başka bir kullanıcı tarafından silinmiş olabilir.", "T", "Uyarı")
            DGV1.Focus()
            Exit Sub
        End If
        MKUTU("Kayıt Silindi", "T", "Bilgi")
        B_Bul.PerformClick()
        DGV1.Focus()

    End Sub

    Private Sub ComboBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ComboBox1.KeyPress
        ' Enter walks the search bar: ComboBox1, then ComboBox2, then TextBox1.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            e.Handled = True
            ComboBox2.Focus()
        End If
    End Sub
    Private Sub ComboBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ComboBox2.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            e.Handled = True
            TextBox1.Focus()
        End If
    End Sub
    Private Sub T_HBUL_GotFocus(sender As Object, e As EventArgs) Handles T_HBUL.GotFocus
        NESNE = Me.ActiveControl
    End Sub
    Private Sub T_HBUL_KeyPress(sender As Object, e As KeyPressEventArgs) Handles T_HBUL.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            e.Handled = True
            Call Hizli_Bul()
        End If
    End Sub

    Private Sub Tmetin1_xEYAZ_KeyDown(sender As Object, e As KeyEventArgs) Handles Tmetin1.xEYAZ_KeyDown
        ' F5 and F7 both pass the current text to Kod_URET; F5 names column a_id and F7 names
        ' a_kod.
        If e.KeyCode = Keys.F5 Then Tmetin1.Metin.Text = Kod_URET(Tmetin1.Metin.Text, tfrm & "men_iptal_neden", "a_id")
        ' In a single-line If, every statement after the colon belongs to the Then, so
        ' Tmetin1.Focus runs only on F6.
        If e.KeyCode = Keys.F6 Then Tmetin1.Metin.Text = BARKOD_URET("EAN13") : Tmetin1.Focus()

        If e.KeyCode = Keys.F7 Then
            Tmetin1.Metin.Text = Kod_URET(Tmetin1.Metin.Text, tfrm & "men_iptal_neden", "a_kod")
            TextBox1.Focus()
        End If

    End Sub
    Private Sub DGV1_XGrid_DoubleClick(sender As Object, e As EventArgs) Handles DGV1.XGrid_DoubleClick
        B_Duzelt.PerformClick()
    End Sub
    ''' <summary>
    ''' Same reset as B_Ekle, except it does not switch tabs, so it stays on the tab that is
    ''' currently shown.
    ''' </summary>
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Call temizle()
        B_Kaydet.Enabled = True
        L_KKON.Text = "YENİ KAYIT"
        L_KKON.ForeColor = Color.Red
        Tmetin1.Focus()
    End Sub
End Class
