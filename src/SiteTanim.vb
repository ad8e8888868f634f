''' <summary>
''' Residential sites within a neighbourhood (tbl_site, shared by every company like tbl_mahalle).
''' </summary>
Public Class SiteTanim
    ''' <summary>
    ''' Character 27 is Escape. It is swallowed and routed to B_Cik2, so Escape closes the form
    ''' exactly as the exit button does.
    ''' </summary>
    Sub EYAZ_KeyPress(ByVal Ad As String, ByVal Sender As Object, ByVal e As KeyPressEventArgs)
        If e.KeyChar = Chr(27) Then
            e.Handled = True
            B_Cik2.PerformClick()
        End If
    End Sub
    Sub EYAZ_KeyDown(ByVal Ad As String, ByVal Sender As Object, ByVal e As KeyEventArgs)
    End Sub
    Sub EYAZ_LostFocus(ByVal Ad As String, ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Builds the grid, chains the two text boxes, then loads neighbourhoods and lists the sites of
    ''' the selected one.
    ''' </summary>
    Private Sub SiteTanim_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim IZ As New IZGARA2
        Dim BUYUKYAZI As New Font("Arial", 10, FontStyle.Regular)
        Dim TABLO As New DataTable

        IZ.Kolon_Ekle(DGV1, "T", 0, "Id", "a_id", 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, BUYUKYAZI)
        IZ.Kolon_Ekle(DGV1, "T", 1, "Site Adı", "a_adi", 350, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, BUYUKYAZI)
        IZ.Kolon_Ekle(DGV1, "T", 2, "Sırası", "a_sira", 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, BUYUKYAZI)

        ' Enter moves along a chain: name box, then order box, then Button2, whose click adds a
        ' site.
        Tmetin1.ENT_GIT = Tmetin2
        Tmetin1.YUK_GIT = Tmetin1
        Tmetin2.ENT_GIT = Button2
        Tmetin2.YUK_GIT = Tmetin1
        Tmetin1.Yukle("ad", Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 150, "", Me)
        Tmetin2.Yukle("sira", Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 5, "", Me)

        ' Binding the DataSource normally selects the first neighbourhood and raises
        ' SelectedIndexChanged, which already clears and lists. The explicit goster call after it
        ' still fills the grid if that event does not come.
        TABLO = SQL_TABLO("SELECT a_id, a_adi FROM tbl_mahalle ORDER BY a_adi", "T", False, False, False)
        Me.ComboBox1.ValueMember = "a_id"
        Me.ComboBox1.DisplayMember = "a_adi"
        Me.ComboBox1.DataSource = TABLO
        goster()
    End Sub

    Private Sub B_Cik2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Cik2.Click
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Lists the sites of the chosen neighbourhood, sorted by name.
    ''' </summary>
    Sub goster()
        Dim SORGU As String = ""
        SORGU = "SELECT a_id, a_adi, a_sira FROM tbl_site WHERE (a_mahid = @p0) ORDER BY a_adi"
        ' The grid gets a new table on each call, so inserts, updates and deletes show only after
        ' goster runs again.
        Me.DGV1.DataSource = SQL_TABLO(SORGU, "T", New Object() {CLng(Val(Me.ComboBox1.SelectedValue))})
    End Sub

    ''' <summary>
    ''' Tag 0 is the "no site selected" marker that Button1 and Button3 test before touching the
    ''' database.
    ''' </summary>
    Sub TEMIZLE()
        Me.Tmetin1.Metin.Text = ""
        Me.Tmetin1.Metin.Tag = 0
        Me.Tmetin2.Metin.Text = ""
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim SORGU As String = ""
        Dim TABLO As New DataTable
        Dim SAY As Long = 0
        Dim MAHID As Long = Val(Me.ComboBox1.SelectedValue)
        If MAHID = 0 Then
            MKUTU("Mahalle Seçilmeden Site Eklenemez.", "T", "Uyarı")
            Exit Sub
        End If
        If Me.Tmetin1.Metin.Text = "" Then Exit Sub
        ' The duplicate check is per neighbourhood: the same name under another neighbourhood is
        ' allowed.
        SORGU = "SELECT a_adi FROM tbl_site WHERE (a_adi = @p0) AND (a_mahid = @p1)"
        TABLO = SQL_TABLO(SORGU, "T", New Object() {Me.Tmetin1.Metin.Text, MAHID})
        If TABLO.Rows.Count > 0 Then
            MKUTU(Me.Tmetin1.Metin.Text & " adlı bir site zaten kayıtlarda var.", "T", "Dikkat!")
            Exit Sub
        End If
        ' The new id is the table-wide maximum plus one. For example, a largest a_id of 7 gives 8,
        ' whatever neighbourhood that row belongs to.
        TABLO = SQL_TABLO("SELECT Max(a_id) AS EB FROM tbl_site", "T", False, False, False)
        SAY = NULN(TABLO, 0, "EB") + 1
        SORGU = "INSERT INTO tbl_site (a_id, a_adi, a_sira, a_mahid) VALUES (@p0, @p1, @p2, @p3)"
        ' Val reads the leading number of the order text: "12a" stores 12 and an empty box stores
        ' 0.
        SQL_KOS(SORGU, False, New Object() {SAY, Me.Tmetin1.Metin.Text, CLng(Val(Me.Tmetin2.Metin.Text)), MAHID})
        goster()
        TEMIZLE()
        Tmetin1.Focus()
    End Sub

    ''' <summary>
    ''' The row is taken from CurrentCell, not from e. Any failure is swallowed; for example, a null
    ''' a_sira cannot convert to Text, which leaves Tag and the name set but the order box
    ''' unchanged.
    ''' </summary>
    Private Sub DGV1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellClick
        Try
            ' The chosen site's id is kept in the name box's Tag for Güncelle and Sil.
            Me.Tmetin1.Metin.Tag = DGV1.Item("a_id", Me.DGV1.CurrentCell.RowIndex).Value
            Me.Tmetin1.Metin.Text = Me.DGV1.Item("a_adi", Me.DGV1.CurrentCell.RowIndex).Value
            Me.Tmetin2.Metin.Text = Me.DGV1.Item("a_sira", Me.DGV1.CurrentCell.RowIndex).Value
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Updates the selected site. The duplicate check excludes the site's own id, so saving it with
    ''' its current name is allowed.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim SORGU As String = ""
        Dim TABLO As New DataTable
        Dim MAHID As Long = Val(Me.ComboBox1.SelectedValue)
        If Val(Me.Tmetin1.Metin.Tag) = 0 Then
            MKUTU("Güncellenmek istenilen site kaydı seçilmemiş", "T", "Dikkat!")
            Exit Sub
        End If
        If Me.Tmetin1.Metin.Text = "" Then Exit Sub
        SORGU = "SELECT a_adi FROM tbl_site WHERE (a_adi = @p0) AND (a_mahid = @p1) AND (a_id <> @p2)"
        TABLO = SQL_TABLO(SORGU, "T", New Object() {Me.Tmetin1.Metin.Text, MAHID, CLng(Val(Me.Tmetin1.Metin.Tag))})
        If TABLO.Rows.Count > 0 Then
            MKUTU(Me.Tmetin1.Metin.Text & " adlı bir site zaten kayıtlarda var.", "T", "Dikkat!")
            Exit Sub
        End If
        ' a_mahid is not in SET, so an update never moves a site to another neighbourhood.
        SORGU = "UPDATE tbl_site SET a_adi = @p0, a_sira = @p1 WHERE (a_id = @p2)"
        SQL_KOS(SORGU, False, New Object() {Me.Tmetin1.Metin.Text, CLng(Val(Me.Tmetin2.Metin.Text)), CLng(Val(Me.Tmetin1.Metin.Tag))})
        TEMIZLE()
        goster()
        Tmetin1.Focus()
    End Sub

    ''' <summary>
    ''' Deletes the selected site by the id held in Tag, then resets Tag to 0 through TEMIZLE.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If Val(Me.Tmetin1.Metin.Tag) = 0 Then
            MKUTU("Silinmek istenilen site kaydı seçilmemiş", "T", "Dikkat!")
            Exit Sub
        End If
        SQL_KOS("DELETE FROM tbl_site WHERE (a_id = @p0)", False, New Object() {CLng(Val(Me.Tmetin1.Metin.Tag))})
        TEMIZLE()
        goster()
        Tmetin1.Focus()
    End Sub

    Private Sub Tmetin1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tmetin1.GotFocus
        Me.Tmetin1.Metin.SelectAll()
    End Sub

    ''' <summary>
    ''' Clearing on every change resets Tag, so a site picked under one neighbourhood cannot be
    ''' updated or deleted after switching to another.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        TEMIZLE()
        goster()
    End Sub
End Class
