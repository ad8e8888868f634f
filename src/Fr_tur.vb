' Maintains the id/name rows of TBL_FR_GRUP1 through a two-tab form: the first tab searches and
' lists rows in DGV1, and the second edits one name in Tmetin2. Edit, view and delete all re-read
' the selected row by a_id from the database before acting. Duzelt and B_Ekle set L_KKON's text to
' the mode ("ESKİ KAYIT" or "YENİ KAYIT") and its Tag to the edited id, and B_Kaydet reads both.
' Tabs can change only from code: each switch sets TabControl1.Tag to "1", changes SelectedIndex,
' then sets Tag back to "0" to relock.
Imports eyaz.eyazdll4

Public Class Fr_tur
    Public CT_Kod
    Public CT_Adi
    ''' <summary>
    ''' Chooses what Enter in the grid does: 0 opens the selected row for editing, 1 clicks B_Sec,
    ''' which hides the form. Other values make Enter do nothing.
    ''' </summary>
    Public CT_Mod As Integer = 0

    Sub EYAZ_KeyPress(ByVal Ad As String, ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Escape clicks B_Cik2, which returns to the list tab rather than closing the form.
        If e.KeyChar = Chr(27) Then
            e.Handled = True
            B_Cik2.PerformClick()
        End If
    End Sub
    Sub EYAZ_KeyDown(ByVal Ad As String, ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Alt+K only moves focus to the save button; the user still has to press it.
        If e.Alt And e.KeyCode = Keys.K Then
            e.Handled = True
            B_Kaydet.Focus()
        End If
    End Sub
    Sub EYAZ_LostFocus(ByVal Ad As String, ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Tur "D" opens the selected row for editing with save enabled, and "İ" opens it for viewing
    ''' with save disabled. Any other value leaves the save button as it was. The name comes from a
    ''' fresh query rather than the grid, so the edit page shows the stored value.
    ''' </summary>
    Private Sub Duzelt(ByVal Tur As String)
        Dim DUZ_PAR As Int64 = 0
        Dim SQLL As String = ""
        Dim TBL As New DataTable
        Dim TBL2 As New DataTable
        temizle()

        Try
            ' Any exception from reading or converting the selected row's a_id is treated as
            ' "nothing selected".
            DUZ_PAR = DGV1.X_NULA(DGV1.X_Secili_Satir, "a_id")
        Catch ex As Exception
            MKUTU("Düzeltilmek İstenilen Kayıt Seçilmemiş", "T", "Uyarı")
            DGV1.Focus() : Exit Sub
        End Try
        SQLL = ""
        SQLL = "SELECT  a_id, a_adi "
        SQLL = SQLL & " FROM TBL_FR_GRUP1"
        SQLL = SQLL & " WHERE(a_id = " & DUZ_PAR & ")"
        TBL = SQL_TABLO(SQLL, "Tablo", False, False, False)
        ' No rows means the row was removed after the grid was loaded.
        If TBL.Rows.Count = 0 Then
            MKUTU("Düzeltilmek İstenilen Kayıt Bulunamıyor. Başka bir kullanıcı tarafından silinmiş olabilir.", "T", "Uyarı")
            DGV1.Focus() : Exit Sub
        End If

        ' B_Kaydet later reads this id with Val, both to exclude the row from its duplicate check
        ' and to target its UPDATE.
        L_KKON.Tag = NULN(TBL, 0, "a_id")
        Tmetin2.Metin.Text = NULA(TBL, 0, "a_adi")

        If Tur = "D" Then B_Kaydet.Enabled = True
        If Tur = "İ" Then B_Kaydet.Enabled = False
        ' This text is the mode flag that B_Kaydet compares literally, so both places must use the
        ' same wording.
        L_KKON.Text = "ESKİ KAYIT"
        L_KKON.ForeColor = Color.Green
        ' Tag "1" lets the switch through Selecting and SelectedIndexChanged, and the following
        ' "0" locks the tabs again.
        TabControl1.Tag = "1"
        TabControl1.SelectedIndex = 1
        TabControl1.Tag = "0"
        Tmetin2.Focus()

    End Sub
    ''' <summary>
    ''' Clears only the name box; L_KKON.Tag keeps the last edited id, which the new-record branch
    ''' of B_Kaydet does not read.
    ''' </summary>
    Private Sub temizle()
        Tmetin2.Metin.Text = ""
    End Sub
    Private Sub B_Cik_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Cik.Click
        ' Disposes the whole form, unlike B_Cik2, which only switches tabs.
        Dispose()
    End Sub

    Private Sub B_Cik2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Cik2.Click
        TabControl1.Tag = "1"
        TabControl1.SelectedIndex = 0
        TabControl1.Tag = "0"
    End Sub

    Private Sub Firma_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComboBox1.Items.Clear()
        ComboBox1.Items.Add("Adı") : ComboBox1.SelectedIndex = 0
        ComboBox2.Items.Clear()
        ' These item texts must match the Case labels in B_Bul, or ALAN or SART stays empty.
        ComboBox2.Items.Add("Benzer") : ComboBox2.Items.Add("Ayni") : ComboBox2.SelectedIndex = 0


        Dim IZG1 As New Genel.IZGARA2, ATAMA As Font
        ATAMA = New Font("Arial", 10, FontStyle.Regular)
        ' Adds grid columns bound to a_id and a_adi; Duzelt and B_Sil read the "a_id" column of
        ' the selected row.
        DGV1.X_Kolon_Ekle("T", 0, "Tur Id", "a_id", 0, 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, ATAMA)

        DGV1.X_Kolon_Ekle("T", 1, "Tür Adı", "a_adi", 500, 500, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, ATAMA)
        DGV1.X_Tasarim_Yukle()

        Tmetin2.ENT_GIT = B_Kaydet
        Tmetin2.YUK_GIT = Tmetin2
        Tmetin2.Yukle("Tmetin2", Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 200, "", Me)
        ' The form starts on the list tab with the tab lock on.
        TabControl1.SelectedIndex = 0
        TabControl1.Tag = "0"


    End Sub


    Private Sub B_Bul_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Bul.Click
        Dim SQLL As String = ""
        Dim TBL As New DataTable
        Dim ALAN As String = ""
        Dim SART As String = ""
        Dim SARTA1 As String = ""
        Dim SARTA2 As String = ""

        ' "Benzer" gives a prefix match and "Ayni" an exact one. For example, typing Ab gives
        ' a_adi LIKE 'Ab%' or a_adi = 'Ab'. An empty box with "Benzer" gives LIKE '%'.
        Select Case ComboBox1.Text
            Case "Adı"
                ALAN = "a_adi"
        End Select
        Select Case ComboBox2.Text
            Case "Benzer"
                SART = "LIKE"
                SARTA1 = "%"
            Case "Ayni"
                SART = "="
                SARTA1 = ""
        End Select
        SQLL = ""
        SQLL = "SELECT  a_id, a_adi "
        SQLL = SQLL & " FROM TBL_FR_GRUP1"
        ' Doubling single quotes keeps the text inside the literal: O'Neil becomes 'O''Neil'.
        SQLL = SQLL & " WHERE (" & ALAN & " " & SART & " '" & TextBox1.Text.Replace("'", "''") & "" & SARTA1 & "')"
        SQLL = SQLL & " ORDER BY a_adi "

        TBL = SQL_TABLO(SQLL, "T", False, False, False)
        ' Shows the row count, binds the result to the grid and shows the SQL text in V_SQL.
        LKAYSAY.Text = TBL.Rows.Count
        DGV1.DataSource = TBL
        DGV1.Focus()
        V_SQL.Text = SQLL
    End Sub

    Private Sub B_Sec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Sec.Click
        ' Hides the form instead of disposing it, so the instance and its controls stay alive.
        Me.Visible = False
    End Sub

    Private Sub B_Ekle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Ekle.Click
        temizle()
        B_Kaydet.Enabled = True
        L_KKON.Text = "YENİ KAYIT"
        L_KKON.ForeColor = Color.Red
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

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Catches index changes made while locked, including any that get past Selecting, and
        ' snaps back to the list tab.
        If TabControl1.Tag = "0" Then
            TabControl1.Tag = "1"
            TabControl1.SelectedIndex = 0
            TabControl1.Tag = "0"
        End If
    End Sub

    Private Sub TextBox1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus

    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Enter runs the search and moves to the grid only if it returned rows; Escape moves to
        ' the grid directly.
        If e.KeyChar = Chr(13) Then
            B_Bul.PerformClick()
            e.Handled = True
            With DGV1.Rows
                If .Count <> 0 Then DGV1.Focus()
            End With
        End If
        If e.KeyChar = Chr(27) Then
            e.Handled = True
            DGV1.Focus()
        End If
    End Sub

    Private Sub DGV1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV1.XGrid_DoubleClick
        ' A double-click always opens the row for editing, whatever CT_Mod is.
        B_Duzelt.PerformClick()
    End Sub

    Private Sub DGV1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            If CT_Mod = 0 Then B_Duzelt.PerformClick()
            If CT_Mod = 1 Then B_Sec.PerformClick()
        End If
    End Sub

    Private Sub DGV1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DGV1.KeyPress
        If e.KeyChar = Chr(27) Then
            e.Handled = True
            TextBox1.Focus()
        End If
    End Sub

    Private Sub B_Kaydet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Kaydet.Click
        Dim SQLL As String = ""
        Dim TBL As New DataTable
        Dim ID As Int64 = 0
        Dim DUZ_PAR As Int64 = 0
        ' Only a completely empty name is rejected; a name made only of spaces passes.
        If Tmetin2.Metin.Text = "" Then
            MKUTU("Ad boş bırakılamaz.", "T", "Uyarı")
            Tmetin2.Focus() : Exit Sub
        End If
        If L_KKON.Text = "YENİ KAYIT" Then
            SQLL = ""
            SQLL = "SELECT a_adi"
            SQLL = SQLL & " FROM TBL_FR_GRUP1"
            SQLL = SQLL & " WHERE (a_adi = '" & Tmetin2.Metin.Text.Replace("'", "''") & "')"
            TBL = SQL_TABLO(SQLL, "ODA", False, False, False)
            ' A match means the exact name already exists, so a second row with the same name is
            ' refused.
            If NULA(TBL, 0, "a_adi") = Tmetin2.Metin.Text Then
                MKUTU("Bu Kayıt Zaten Var. Lütfen Adı değiştiriniz.", "T", "Uyarı")
                Tmetin2.Focus() : Exit Sub
            End If
            SQLL = ""
            SQLL = "SELECT MAX(a_id) AS EB"
            SQLL = SQLL & " FROM TBL_FR_GRUP1"
            TBL = SQL_TABLO(SQLL, "firma", False, False, False)
            ' The new id is one above the current maximum; for example, a maximum of 7 gives 8.
            ID = NULN(TBL, 0, "EB") + 1
            SQLL = ""
            SQLL = "INSERT INTO TBL_FR_GRUP1"
            SQLL = SQLL & " (a_id, a_adi)"
            SQLL = SQLL & " VALUES ("
            SQLL = SQLL & " " & ID & ", "
            SQLL = SQLL & " '" & Tmetin2.Metin.Text.Replace("'", "''") & "' "
            SQLL = SQLL & " )"
            If SQL_KOS(SQLL, True) = True Then
                MKUTU("Kayıt Eklendi", "T", "Bilgi")
                ' After a successful insert, returns to the list and reruns the last search so the
                ' new row can appear.
                TabControl1.Tag = "1"
                TabControl1.SelectedIndex = 0
                TabControl1.Tag = "0"
                B_Bul.PerformClick()
            Else
                MKUTU("Kayıt Eklenirken Hata Oluştu.", "T", "Hata")
            End If

        ElseIf L_KKON.Text = "ESKİ KAYIT" Then
            SQLL = ""
            SQLL = "SELECT a_id, a_adi"
            SQLL = SQLL & " FROM TBL_FR_GRUP1"
            ' Excludes the edited row itself, so saving an unchanged name is not reported as a
            ' duplicate.
            SQLL = SQLL & " WHERE (a_id <> " & Val(L_KKON.Tag) & ") AND (a_adi = '" & Tmetin2.Metin.Text.Replace("'", "''") & "')"
            TBL = SQL_TABLO(SQLL, "Firma", False, False, False)
            If NULA(TBL, 0, "a_adi") = Tmetin2.Metin.Text Then
                MKUTU(NULA(TBL, 0, "a_adi") & " başka bir kayıt tarafından kullanılıyor. Lütfen değiştiriniz.", "T", "Uyarı")
                Tmetin2.Focus()
                Exit Sub
            End If
            SQLL = ""
            SQLL = "Update TBL_FR_GRUP1"
            SQLL = SQLL & " SET "
            SQLL = SQLL & " a_adi   = '" & Tmetin2.Metin.Text.Replace("'", "''") & "' "
            SQLL = SQLL & " WHERE(a_id = " & Val(L_KKON.Tag) & ")"
            ' After an update the form stays on the edit tab and the grid is not refreshed.
            If SQL_KOS(SQLL, True) = True Then
                MKUTU("Kayıt Güncellendi", "T", "Bilgi")
            Else
                MKUTU("Kayıt Güncellemede Hata Oluştu.", "T", "Hata")
            End If
        End If
    End Sub

    Private Sub B_Sil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Sil.Click
        Dim SIL_PAR As Int64 = 0
        Dim SQLL As String = ""
        Dim TBL As New DataTable
        Try
            SIL_PAR = DGV1.X_NULA(DGV1.X_Secili_Satir, "a_id")
        Catch ex As Exception
            MKUTU("Silinmek İstenilen Kayıt Seçilmemiş", "T", "Uyarı")
            DGV1.Focus() : Exit Sub
        End Try
        SQLL = ""
        SQLL = "SELECT  a_id, a_adi "
        SQLL = SQLL & " FROM TBL_FR_GRUP1"
        SQLL = SQLL & " WHERE(a_id = " & SIL_PAR & ")"
        TBL = SQL_TABLO(SQLL, "Tablo", False, False, False)
        ' The row is re-checked first so the confirmation message can show its current name.
        If TBL.Rows.Count = 0 Then
            MKUTU("Silinmek İstenilen Kayıt Bulunamıyor. Başka bir kullanıcı tarafından silinmiş olabilir.", "T", "Uyarı")
            DGV1.Focus() : Exit Sub
        End If
        ' "HE" asks a yes/no question; a XL_Hayir answer cancels the delete.
        If MKUTU(NULA(TBL, 0, "a_adi") & " kaydını silmek istiyor musunuz ? ", "HE", "Uyarı") = XL_Hayir Then DGV1.Focus() : Exit Sub
        SQLL = ""
        SQLL = "DELETE FROM TBL_FR_GRUP1"
        SQLL = SQLL & " WHERE(a_id = " & SIL_PAR & ")"
        ' Any failure reported by SQL_KOS is shown with the same "not found" message as a missing
        ' row.
        If SQL_KOS(SQLL, True) = False Then
            MKUTU("Silinmek İstenilen Kayıt Bulunamıyor. Başka bir kullanıcı tarafından silinmiş olabilir.", "T", "Uyarı")
            DGV1.Focus() : Exit Sub
        End If
        MKUTU("Kayıt Silindi", "T", "Bilgi")
        B_Bul.PerformClick()
        DGV1.Focus()
    End Sub

    Private Sub ComboBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox1.KeyPress
        ' Enter moves from ComboBox1 to ComboBox2, then to TextBox1, where Enter runs the search.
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

    Private Sub TabControl1_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles TabControl1.Selecting
        ' Cancels tab clicks by the user while the lock is on, so only the buttons and keys can
        ' change tabs.
        If TabControl1.Tag = "0" Then e.Cancel = True
    End Sub
End Class
