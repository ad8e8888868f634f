''' <summary>
''' Maintains two related tables: parent rows in TABLO (labelled "İl") and child rows in TABLO1
''' (labelled "İlçe"), which are linked through the child's a_bid column. DGV1 lists the parent
''' rows, and DGV2 lists only the children of DGV1's current row. Clicking a row copies it into a
''' pair of text boxes, and its id goes into Metin.Tag. Tag therefore acts as the key for the update
''' and delete buttons, and a Tag of 0 means no row is selected. Button2, Button1 and Button3 add,
''' update and delete parents, and Button6, Button5 and Button4 do the same for children. After each
''' write, the boxes are cleared and the affected grid is re-queried.
''' </summary>
Public Class ulkeil
    Public DIL As String = ""
    ''' <summary>
    ''' Table names are set in the Load handler and spliced into every query, so they must be
    ''' assigned before the first grid load.
    ''' </summary>
    Public TABLO As String
    Public TABLO1 As String
    ''' <summary>
    ''' Escape is swallowed here. Enter in a sort-order box moves focus to the matching update
    ''' button when the name box's Tag is nonzero (a grid row was picked), and to the add button
    ''' otherwise. For example, after clicking a DGV1 row with a_id 5, Enter in Tmetin2 focuses
    ''' Button1.
    ''' </summary>
    Public Sub EYAZ_KeyPress(ByVal Ad As String, ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(27) Then e.Handled = True
        If e.KeyChar = Chr(13) Then
            If Ad = "Tmetin2" Then If Tmetin1.Metin.Tag <> 0 Then Button1.Focus() Else Button2.Focus()
            If Ad = "Tmetin4" Then If Tmetin3.Metin.Tag <> 0 Then Button5.Focus() Else Button6.Focus()
        End If
    End Sub
    Public Sub EYAZ_KeyDown(ByVal Ad As String, ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.F3 Then
            If Ad = "Tmetin1" Then

            End If
        End If
        If e.KeyCode = Keys.F5 Then
            If Ad = "Tmetin1" Then

            End If
        End If
        If e.KeyCode = Keys.F6 Then
            If Ad = "Tmetin1" Then

            End If
        End If
        If e.KeyCode = Keys.F7 Then
            If Ad = "Tmetin1" Then

            End If
        End If
    End Sub
    Public Sub EYAZ_LostFocus(ByVal Ad As String, ByVal sender As Object, ByVal e As System.EventArgs)
        Dim DT As New DataTable
        If Ad = "Tmetin1" Then
        End If
    End Sub
    Public Sub EYAZ_GridTusBas(ByVal e As System.Windows.Forms.KeyEventArgs, ByVal H As System.Windows.Forms.DataGridViewCell)

    End Sub
    Public Sub EYAZ_GridTus(ByVal e As System.Windows.Forms.Keys, ByVal H As System.Windows.Forms.DataGridViewCell)
    End Sub
    Public Sub EYAZ_GridEnter(ByVal H As System.Windows.Forms.DataGridViewCell)
    End Sub
    Public Sub EYAZ_GridKirilim(ByVal H As System.Windows.Forms.DataGridViewCell)
    End Sub
    Public Sub EYAZ_GridHucreYeri(ByVal H As System.Windows.Forms.DataGridViewCell)
    End Sub

    Private Sub TANIMKONU_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TABLO = "tbl_il"
        TABLO1 = "tbl_ilce"
        Dim DGv As New Genel.IZGARA2
        Dim fnt As System.Drawing.Font = _
 New Font("Arial", 10, FontStyle.Regular)
        ' Each column's data-property name (a_id, a_adi, a_sira) must match a field returned by
        ' the select queries. The id columns are given width 0 and False flags, while the name and
        ' order columns get 170/50 and True.
        DGv.Kolon_Ekle(DGV1, "T", 0, "Id", "a_id", 0, "", "", 0, False, False, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, fnt)
        DGv.Kolon_Ekle(DGV1, "T", 1, "İl Adı", "a_adi", 170, "", "", 0, True, True, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.DarkBlue, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, fnt)
        DGv.Kolon_Ekle(DGV1, "T", 2, "Sırası", "a_sira", 50, "", "", 0, True, True, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.DarkBlue, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, fnt)
        Dim DGvIlce As New Genel.IZGARA2
        ' DGV2 declares a BId column bound to a_iid, but the child query selects only a_id, a_adi
        ' and a_sira.
        DGvIlce.Kolon_Ekle(DGV2, "T", 0, "BId", "a_iid", 0, "", "", 0, False, False, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, fnt)
        DGvIlce.Kolon_Ekle(DGV2, "T", 1, "Id", "a_id", 0, "", "", 0, False, False, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, fnt)
        DGvIlce.Kolon_Ekle(DGV2, "T", 2, "İlçe Adı", "a_adi", 170, "", "", 0, True, True, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.DarkBlue, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, fnt)
        DGvIlce.Kolon_Ekle(DGV2, "T", 3, "Sırası", "a_sira", 50, "", "", 0, True, True, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.DarkBlue, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, fnt)
        ' The name boxes are set up with 50 and the order boxes with 10 as the numeric argument,
        ' all sharing the same colours and receiving this form as the last argument.
        Tmetin1.Yukle("Tmetin1", System.Drawing.Color.Blue, System.Drawing.Color.LightSteelBlue, System.Drawing.Color.Black, Color.White, 50, "", Me)
        Tmetin2.Yukle("Tmetin2", System.Drawing.Color.Blue, System.Drawing.Color.LightSteelBlue, System.Drawing.Color.Black, Color.White, 10, "", Me)
        Tmetin3.Yukle("Tmetin3", System.Drawing.Color.Blue, System.Drawing.Color.LightSteelBlue, System.Drawing.Color.Black, Color.White, 50, "", Me)
        Tmetin4.Yukle("Tmetin4", System.Drawing.Color.Blue, System.Drawing.Color.LightSteelBlue, System.Drawing.Color.Black, Color.White, 10, "", Me)
        ' ENT_GIT chains Tmetin1 to Tmetin2 to Button2, and Tmetin3 to Tmetin4 to Button6. YUK_GIT
        ' points each pair back to its first box.
        Tmetin1.ENT_GIT = Tmetin2
        Tmetin1.YUK_GIT = Tmetin1
        Tmetin2.ENT_GIT = Button2
        Tmetin2.YUK_GIT = Tmetin1
        Tmetin3.ENT_GIT = Tmetin4
        Tmetin3.YUK_GIT = Tmetin3
        Tmetin4.ENT_GIT = Button6
        Tmetin4.YUK_GIT = Tmetin3
        ' The parent grid must be loaded first, because the child query reads the a_id of DGV1's
        ' current row.
        bransgoster()
        bransaltgoster()
        Tmetin1.Metin.Focus()
    End Sub
    Sub bransgoster()
        Dim SQL As String = ""
        Dim DT As New DataTable

        SQL = ""
        ' Rows are ordered by a_sira, the value the user types into Tmetin2, rather than by id.
        SQL = " SELECT a_id,a_adi,a_sira"
        SQL += " FROM " & TABLO & ""
        SQL += " order by a_sira"
        DT = eyaz.eyazdll4.SQL_TABLO(SQL, "A", False, False, False)
        DGV1.DataSource = DT
    End Sub
    Sub bransaltgoster()
        Dim SQL As String = ""
        Dim DT As New DataTable
        Dim BID As Long = 0
        ' When DGV1 has no rows, BID becomes -1 so the filter matches nothing. Otherwise DGV1's
        ' current row supplies the id, e.g. a_id 7 gives "where a_bid =7".
        If DGV1.Rows.Count <= 0 Then BID = -1 Else BID = DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value
        SQL = ""
        SQL = " SELECT a_id,a_adi,a_sira"
        SQL += " FROM " & TABLO1 & ""
        SQL += " where a_bid =" & BID & ""
        SQL += " order by a_sira"
        DT = eyaz.eyazdll4.SQL_TABLO(SQL, "A", False, False, False)
        DGV2.DataSource = DT
    End Sub
    ''' <summary>
    ''' Resetting Tag to 0 returns the parent boxes to add mode. Button1 and Button3 then refuse to
    ''' act, and Enter in Tmetin2 targets Button2.
    ''' </summary>
    Sub TEMIZLEbrans()
        Tmetin1.Metin.Text = ""
        Tmetin1.Metin.Tag = 0
        Tmetin2.Metin.Text = ""
    End Sub
    Sub TEMIZLEbransalt()
        Tmetin3.Metin.Text = ""
        Tmetin3.Metin.Tag = 0
        Tmetin4.Metin.Text = ""
    End Sub
    ''' <summary>
    ''' Adds a parent row. An empty name does nothing, and an existing identical name shows a
    ''' warning and stops. Single quotes are doubled so a name containing an apostrophe stays one
    ''' SQL literal.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim SQL As String = ""
        Dim DT As New DataTable
        Dim NUL As Long = 0
        If Tmetin1.Metin.Text = "" Then Exit Sub
        SQL = ""
        SQL = "SELECT a_adi"
        SQL += " FROM " & TABLO & ""
        SQL += " WHERE a_adi='" & Replace(Tmetin1.Metin.Text, "'", "''") & "'"
        DT = eyaz.eyazdll4.SQL_TABLO(SQL, "A", False, False, False)
        If DT.Rows.Count > 0 Then eyaz.eyazdll4.MKUTU(Tmetin1.Metin.Text & " adlı il kayıtlarda var.", "T", "Dikkat!") : Exit Sub
        SQL = ""
        ' The new id is one more than the current maximum a_id read through NULN, e.g. a maximum
        ' of 12 gives 13.
        SQL = "SELECT Max(a_id) AS EB"
        SQL += " FROM " & TABLO & ""
        DT = eyaz.eyazdll4.SQL_TABLO(SQL, "A", False, False, False)
        NUL = eyaz.eyazdll4.NULN(DT, 0, "EB") + 1
        SQL = ""
        SQL = "INSERT INTO " & TABLO & " ( a_id, a_adi, a_sira )"
        ' Val turns non-numeric sort-order text into 0, so a blank Tmetin2 stores a_sira 0.
        SQL += " SELECT " & NUL & " AS a_id, '" & Replace(Tmetin1.Metin.Text, "'", "''") & "' AS a_adi, " & Val(Tmetin2.Metin.Text) & " AS a_sira"
        eyaz.eyazdll4.SQL_KOS(SQL, False)
        Tmetin1.Focus()
        bransgoster()
        TEMIZLEbrans()
    End Sub
    ''' <summary>
    ''' Updates the parent row whose id is in Tmetin1's Tag. The duplicate check skips that row
    ''' itself (a_id &lt;&gt; Tag), so saving with an unchanged name passes. Both grids are reloaded
    ''' because rebinding DGV1 can change its current row, and the child list follows that row.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Val(Tmetin1.Metin.Tag) = 0 Then eyaz.eyazdll4.MKUTU("Güncellenmek istenilen icerik kaydı seçilmemiş", "T", "Dikkat!") : Exit Sub
        Dim SQL As String = ""
        Dim DT As New DataTable
        SQL = ""
        SQL = "SELECT a_adi"
        SQL += " FROM " & TABLO & ""
        SQL += " WHERE a_adi='" & Replace(Tmetin1.Metin.Text, "'", "''") & "' and a_id <> " & Val(Tmetin1.Metin.Tag) & ""
        DT = eyaz.eyazdll4.SQL_TABLO(SQL, "A", False, False, False)
        If DT.Rows.Count > 0 Then eyaz.eyazdll4.MKUTU(Tmetin1.Metin.Text & " adlı il zaten kayıtlarda var.", "T", "Dikkat!") : Exit Sub
        SQL = ""
        SQL = "UPDATE " & TABLO & ""
        SQL += " SET a_adi = '" & Replace(Tmetin1.Metin.Text, "'", "''") & "', a_sira = " & Val(Tmetin2.Metin.Text) & ""
        SQL += " WHERE a_id=" & Val(Tmetin1.Metin.Tag) & ""
        eyaz.eyazdll4.SQL_KOS(SQL, False)
        Tmetin1.Focus()
        TEMIZLEbrans()
        bransgoster()
        bransaltgoster()
    End Sub
    ''' <summary>
    ''' Deletes a parent row only when it has no children. The child check uses DGV1's current row,
    ''' which DGV1_CellClick sets together with Tag, while the DELETE uses Tag.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        Dim SQL As String = ""
        Dim DT As New DataTable
        Dim BID As Long = 0
        If Val(Tmetin1.Metin.Tag) = 0 Then eyaz.eyazdll4.MKUTU("Silinmek istenilen il kaydı seçilmemiş", "T", "Dikkat!") : Exit Sub
        If DGV1.Rows.Count <= 0 Then BID = -1 Else BID = DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value
        SQL = ""
        SQL = " SELECT a_id,a_adi,a_sira"
        SQL += " FROM " & TABLO1 & ""
        SQL += " where a_bid =" & BID & ""
        SQL += " order by a_sira"
        DT = eyaz.eyazdll4.SQL_TABLO(SQL, "A", False, False, False)
        If DT.Rows.Count > 0 Then eyaz.eyazdll4.MKUTU("Branşın alt branşları vardır.Lütfen önce alt branşları siliniz.", "T", "Dikkat!") : Exit Sub
        SQL = ""
        SQL = "DELETE"
        SQL += " FROM " & TABLO & ""
        SQL += " WHERE a_id = " & Val(Tmetin1.Metin.Tag) & ""
        eyaz.eyazdll4.SQL_KOS(SQL, False)
        TEMIZLEbrans()
        Tmetin1.Focus()
        bransgoster()
    End Sub
    ''' <summary>
    ''' Adds a child under DGV1's current row and exits when no cell is current. Names only have to
    ''' be unique within the same parent.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim SQL As String = ""
        Dim DT As New DataTable
        Dim NUL As Long = 0
        If Tmetin3.Metin.Text = "" Then Exit Sub
        If DGV1.CurrentCell Is Nothing Then Exit Sub
        SQL = ""
        SQL = "SELECT a_adi"
        SQL += " FROM " & TABLO1 & ""
        SQL += " WHERE a_adi='" & Replace(Tmetin3.Metin.Text, "'", "''") & "'"
        SQL += " AND a_bid = " & Val(DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value) & ""
        DT = eyaz.eyazdll4.SQL_TABLO(SQL, "A", False, False, False)
        If DT.Rows.Count > 0 Then eyaz.eyazdll4.MKUTU(Tmetin3.Metin.Text & " adlı ilçe branş zaten kayıtlarda var.", "T", "Dikkat!") : Exit Sub
        SQL = ""
        ' The maximum is taken per parent, so child ids restart for each parent. For example, a
        ' parent whose children have ids 1 to 3 gets 4 for the next child.
        SQL = "SELECT Max(a_id) AS EB"
        SQL += " FROM " & TABLO1 & ""
        SQL += " WHERE a_bid = " & Val(DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value) & ""
        DT = eyaz.eyazdll4.SQL_TABLO(SQL, "A", False, False, False)
        NUL = eyaz.eyazdll4.NULN(DT, 0, "EB") + 1
        SQL = ""
        SQL = "INSERT INTO " & TABLO1 & " ( a_bid, a_id, a_adi, a_sira )"
        ' The INSERT maps its values by position onto a_bid, a_id, a_adi and a_sira, whatever
        ' aliases appear in the SELECT.
        SQL += " SELECT " & Val(DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value) & " AS a_id, " & NUL & " AS a_id, '" & Replace(Tmetin3.Metin.Text, "'", "''") & "' AS a_adi, " & Val(Tmetin4.Metin.Text) & " AS a_sira"
        eyaz.eyazdll4.SQL_KOS(SQL, False)
        TEMIZLEbransalt()
        Tmetin3.Focus()
        bransaltgoster()

    End Sub
    ''' <summary>
    ''' Updates a child. Because child ids are only unique within a parent, the row is matched on
    ''' both a_bid (DGV1's current row) and a_id (Tmetin3's Tag).
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If Tmetin3.Metin.Text = "" Then Exit Sub
        If Val(Tmetin3.Metin.Tag) = 0 Then eyaz.eyazdll4.MKUTU("Güncellenmek istenilen il kaydı seçilmemiş.", "T", "Dikkat!") : Exit Sub
        Dim SQL As String = ""
        Dim DT As New DataTable
        SQL = ""
        SQL = "SELECT a_adi"
        SQL += " FROM " & TABLO1 & ""
        SQL += " WHERE a_adi = '" & Replace(Tmetin3.Metin.Text, "'", "''") & "'"
        SQL += " AND a_bid = " & Val(DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value) & ""
        SQL += " AND a_id <> " & Val(Tmetin3.Metin.Tag) & ""
        DT = eyaz.eyazdll4.SQL_TABLO(SQL, "A", False, False, False)
        If DT.Rows.Count > 0 Then eyaz.eyazdll4.MKUTU(Tmetin3.Metin.Text & " adlı bir ilçe kayıtlarda var.", "T", "Dikkat!") : Exit Sub
        SQL = ""
        SQL = "UPDATE " & TABLO1 & ""
        SQL += " SET a_adi = '" & Replace(Tmetin3.Metin.Text, "'", "''") & "', a_sira = " & Val(Tmetin4.Metin.Text) & ""
        SQL += " WHERE a_bid=" & Val(DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value) & ""
        SQL += " AND a_id=" & Val(Tmetin3.Metin.Tag) & ""
        eyaz.eyazdll4.SQL_KOS(SQL, False)

        TEMIZLEbransalt()
        Tmetin3.Focus()
        bransaltgoster()
    End Sub
    ''' <summary>
    ''' Deletes one child using the same two-part key as the update: a_bid from DGV1's current row
    ''' and a_id from Tmetin3's Tag.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim SQL As String = ""
        If Val(Tmetin3.Metin.Tag) = 0 Then eyaz.eyazdll4.MKUTU("Silinmek istenilen alt branş kaydı seçilmemiş.", "T", "Dikkat!") : Exit Sub
        SQL = ""
        SQL = "DELETE"
        SQL += " FROM " & TABLO1 & ""
        SQL += " WHERE a_bid = " & Val(DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value) & ""
        SQL += " AND a_id = " & Val(Tmetin3.Metin.Tag) & ""
        eyaz.eyazdll4.SQL_KOS(SQL, False)
        TEMIZLEbransalt()
        Tmetin3.Focus()
        bransaltgoster()
    End Sub
    Private Sub DGV1_CellBorderStyleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV1.CellBorderStyleChanged
    End Sub
    ''' <summary>
    ''' Copies the clicked parent row into the boxes, storing its id in Tag so the update and delete
    ''' buttons know their target. The child grid is then reloaded for the new current row.
    ''' </summary>
    Private Sub DGV1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellClick
        If DGV1.Rows.Count <= 0 Then Exit Sub
        Tmetin1.Metin.Tag = DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value
        Tmetin1.Metin.Text = DGV1.Item("a_adi", DGV1.CurrentCell.RowIndex).Value
        Tmetin2.Metin.Text = DGV1.Item("a_sira", DGV1.CurrentCell.RowIndex).Value
        Tmetin1.Metin.Focus()
        bransaltgoster()
    End Sub
    ''' <summary>
    ''' Copies the clicked child row into Tmetin3 and Tmetin4, setting the Tag that Button5 and
    ''' Button4 use as the child id.
    ''' </summary>
    Private Sub DGV2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV2.CellClick
        If DGV2.Rows.Count <= 0 Then Exit Sub
        Tmetin3.Metin.Tag = DGV2.Item("a_id", DGV2.CurrentCell.RowIndex).Value
        Tmetin3.Metin.Text = DGV2.Item("a_adi", DGV2.CurrentCell.RowIndex).Value
        Tmetin4.Metin.Text = DGV2.Item("a_sira", DGV2.CurrentCell.RowIndex).Value
        Tmetin3.Metin.Focus()
    End Sub
    Private Sub DGV1_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellContentClick
    End Sub
    Private Sub CIKIS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CIKIS.Click
        ' Disposing the form closes it and releases its controls.
        Me.Dispose()
    End Sub
    Private Sub DGV2_CellContentClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGV2.CellContentClick

    End Sub

    Private Sub SplitContainer1_SplitterMoved(ByVal sender As Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles SplitContainer1.SplitterMoved

    End Sub
End Class
