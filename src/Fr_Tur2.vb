' Manages rows of TBL_FR_GRUP2, each holding a name and a parent id (a_a_id) that points to a row
' in TBL_FR_GRUP1. Users search from the list tab, then add, edit, view or delete rows. Edit and
' view open the detail tab, and B_Kaydet_Click saves the result. L_KKON carries the shared state
' between these steps: its Text is "YENİ KAYIT" or "ESKİ KAYIT" and picks insert or update, and
' its Tag holds the a_id being edited. The tabs can change only when code first sets
' TabControl1.Tag to "1", so switching tabs by mouse is blocked.
Imports DevExpress.XtraEditors
Imports eyaz.eyazdll4

Public Class Fr_Tur2
    ''' <summary>
    ''' Declared without a type, so both are Object.
    ''' </summary>
    Public CT_Kod, CT_Adi
    ''' <summary>
    ''' Decides what Enter on the grid does. 0 opens the selected row for editing, and 1 clicks
    ''' B_Sec, which hides the form.
    ''' </summary>
    Public CT_Mod As Integer = 0

    Public Sub EYAZ_KeyPress(ByVal Ad As String, ByVal Sender As Object, ByVal e As KeyPressEventArgs)
        ' Esc clicks B_Cik2, which returns to the list tab rather than closing the form.
        If e.KeyChar = Chr(27) Then
            e.Handled = True
            B_Cik2.PerformClick()
        End If
    End Sub
    Public Sub EYAZ_KeyDown(ByVal Ad As String, ByVal Sender As Object, ByVal e As KeyEventArgs)
        ' Alt+K moves focus to the save button.
        If e.Alt = True And e.KeyCode = Keys.K Then
            e.Handled = True
            B_Kaydet.Focus()

        End If

    End Sub
    Public Sub EYAZ_LostFocus(ByVal Ad As String, ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Tur "D" opens the row with saving enabled, and "İ" opens it with saving disabled. Any other
    ''' value leaves B_Kaydet.Enabled as it was.
    ''' </summary>
    Private Sub Duzelt(ByVal Tur As String)
        Dim A_Id As Int64 = 0
        Dim A_Sql As Int64 = 0
        Dim S_Sql As String = ""

        Dim Dt0 As New DataTable
        Dim ST0 As String = ""
        Dim DT1 As New DataTable
        Dim DT2 As New DataTable

        ' Clears the name box first, so a failed lookup below leaves no stale name behind.
        Temizle()

        Try
            ' Reads ids from the grid's selected row. An exception here is treated as "no row
            ' selected", and the method stops.
            A_Id = DGV1.X_NULA(DGV1.X_Secili_Satir, "a_id")
            A_Sql = DGV1.X_NULA(DGV1.X_Secili_Satir, "a_a_id")


        Catch ex As Exception
            eyaz.eyazdll4.MKUTU("Düzeltilmek İstenilen Kayıt Seçilmemiş", "T", "Uyarı")
            DGV1.Focus()
            Exit Sub
        End Try

        S_Sql = ""

        S_Sql = "SELECT a_id, a_adi, a_a_id "
        S_Sql = S_Sql & " FROM TBL_FR_GRUP2"
        S_Sql = S_Sql & " WHERE(a_id = " & A_Id & ")"


        ' Reloads the row from the database by a_id, so a row deleted since the last search is
        ' caught by the empty-result check.
        Dt0 = eyaz.eyazdll4.SQL_TABLO(S_Sql, "Tablo", False, False, False)

        If Dt0.Rows.Count = 0 Then
            eyaz.eyazdll4.MKUTU("Düzeltilmek İstenilen Kayıt Bulunamıyor. Başka bir kullanıcı tarafından silinmiş olabilir.", "T", "Uyarı")
            DGV1.Focus()

            Exit Sub
        End If

        ' The Tag keeps the edited a_id. The update branch of B_Kaydet_Click later uses it in both
        ' its duplicate check and its WHERE clause.
        L_KKON.Tag = eyaz.eyazdll4.NULN(Dt0, 0, "a_id")
        Tmetin2.Metin.Text = eyaz.eyazdll4.NULA(Dt0, 0, "a_adi")

        ' Looks up the parent's name in TBL_FR_GRUP1 and sets it as the combo text. This selects
        ' the matching bound item, so SelectedValue gives the parent id.
        ComboBox3.Text = eyaz.eyazdll4.VT_BILGI("TBL_FR_GRUP1", "a_id", "a_adi", eyaz.eyazdll4.NULN(Dt0, 0, "a_a_id"))

        If Tur = "D" Then
            B_Kaydet.Enabled = True
        End If

        If Tur = "İ" Then
            B_Kaydet.Enabled = False

        End If

        ' This exact text makes B_Kaydet_Click take the update branch.
        L_KKON.Text = "ESKİ KAYIT"
        L_KKON.ForeColor = System.Drawing.Color.Green

        ' Sets Tag to "1" so the tab guards allow this switch, then sets it back to "0" to lock
        ' the tabs again.
        TabControl1.Tag = "1"
        TabControl1.SelectedIndex = 1
        TabControl1.Tag = "0"

        Tmetin2.Focus()

    End Sub


    Private Sub Temizle()
        Tmetin2.Metin.Text = ""


    End Sub

    Private Sub B_Cik_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Cik.Click
        ' Disposes the form outright. B_Cik2 only changes the tab.
        Dispose()

    End Sub

    Private Sub B_Cik2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Cik2.Click
        TabControl1.Tag = "1"
        TabControl1.SelectedIndex = 0
        TabControl1.Tag = "0"

    End Sub

    ''' <summary>
    ''' Builds the search combos and the grid columns, sets up the name editor, and binds ComboBox3
    ''' to every TBL_FR_GRUP1 row. It then locks the tabs on the list tab.
    ''' </summary>
    Private Sub Firma_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ST As String = ""
        Dim DT As New DataTable
        ComboBox1.Items.Clear()

        ComboBox1.Items.Add("Adı")
        ComboBox1.SelectedIndex = 0
        ComboBox2.Items.Clear()

        ComboBox2.Items.Add("Benzer")
        ComboBox2.Items.Add("Ayni")

        ComboBox2.SelectedIndex = 0

        Dim IZ1 As New Genel.IZGARA2
        Dim YZ_Font As System.Drawing.Font = New System.Drawing.Font("Arial", 10, System.Drawing.FontStyle.Regular)
        ' Columns are bound by the field names returned from B_Bul's query. The a_id and a_a_id
        ' columns get width 0 but stay available to X_NULA in Duzelt and B_Sil.
        DGV1.X_Kolon_Ekle("T", 0, "Alt Tür Id", "a_id", 0, 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, YZ_Font)
        DGV1.X_Kolon_Ekle("T", 1, "Tür Adı", "AD_TUR", 250, 250, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, YZ_Font)
        DGV1.X_Kolon_Ekle("T", 2, "Alt Tür Adı", "a_adi", 500, 500, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, YZ_Font)
        DGV1.X_Kolon_Ekle("T", 3, "Tür Id", "a_a_id", 0, 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, YZ_Font)
        DGV1.X_Tasarim_Yukle()

        Tmetin2.ENT_GIT = B_Kaydet
        Tmetin2.YUK_GIT = Tmetin2
        Tmetin2.Yukle("Tmetin2", Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 200, "", Me)

        ST = ""
        ST = "SELECT a_id, a_adi FROM TBL_FR_GRUP1"
        DT = eyaz.eyazdll4.SQL_TABLO(ST, "Tablo", False, False, False)

        ' DisplayMember shows the parent name, while ValueMember makes SelectedValue return its
        ' a_id. B_Kaydet_Click relies on that value.
        ComboBox3.DisplayMember = "a_adi"
        ComboBox3.ValueMember = "a_id"
        ComboBox3.DataSource = DT

        TabControl1.SelectedIndex = 0
        ' Tag "0" is the locked state that TabControl1_Selecting and SelectedIndexChanged check.
        TabControl1.Tag = "0"
    End Sub

    Private Sub B_Bul_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Bul.Click
        Dim S_Sql As String = ""
        Dim Dt0 As New DataTable

        Dim A_Kosul As String
        Dim A_Sembol1 As String
        Dim A_Sembol2 As String
        A_Kosul = ""

        A_Sembol1 = ""
        A_Sembol2 = ""

        ' The field combo has only "Adı", which maps to M.a_adi. Any other text leaves A_Kosul
        ' empty.
        Select Case ComboBox1.Text
            Case "Adı"
                A_Kosul = "M.a_adi"
            Case Else
        End Select

        ' "Benzer" builds a prefix match and "Ayni" builds an exact match. For example, typing Ab
        ' with "Benzer" gives WHERE (M.a_adi LIKE 'Ab%').
        Select Case ComboBox2.Text
            Case "Benzer"
                A_Sembol1 = "LIKE"
                A_Sembol2 = "%"
            Case "Ayni"
                A_Sembol1 = "="
                A_Sembol2 = ""
            Case Else
        End Select

        S_Sql = ""

        S_Sql = "SELECT M.a_id, T.a_adi AS AD_TUR, M.a_adi, M.a_a_id"
        S_Sql = S_Sql & " FROM        "
        S_Sql = S_Sql & " TBL_FR_GRUP2 AS M INNER JOIN"
        ' The inner join lists only rows whose a_a_id matches an existing TBL_FR_GRUP1 row, and it
        ' supplies the parent name as AD_TUR.
        S_Sql = S_Sql & " TBL_FR_GRUP1 AS T ON M.a_a_id = T.a_id"
        ' Single quotes in the search text are doubled. For example, O'K becomes 'O''K%'.
        S_Sql = S_Sql & " WHERE (" & A_Kosul & " " & A_Sembol1 & " '" & Replace(TextBox1.Text, "'", "''") & "" & A_Sembol2 & "')"
        S_Sql = S_Sql & " ORDER BY M.a_adi"

        Dt0 = eyaz.eyazdll4.SQL_TABLO(S_Sql, "T", False, False, False)


        ' Shows the number of matching rows, and V_SQL below shows the exact query that was run.
        LKAYSAY.Text = Dt0.Rows.Count

        DGV1.DataSource = Dt0

        DGV1.Focus()

        V_SQL.Text = S_Sql

    End Sub



    Private Sub B_Sec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Sec.Click
        ' Hides the form instead of disposing it, so the form object and its grid's selected row
        ' stay alive.
        Me.Visible = False
    End Sub


    ''' <summary>
    ''' Puts the detail tab into insert mode. The "YENİ KAYIT" text routes B_Kaydet_Click to the
    ''' INSERT branch.
    ''' </summary>
    Private Sub B_Ekle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Ekle.Click
        Temizle()

        B_Kaydet.Enabled = True
        L_KKON.Text = "YENİ KAYIT"
        L_KKON.ForeColor = System.Drawing.Color.Red

        TabControl1.Tag = "1"
        TabControl1.SelectedIndex = 1
        TabControl1.Tag = "0"

        Tmetin2.Focus()


    End Sub

    Private Sub B_Duzelt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Duzelt.Click
        Duzelt("D")
    End Sub

    Private Sub B_incele_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_incele.Click
        Duzelt("İ")
    End Sub
    Private Sub TabControl1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.Enter

    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Acts as a second guard. If the index changes while the tabs are locked, it forces the
        ' list tab back, setting Tag to "1" during the change so the Selecting handler lets it
        ' through.
        If TabControl1.Tag = "0" Then
            TabControl1.Tag = "1"
            TabControl1.SelectedIndex = 0
            TabControl1.Tag = "0"
        End If


    End Sub

    Private Sub TextBox1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus

    End Sub

   
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Enter runs the search and moves focus to the grid only when rows came back. With no
        ' results, focus stays in the search box.
        If e.KeyChar = Chr(13) Then
            B_Bul.PerformClick()
            e.Handled = True
            Dim SATIRSAY As eyaz.XGrid.Satirlar = DGV1.Rows
            If SATIRSAY.Count <> 0 Then
                DGV1.Focus()
            End If
        End If


        If e.KeyChar = Chr(27) Then
            e.Handled = True
            DGV1.Focus()
        End If


    End Sub

    ''' <summary>
    ''' A double click behaves like the edit button, so it opens the row with saving enabled.
    ''' </summary>
    Private Sub DGV1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV1.XGrid_DoubleClick
        B_Duzelt.PerformClick()
    End Sub

    Private Sub DGV1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown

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

    Private Sub DGV1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DGV1.KeyPress
        If e.KeyChar = Chr(27) Then
            e.Handled = True
            TextBox1.Focus()
        End If
    End Sub

    Private Sub B_Kaydet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Kaydet.Click
        Dim S_Sql As String = ""
        Dim DT0 As New DataTable
        Dim A_ID As Int64 = 0
        Dim A_SQL As Int64 = 0

        ' Val of a null or missing SelectedValue is 0, so saving is blocked until a parent type is
        ' chosen.
        If Val(ComboBox3.SelectedValue) = 0 Then
            eyaz.eyazdll4.MKUTU("Rapor Türü Boş Olamaz.", "T", "Uyarı")
            ComboBox3.Focus()
            Exit Sub
        End If
        If Tmetin2.Metin.Text = "" Then
            eyaz.eyazdll4.MKUTU("Ad boş bırakılamaz.", "T", "Uyarı")
            Tmetin2.Focus()
            Exit Sub
        End If

        ' The mode comes from L_KKON's text. If the text is neither value, the method does
        ' nothing.
        If L_KKON.Text = "YENİ KAYIT" Then
            S_Sql = ""
            S_Sql = "SELECT a_adi"
            S_Sql = S_Sql & " FROM TBL_FR_GRUP2"
            S_Sql = S_Sql & " WHERE (a_adi = '" & Replace(Tmetin2.Metin.Text, "'", "''") & "')"
            ' The duplicate check is scoped to the parent. The same name is allowed under a
            ' different a_a_id.
            S_Sql = S_Sql & " AND (a_a_id = " & Val(ComboBox3.SelectedValue) & ")"

            DT0 = eyaz.eyazdll4.SQL_TABLO(S_Sql, "ODA", False, False, False)
            ' Blocks the insert only when the first row returned matches the entered name exactly.
            If eyaz.eyazdll4.NULA(DT0, 0, "a_adi") = Tmetin2.Metin.Text Then
                eyaz.eyazdll4.MKUTU(eyaz.eyazdll4.NULA(DT0, 0, "a_adi") & " kayıt Zaten Var. Lütfen değiştiriniz.", "T", "Uyarı")
                Tmetin2.Focus()
                Exit Sub
            End If


            S_Sql = ""
            S_Sql = "SELECT MAX(a_id) AS EB"
            S_Sql = S_Sql & " FROM TBL_FR_GRUP2"


            DT0 = eyaz.eyazdll4.SQL_TABLO(S_Sql, "firma", False, False, False)
            ' The new id is the current maximum plus one. For example, if the maximum a_id is 41,
            ' the insert uses 42.
            A_ID = eyaz.eyazdll4.NULN(DT0, 0, "EB") + 1

            S_Sql = ""
            S_Sql = "INSERT INTO TBL_FR_GRUP2"
            S_Sql = S_Sql & " (a_id, a_adi, a_a_id)"
            S_Sql = S_Sql & " VALUES ("
            S_Sql = S_Sql & " " & A_ID & ", "
            S_Sql = S_Sql & " '" & Replace(Tmetin2.Metin.Text, "'", "''") & "', "
            S_Sql = S_Sql & " " & Val(ComboBox3.SelectedValue) & " "
            S_Sql = S_Sql & " )"

            ' On success the form returns to the list tab and reruns the last search, so the new
            ' row appears there.
            If eyaz.eyazdll4.SQL_KOS(S_Sql, True) = True Then

                eyaz.eyazdll4.MKUTU("Kayıt Eklendi", "T", "Bilgi")

                TabControl1.Tag = "1"
                TabControl1.SelectedIndex = 0
                TabControl1.Tag = "0"


                B_Bul.PerformClick()
            Else
                eyaz.eyazdll4.MKUTU("Kayıt Eklenirken Hata Oluştu.", "T", "Hata")

            End If

        ElseIf L_KKON.Text = "ESKİ KAYIT" Then
            S_Sql = ""
            S_Sql = "SELECT a_id, a_adi"
            S_Sql = S_Sql & " FROM TBL_FR_GRUP2"
            ' Leaves out the record being edited, so saving it with its own unchanged name does
            ' not count as a duplicate.
            S_Sql = S_Sql & " WHERE (a_id <> " & Val(L_KKON.Tag) & ")"
            S_Sql = S_Sql & " AND (a_adi = '" & Replace(Tmetin2.Metin.Text, "'", "''") & "')"
            S_Sql = S_Sql & " AND (a_a_id = " & Val(ComboBox3.SelectedValue) & ")"
            DT0 = eyaz.eyazdll4.SQL_TABLO(S_Sql, "Firma", False, False, False)

            If eyaz.eyazdll4.NULA(DT0, 0, "a_adi") = Tmetin2.Metin.Text Then

                eyaz.eyazdll4.MKUTU(eyaz.eyazdll4.NULA(DT0, 0, "a_adi") & " kayıt zaten kullanılıyor. Lütfen değiştiriniz.", "T", "Uyarı")
                Tmetin2.Focus()

                Exit Sub
            End If


            S_Sql = ""
            S_Sql = "Update TBL_FR_GRUP2"
            S_Sql = S_Sql & " SET "
            S_Sql = S_Sql & " a_adi   = '" & Replace(Tmetin2.Metin.Text, "'", "''") & "', "
            S_Sql = S_Sql & " a_a_id  =  " & Val(ComboBox3.SelectedValue) & " "
            ' Updates the row whose a_id is held in L_KKON.Tag, which Duzelt set. This branch
            ' stays on the detail tab and does not refresh the grid.
            S_Sql = S_Sql & " WHERE(a_id = " & Val(L_KKON.Tag) & ")"

            If eyaz.eyazdll4.SQL_KOS(S_Sql, True) = True Then
                eyaz.eyazdll4.MKUTU("Kayıt Güncellendi", "T", "Bilgi")

            Else
                eyaz.eyazdll4.MKUTU("Kayıt Güncellemede Hata Oluştu.", "T", "Hata")
            End If

        End If


    End Sub


    Private Sub B_Sil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Sil.Click
        Dim A_Id As Int64 = 0

        Dim S_Sql As String = ""
        Dim Dt0 As New DataTable

        Try
            ' As in Duzelt, an exception reading the selected row means nothing is selected.
            A_Id = DGV1.X_NULA(DGV1.X_Secili_Satir, "a_id")

        Catch ex As Exception
            eyaz.eyazdll4.MKUTU("Silinmek İstenilen Kayıt Seçilmemiş", "T", "Uyarı")
            DGV1.Focus()
            Exit Sub
        End Try

        S_Sql = ""
        S_Sql = "SELECT  a_id, a_adi "
        S_Sql = S_Sql & " FROM TBL_FR_GRUP2"
        S_Sql = S_Sql & " WHERE(a_id = " & A_Id & ")"


        ' Rereads the row, both to confirm it still exists and to get its name for the
        ' confirmation prompt.
        Dt0 = eyaz.eyazdll4.SQL_TABLO(S_Sql, "Tablo", False, False, False)

        If Dt0.Rows.Count = 0 Then
            eyaz.eyazdll4.MKUTU("Silinmek İstenilen Kayıt Bulunamıyor. Başka bir kullanıcı tarafından silinmiş olabilir.", "T", "Uyarı")
            DGV1.Focus()

            Exit Sub
        End If

        ' "HE" asks MKUTU for a yes/no answer. Only the XL_Hayir result cancels the delete.
        If eyaz.eyazdll4.MKUTU(eyaz.eyazdll4.NULA(Dt0, 0, "a_adi") & " kaydını silmek istiyor musunuz ? ", "HE", "Uyarı") = eyaz.eyazdll4.XL_Hayir Then
            DGV1.Focus()
            Exit Sub
        End If

        S_Sql = ""
        S_Sql = "DELETE FROM TBL_FR_GRUP2"
        S_Sql = S_Sql & " WHERE(a_id = " & A_Id & ")"

        ' A false result from SQL_KOS is reported as the row having already been removed.
        If eyaz.eyazdll4.SQL_KOS(S_Sql, True) = False Then
            eyaz.eyazdll4.MKUTU("Silinmek İstenilen Kayıt Bulunamıyor. Başka bir kullanıcı tarafından silinmiş olabilir.", "T", "Uyarı")
            DGV1.Focus()

            Exit Sub
        End If
        eyaz.eyazdll4.MKUTU("Kayıt Silindi", "T", "Bilgi")
        ' Reruns the search so the deleted row disappears from the grid.
        B_Bul.PerformClick()
        DGV1.Focus()

    End Sub

    Private Sub ComboBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox1.KeyPress
        ' Enter moves focus through ComboBox1, then ComboBox2, then the search box.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            ComboBox2.Focus()
        End If

    End Sub

    Private Sub ComboBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox2.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            TextBox1.Focus()
        End If

    End Sub

  
   
    Private Sub TabControl1_Selecting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles TabControl1.Selecting
        ' Cancels every tab change while Tag is "0". Code must set Tag to "1" before it changes
        ' SelectedIndex, or the change is refused.
        If TabControl1.Tag = "0" Then
            e.Cancel = True
        End If

    End Sub

  
End Class
