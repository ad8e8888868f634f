''' <summary>
''' Picks a customer from cari by a part of its name or phone. After ShowDialog Label1.Text holds
''' the name and Label1.Tag the id; Tag 0 means none was picked.
''' </summary>
Public Class musteri

    ''' <summary>
    ''' Wraps the typed text in % wildcards, so a customer matches when the text appears anywhere in
    ''' its name, landline or mobile number; an empty box gives the pattern "%%".
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim SQL As String = ""
        SQL = "SELECT a_id, a_kod, a_adi, a_ftel, a_fgsm"
        SQL &= " FROM " & KUL.tfrm & "cari"
        SQL &= " WHERE (a_adi LIKE @p0) OR (a_ftel LIKE @p0) OR (a_fgsm LIKE @p0)"
        SQL &= " ORDER BY a_adi"
        DataGridView1.DataSource = SQL_TABLO(SQL, "C", New Object() {"%" & TextBox1.Text & "%"})
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Enter runs the search; Handled stops the key from going any further.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            Button1.PerformClick()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Without a current row, Label1 keeps its earlier text and Tag.
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        Label1.Text = NULA(DataGridView1, DataGridView1.CurrentRow.Index, "a_adi")
        Label1.Tag = NULN(DataGridView1, DataGridView1.CurrentRow.Index, "a_id")
        Me.Close()
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' A double-click picks the row just as Button2 does.
        Button2.PerformClick()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Cancelling leaves Label1.Text as it was but sets Tag to 0, which the caller reads as no
        ' pick.
        Label1.Tag = 0
        Me.Close()
    End Sub
End Class
