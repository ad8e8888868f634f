''' <summary>
''' A form that lists, adds, updates and deletes tbl_mahalle rows scoped by five combo boxes:
''' ComboBox5, ComboBox2 and ComboBox6 cascade from tbl_ulke to tbl_il to tbl_ilce, and ComboBox3
''' feeds ComboBox1 for company and branch. goster rebuilds the grid from the current combo values
''' and runs after every selection change and every write. Clicking a grid row copies that row into
''' Tmetin1, Tmetin2 and the combos, and stores its a_id in Tmetin1.Metin.Tag. Update and delete
''' read the target record from that Tag, so a row must be clicked before either one can run.
''' </summary>
Public Class mahalle
    Sub EYAZ_KeyPress(ByVal Ad As String, ByVal Sender As Object, ByVal e As KeyPressEventArgs)
        ' Chr(27) is the Escape key. Marking it handled and clicking B_Cik2 makes Escape use the
        ' same path as the button, which disposes the form.
        If e.KeyChar = Chr(27) Then
            e.Handled = True
            B_Cik2.PerformClick()
        End If
    End Sub
    Sub EYAZ_KeyDown(ByVal Ad As String, ByVal Sender As Object, ByVal e As KeyEventArgs)
    End Sub
    Sub EYAZ_LostFocus(ByVal Ad As String, ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub
    Private Sub mahalle_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim FARENHAYT As New IZGARA2
        Dim BUYUKYAZI As New Font("Arial", 10, FontStyle.Regular)

        ' Columns 0–4 hold keys with width 0, and columns 5–9 are the visible ones. The fifth
        ' argument of each call must match a column name returned by goster, because
        ' DGV1_CellClick reads the cells back by those names.
        FARENHAYT.Kolon_Ekle(Me.DGV1, "T", 0, "Id", "a_id", 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, BUYUKYAZI)
        FARENHAYT.Kolon_Ekle(DGV1, "T", 1, "ulkeId", "a_ulkeid", 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, BUYUKYAZI)
        FARENHAYT.Kolon_Ekle(DGV1, "T", 2, "ilId", "a_ilid", 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, BUYUKYAZI)
        FARENHAYT.Kolon_Ekle(DGV1, "T", 3, "ilceId", "a_ilceid", 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, BUYUKYAZI)
        FARENHAYT.Kolon_Ekle(DGV1, "T", 4, "subeId", "a_subeid", 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, BUYUKYAZI)

        FARENHAYT.Kolon_Ekle(DGV1, "T", 5, "Mahalle Adı", "a_adi", 350, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, BUYUKYAZI)
        FARENHAYT.Kolon_Ekle(DGV1, "T", 6, "Ülkesi", "ulkead", 350, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, BUYUKYAZI)
        FARENHAYT.Kolon_Ekle(DGV1, "T", 7, "İli", "ilad", 350, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, BUYUKYAZI)
        FARENHAYT.Kolon_Ekle(DGV1, "T", 8, "İlçesi", "ilcead", 350, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, BUYUKYAZI)
        FARENHAYT.Kolon_Ekle(DGV1, "T", 9, "Sırası", "a_sira", 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, BUYUKYAZI)


        ' Through ENT_GIT, Tmetin1 points to Tmetin2 and Tmetin2 points to Button2, so the chain
        ' ends at the add button. YUK_GIT points both boxes back at Tmetin1.
        Tmetin1.ENT_GIT = Tmetin2
        Tmetin1.YUK_GIT = Tmetin1
        Tmetin2.ENT_GIT = Button2
        Tmetin2.YUK_GIT = Tmetin1
        Tmetin1.Yukle("ad", Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 150, "", Me)
        Tmetin2.Yukle("sira", Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 5, "", Me)
        ' Order matters here. Each list is loaded from the SelectedValue of the list before it:
        ' country, then province, then district, and company before branch.
        Genel.ULKE_YUKLE(Me.ComboBox5)
        Genel.IL_YUKLE(Me.ComboBox2, Val(Me.ComboBox5.SelectedValue))
        Genel.ILCE_YUKLE(Me.ComboBox6, Val(Me.ComboBox2.SelectedValue))
        Genel.SIRKET_YUKLE(Me.ComboBox3)
        Genel.SUBE_YUKLE(Me.ComboBox1, Val(Me.ComboBox3.SelectedValue))
        ' Assigning Text can change the selection and raise ComboBox5_SelectedIndexChanged, which
        ' reloads the lower lists and calls goster. Any exception from Parametre or from the
        ' assignment is swallowed, so the lists keep their loaded defaults.
        Try
            Me.ComboBox5.Text = Parametre(-1, "052")
        Catch ex As Exception

        End Try
        Try
            Me.ComboBox2.Text = Parametre(-1, "056")
        Catch ex As Exception

        End Try
        ' This call runs last, so the grid matches whatever selections survived the defaults set
        ' above.
        goster()

    End Sub

    Private Sub B_Cik2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Cik2.Click
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Builds a SELECT that filters on all five combo values and joins tbl_ulke, tbl_il and
    ''' tbl_ilce for the name columns, then binds DGV1 to the result. For example, combo values 1,
    ''' 34, 7, 2 and 5 give WHERE a_ulkeid=1 AND a_ilid=34 AND a_ilceid=7 AND a_sirketid=2 AND
    ''' a_subeid=5. An unselected combo puts 0 in its condition. Because the joins are INNER, a row
    ''' without a matching country, province or district row is not listed.
    ''' </summary>
    Sub goster()
        Dim SORGU As String = ""
        Dim TABLO As New DataTable
        SORGU = ""
        SORGU = ""
        SORGU = "SELECT tbl_mahalle.a_id, tbl_mahalle.a_ulkeid, tbl_mahalle.a_ilid, tbl_mahalle.a_ilceid, tbl_mahalle.a_subeid, tbl_mahalle.a_adi, tbl_ulke.a_adi AS ulkead, "
        SORGU = SORGU & " tbl_il.a_adi AS ilad, tbl_ilce.a_adi AS ilcead, tbl_mahalle.a_sira"
        SORGU = SORGU & " FROM tbl_mahalle INNER JOIN"
        SORGU = SORGU & " tbl_ulke ON tbl_mahalle.a_ulkeid = tbl_ulke.a_id INNER JOIN"
        SORGU = SORGU & " tbl_il ON tbl_mahalle.a_ilid = tbl_il.a_id INNER JOIN"
        ' The district join matches on two columns: tbl_ilce.a_bid against the row's a_ilid, and
        ' tbl_ilce.a_id against a_ilceid.
        SORGU = SORGU & " tbl_ilce ON tbl_mahalle.a_ilid = tbl_ilce.a_bid AND tbl_mahalle.a_ilceid = tbl_ilce.a_id"
        SORGU = SORGU & " WHERE (tbl_mahalle.a_ulkeid = " & Val(Me.ComboBox5.SelectedValue) & ") AND (tbl_mahalle.a_ilid = " & Val(Me.ComboBox2.SelectedValue) & ") AND (tbl_mahalle.a_ilceid = " & Val(Me.ComboBox6.SelectedValue) & ") "
        SORGU = SORGU & " AND (tbl_mahalle.a_sirketid = " & Val(Me.ComboBox3.SelectedValue) & ")"
        SORGU = SORGU & " AND (tbl_mahalle.a_subeid = " & Val(Me.ComboBox1.SelectedValue) & ")"
        SORGU = SORGU & " ORDER BY tbl_mahalle.a_adi"
        TABLO = SQL_TABLO(SORGU, "T", False, False, False)
        Me.DGV1.DataSource = TABLO
    End Sub

    ''' <summary>
    ''' Adds a row only when all five combos have a nonzero value and the name is not empty. It
    ''' rejects a name that already exists in the same district, then inserts with a new id computed
    ''' from the table's maximum a_id.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim SORGU As String = ""
        Dim TABLO As New DataTable
        Dim SAY As Long = 0
        If Val(Me.ComboBox5.SelectedValue) = 0 Then
            MKUTU("Ülke Seçilmeden Mahalle Eklenemez.", "T", "Uyarı")
            Exit Sub
        End If
        If Val(Me.ComboBox2.SelectedValue) = 0 Then
            MKUTU("Şehir Seçilmeden Mahalle Eklenemez.", "T", "Uyarı")
            Exit Sub
        End If
        If Val(Me.ComboBox6.SelectedValue) = 0 Then
            MKUTU("İlçe Seçilmeden Mahalle Eklenemez.", "T", "Uyarı")
            Exit Sub
        End If
        If Val(Me.ComboBox3.SelectedValue) = 0 Then
            MKUTU("Firma Seçilmeden Mahalle Eklenemez.", "T", "Uyarı")
            Exit Sub
        End If
        If Val(Me.ComboBox1.SelectedValue) = 0 Then
            MKUTU("Şube Seçilmeden Mahalle Eklenemez.", "T", "Uyarı")
            Exit Sub
        End If
        ' An empty name exits silently, unlike the combo checks above, which show a message.
        If Me.Tmetin1.Metin.Text = "" Then Exit Sub
        SORGU = ""
        SORGU = "SELECT a_adi"
        SORGU = SORGU & " FROM tbl_mahalle"
        ' Single quotes in the name are doubled to fit the SQL string literal. The duplicate test
        ' is scoped by a_ilceid only, so the same name under another company or branch in that
        ' district still blocks the insert.
        SORGU = SORGU & " WHERE a_adi='" & Replace(Me.Tmetin1.Metin.Text, "'", "''") & "' AND a_ilceid = " & Me.ComboBox6.SelectedValue & ""
        TABLO = SQL_TABLO(SORGU, "T", False, False, False)
        If TABLO.Rows.Count > 0 Then
            MKUTU(Me.Tmetin1.Metin.Text & " adlı bir mahalle zaten kayıtlarda var.", "T", "Dikkat!")
            Exit Sub
        End If
        SORGU = ""
        SORGU = "SELECT Max(a_id) AS EB"
        SORGU = SORGU & " FROM tbl_mahalle"
        TABLO = SQL_TABLO(SORGU, "T", False, False, False)
        ' If the largest existing a_id is 41, SAY becomes 42.
        SAY = NULN(TABLO, 0, "EB") + 1
        SORGU = ""
        SORGU = "INSERT INTO tbl_mahalle ( a_id, a_adi, a_sira, a_ulkeid, a_ilid, a_ilceid, a_subeid, a_sirketid )"
        SORGU = SORGU & " SELECT " & SAY & " AS a_id,"
        SORGU = SORGU & " '" & Replace(Me.Tmetin1.Metin.Text, "'", "''") & "' AS a_adi,"
        ' Val reads the leading number of the text, so "12a" gives 12 and "abc" gives 0.
        SORGU = SORGU & " " & Val(Me.Tmetin2.Metin.Text) & " AS a_sira,"
        SORGU = SORGU & " " & Val(Me.ComboBox5.SelectedValue) & " AS a_ulkeid,"
        SORGU = SORGU & " " & Val(Me.ComboBox2.SelectedValue) & " AS a_ilid,"
        SORGU = SORGU & " " & Val(Me.ComboBox6.SelectedValue) & " AS a_ilceid,"
        SORGU = SORGU & " " & Val(Me.ComboBox1.SelectedValue) & " AS a_subeid,"
        SORGU = SORGU & " " & Val(Me.ComboBox3.SelectedValue) & " AS a_sirketid"
        SQL_KOS(SORGU, False)

        ' The grid is refreshed after the insert so the new row appears. The text boxes are then
        ' cleared and focus returns to the name box for the next entry.
        goster()
        TEMIZLE()
        Tmetin1.Focus()
    End Sub

    ''' <summary>
    ''' Copies the clicked row into the edit fields and puts its a_id into Tag, which Button1 and
    ''' Button3 use as the selected record. Setting ComboBox5 and ComboBox2 can reload the lower
    ''' lists through their change handlers, so the order country, province, district matters.
    ''' ComboBox3 is not set because goster does not select a_sirketid. Any exception stops the copy
    ''' partway and is swallowed.
    ''' </summary>
    Private Sub DGV1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellClick
        Try
            Me.Tmetin1.Metin.Tag = DGV1.Item("a_id", Me.DGV1.CurrentCell.RowIndex).Value
            Me.Tmetin1.Metin.Text = Me.DGV1.Item("a_adi", Me.DGV1.CurrentCell.RowIndex).Value
            Me.Tmetin2.Metin.Text = Me.DGV1.Item("a_sira", Me.DGV1.CurrentCell.RowIndex).Value
            Me.ComboBox5.SelectedValue = Me.DGV1.Item("a_ulkeid", Me.DGV1.CurrentCell.RowIndex).Value
            Me.ComboBox2.SelectedValue = Me.DGV1.Item("a_ilid", Me.DGV1.CurrentCell.RowIndex).Value
            Me.ComboBox6.SelectedValue = Me.DGV1.Item("a_ilceid", Me.DGV1.CurrentCell.RowIndex).Value
            Me.ComboBox1.SelectedValue = Me.DGV1.Item("a_subeid", Me.DGV1.CurrentCell.RowIndex).Value
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DGV1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellContentClick

    End Sub

    ''' <summary>
    ''' Updates the record whose id is in Tag. It applies the same five combo checks as an add, plus
    ''' a duplicate-name test that excludes the record itself.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim SORGU As String
        Dim TABLO As DataTable
        If Val(Me.Tmetin1.Metin.Tag) = 0 Then
            MKUTU("Güncellenmek istenilen mahalle kaydı seçilmemiş", "T", "Dikkat!")
            Exit Sub
        End If
        If Val(Me.ComboBox5.SelectedValue) = 0 Then
            MKUTU("Ülke Seçilmeden Mahalle Güncellenemez.", "T", "Uyarı")
            Exit Sub
        End If
        If Val(Me.ComboBox2.SelectedValue) = 0 Then
            MKUTU("Şehir Seçilmeden Mahalle Güncellenemez.", "T", "Uyarı")
            Exit Sub
        End If
        If Val(Me.ComboBox6.SelectedValue) = 0 Then
            MKUTU("İlçe Seçilmeden Mahalle Güncellenemez.", "T", "Uyarı")
            Exit Sub
        End If
        If Val(Me.ComboBox3.SelectedValue) = 0 Then
            MKUTU("Firma Seçilmeden Mahalle Güncellenemez.", "T", "Uyarı")
            Exit Sub
        End If
        If Val(Me.ComboBox1.SelectedValue) = 0 Then
            MKUTU("Şube Seçilmeden Mahalle Güncellenemez.", "T", "Uyarı")
            Exit Sub
        End If
        SORGU = ""
        TABLO = New DataTable
        SORGU = ""
        SORGU = "SELECT a_adi"
        SORGU = SORGU & " FROM tbl_mahalle"
        ' Excluding a_id equal to Tag lets a record keep its own name. For example, saving record
        ' 42 unchanged finds no conflict.
        SORGU = SORGU & " WHERE a_adi='" & Replace(Me.Tmetin1.Metin.Text, "'", "''") & "' AND a_ilceid = " & Me.ComboBox6.SelectedValue & " AND a_id <> " & Val(Me.Tmetin1.Metin.Tag) & ""
        TABLO = SQL_TABLO(SORGU, "T", False, False, False)
        If TABLO.Rows.Count > 0 Then
            MKUTU(Me.Tmetin1.Metin.Text & " adlı bir mahalle zaten kayıtlarda var.", "T", "Dikkat!")
            Exit Sub
        End If
        SORGU = ""
        SORGU = "UPDATE tbl_mahalle SET "
        SORGU = SORGU & " a_adi    = '" & Replace(Me.Tmetin1.Metin.Text, "'", "''") & "', "
        SORGU = SORGU & " a_sira   = " & Val(Me.Tmetin2.Metin.Text) & ","
        SORGU = SORGU & " a_ulkeid = " & Val(Me.ComboBox5.SelectedValue) & ","
        SORGU = SORGU & " a_ilid   = " & Val(Me.ComboBox2.SelectedValue) & ","
        SORGU = SORGU & " a_ilceid = " & Val(Me.ComboBox6.SelectedValue) & ","
        SORGU = SORGU & " a_sirketid = " & Val(Me.ComboBox3.SelectedValue) & ","
        SORGU = SORGU & " a_subeid = " & Val(Me.ComboBox1.SelectedValue) & ""
        SORGU = SORGU & " WHERE a_id=" & Val(Me.Tmetin1.Metin.Tag) & ""
        SQL_KOS(SORGU, False)
        Tmetin1.Focus()

        TEMIZLE()
        goster()
    End Sub
    ''' <summary>
    ''' Clears only the two text boxes. Tmetin1.Metin.Tag keeps the last clicked id, so Update and
    ''' Delete still target that record until another row is clicked.
    ''' </summary>
    Sub TEMIZLE()
        Me.Tmetin1.Metin.Text = ""
        Me.Tmetin2.Metin.Text = ""
    End Sub

    ''' <summary>
    ''' Deletes the row whose a_id is in Tag, then clears the text boxes and refreshes the grid. A
    ''' Tag of 0 means no row has been clicked, and the method stops there.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim SORGU As String = ""
        If Val(Me.Tmetin1.Metin.Tag) = 0 Then
            MKUTU("Silinmek istenilen mahalle kaydı seçilmemiş", "T", "Dikkat!")
            Exit Sub
        End If
        SORGU = ""
        SORGU = "DELETE"
        SORGU = SORGU & " FROM tbl_mahalle"
        SORGU = SORGU & " WHERE a_id = " & Val(Me.Tmetin1.Metin.Tag) & ""
        SQL_KOS(SORGU, False)
        TEMIZLE()
        Tmetin1.Focus()

        goster()
    End Sub

    Private Sub Tmetin1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tmetin1.GotFocus
        ' Selecting all the text on focus means typing replaces the whole previous name.
        Me.Tmetin1.Metin.SelectAll()
    End Sub

    Private Sub Tmetin1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tmetin1.Load

    End Sub

    ''' <summary>
    ''' A country change reloads the province list for the new country. The district list is then
    ''' reloaded from the new province value, and the grid is refreshed last.
    ''' </summary>
    Private Sub ComboBox5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox5.SelectedIndexChanged
        Genel.IL_YUKLE(Me.ComboBox2, Val(Me.ComboBox5.SelectedValue))
        Genel.ILCE_YUKLE(Me.ComboBox6, Val(Me.ComboBox2.SelectedValue))
        goster()
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        ' A province change reloads only the districts under it before the grid is refreshed.
        Genel.ILCE_YUKLE(Me.ComboBox6, Val(Me.ComboBox2.SelectedValue))
        goster()
    End Sub

    Private Sub ComboBox6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox6.SelectedIndexChanged
        goster()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        goster()
    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        ' A company change reloads the branch list for that company before the grid is refreshed,
        ' so the filter uses a branch that belongs to the company.
        Genel.SUBE_YUKLE(Me.ComboBox1, Val(Me.ComboBox3.SelectedValue))
        goster()
    End Sub

End Class
