' Drives four cascading stock-type selectors, G1 to G4, each one level deeper in the stoktur,
' stoktur1, stoktur2 and stoktur3 tables, with KUL.tfrm prepended to every table name. G2, G3 and
' G4 show names, while G2_1, G3_1 and G4_1 hold the matching ids at the same indexes, so a level's
' id is read back by index. Every handler and fill method does nothing until Calis is set, and
' Calistir sets it and loads the top level. Changing a selection refills only the levels below it,
' always from the top down, because each deeper query reads the ids chosen above it.
Imports eyaz.eyazdll4
Public Class SGruplar
    ''' <summary>
    ''' When True, the lower levels list each distinct name in their whole table with id "0",
    ''' ignoring the parent choice. When False, they are filtered by the parent ids.
    ''' </summary>
    Public Birlikte As Boolean = True
    Public Calis As Boolean = False
    ''' <summary>
    ''' Sets the gate before filling G1, because grup_doldur exits at once while Calis is False.
    ''' </summary>
    Public Sub Calistir()
        Calis = True
        grup_doldur(Me.G1)
    End Sub

    Public Sub grup_doldur(ByRef cb As ComboBox)
        If Calis = False Then Exit Sub
        Dim sor As String = ""
        Dim cat1 As New DataTable
        sor = ""
        sor = "SELECT a_id AS id, a_adi AS adi"
        sor += " FROM " & KUL.tfrm & "stoktur"
        sor += " ORDER BY a_adi"
        cat1 = SQL_TABLO(sor, "t", False, False)
        ' The extra "Tümü" argument gives G1 an all entry alongside the stoktur rows, with id as
        ' value and adi as text.
        LCD_doldur(cat1, "id", "adi", cb, , "Tümü")
    End Sub

    Public Sub alttur_doldur()
        If Calis = False Then Exit Sub
        Dim sor As String = ""
        Dim i As Integer = 0
        Dim dt As DataTable
        ' Both lists are cleared and refilled in step, so index 0 is always "Tümü" paired with id
        ' "0". An empty result leaves only that pair.
        Me.G2.Items.Clear()
        Me.G2_1.Items.Clear()
        Me.G2.Items.Add("Tümü")
        Me.G2_1.Items.Add("0")
        If Birlikte = False Then
            sor = ""
            sor = "SELECT a_id, a_adi"
            sor += " FROM " & KUL.tfrm & "stoktur1"
            ' Uses G1's bound value directly as the parent id.
            sor += " WHERE a_gid = " & Me.G1.SelectedValue & ""
            sor += " ORDER BY a_adi"
            dt = SQL_TABLO(sor, "T", False, False, False)
            If dt.Rows.Count > 0 Then
                For i = 0 To dt.Rows.Count - 1
                    Me.G2.Items.Add(NULA(dt, i, "a_adi"))
                    Me.G2_1.Items.Add(NULN(dt, i, "a_id"))
                Next
            End If
        Else
            sor = "Select a_adi"
            sor += " FROM " & KUL.tfrm & "stoktur1"
            ' GROUP BY on the name alone collapses equal names from different parents into one
            ' entry, so no single id exists and "0" is stored instead.
            sor += " GROUP BY a_adi"
            dt = SQL_TABLO(sor, "T", False, False, False)
            If dt.Rows.Count > 0 Then
                For i = 0 To dt.Rows.Count - 1
                    Me.G2.Items.Add(NULA(dt, i, "a_adi"))
                    Me.G2_1.Items.Add("0")
                Next
            End If
        End If
        Me.G2.Text = "Tümü"
    End Sub

    Public Sub alttur1_doldur()
        If Calis = False Then Exit Sub
        Dim sor As String = ""
        Dim i As Integer = 0
        Dim dt As DataTable
        Me.G3.Items.Clear()
        Me.G3_1.Items.Clear()
        Me.G3.Items.Add("Tümü")
        Me.G3_1.Items.Add("0")
        If Birlikte = False Then
            sor = ""
            sor = "SELECT a_id, a_adi"
            sor += " FROM " & KUL.tfrm & "stoktur2"
            ' G2_1.Text is the id kept in step with G2's index, for example "9" when the second
            ' real entry of G2 is chosen and G2_1 holds "0", "5", "9".
            sor += " WHERE a_gid = " & Me.G1.SelectedValue & " AND a_gid1 = " & Me.G2_1.Text & ""
            sor += " ORDER BY a_adi"
            dt = SQL_TABLO(sor, "T", False, False, False)
            If dt.Rows.Count > 0 Then
                For i = 0 To dt.Rows.Count - 1
                    Me.G3.Items.Add(NULA(dt, i, "a_adi"))
                    Me.G3_1.Items.Add(NULN(dt, i, "a_id"))
                Next
            End If
        Else
            sor = "Select a_adi"
            sor += " FROM " & KUL.tfrm & "stoktur2"
            sor += " GROUP BY a_adi"
            dt = SQL_TABLO(sor, "T", False, False, False)
            If dt.Rows.Count > 0 Then
                For i = 0 To dt.Rows.Count - 1
                    Me.G3.Items.Add(NULA(dt, i, "a_adi"))
                    Me.G3_1.Items.Add("0")
                Next
            End If
        End If
        Me.G3.Text = "Tümü"
    End Sub

    Public Sub alttur2_doldur()
        If Calis = False Then Exit Sub
        Dim sor As String = ""
        Dim i As Integer = 0
        Dim dt As DataTable
        Me.G4.Items.Clear()
        Me.G4_1.Items.Clear()
        Me.G4.Items.Add("Tümü")
        Me.G4_1.Items.Add("0")
        If Birlikte = False Then
            sor = ""
            sor = "SELECT a_id, a_adi"
            sor += " FROM " & KUL.tfrm & "stoktur3"
            ' Needs all three upper ids, so G2_1 and G3_1 must already be in step with their
            ' visible lists.
            sor += " WHERE a_gid = " & Me.G1.SelectedValue & " AND a_gid1 = " & Me.G2_1.Text & " AND a_gid2 = " & Me.G3_1.Text & ""
            sor += " ORDER BY a_adi"
            dt = SQL_TABLO(sor, "T", False, False, False)
            If dt.Rows.Count > 0 Then
                For i = 0 To dt.Rows.Count - 1
                    Me.G4.Items.Add(NULA(dt, i, "a_adi"))
                    Me.G4_1.Items.Add(NULN(dt, i, "a_id"))
                Next
            End If
        Else
            sor = "Select a_adi"
            sor += " FROM " & KUL.tfrm & "stoktur3"
            sor += " GROUP BY a_adi"
            dt = SQL_TABLO(sor, "T", False, False, False)
            If dt.Rows.Count > 0 Then
                For i = 0 To dt.Rows.Count - 1
                    Me.G4.Items.Add(NULA(dt, i, "a_adi"))
                    Me.G4_1.Items.Add("0")
                Next
            End If
        End If
        Me.G4.Text = "Tümü"
    End Sub

    ''' <summary>
    ''' Fills G1 on load only if Calistir already set the gate. Otherwise Calistir does the first
    ''' fill.
    ''' </summary>
    Private Sub SGruplar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Calis = False Then Exit Sub
        grup_doldur(Me.G1)
    End Sub

    Private Sub G1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles G1.SelectedIndexChanged
        If Calis = False Then Exit Sub
        ' Refills every lower level in order, since alttur1_doldur reads G2_1 and alttur2_doldur
        ' reads G3_1.
        alttur_doldur()
        alttur1_doldur()
        alttur2_doldur()
    End Sub

    Private Sub G2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles G2.SelectedIndexChanged
        If Calis = False Then Exit Sub
        ' Copies the index into the id list so G2_1.Text gives the id for the next query. This
        ' works because both lists were filled row for row.
        Me.G2_1.SelectedIndex = Me.G2.SelectedIndex
        alttur1_doldur()
        alttur2_doldur()
    End Sub

    Private Sub G3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles G3.SelectedIndexChanged
        If Calis = False Then Exit Sub
        Me.G3_1.SelectedIndex = Me.G3.SelectedIndex
        alttur2_doldur()
    End Sub

    Private Sub G1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles G1.KeyPress
        ' Enter (character 13) is consumed and moves focus to the next level. G4 has no such
        ' handler, so Enter there keeps its default behaviour.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            Me.G2.Focus()
        End If
    End Sub

    Private Sub G2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles G2.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            Me.G3.Focus()
        End If
    End Sub

    Private Sub G3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles G3.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            Me.G4.Focus()
        End If
    End Sub

End Class
