' A product picker form. On load it builds the grid columns, a search-field choice and a group
' filter. Every change to the search text reruns a prefix search on the stock table. Picking a
' row, by button, double-click or Enter, puts the product name in Label1.Text and its id in
' Label1.Tag, then hides the form instead of closing it. Cancel empties both before hiding.
Imports System.Windows.Forms
Imports DevExpress.XtraGrid
Imports eyaz.eyazdll4
Public Class urunler

    Private Sub urunler_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

    End Sub

    Private Sub urunler_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim YAZI As String = ""
        Dim dt As New DataTable

        Dim n As Integer = 0
        ComboBox1.Items.Clear()
        ComboBox1.Items.Add("Ürün Adı")
        ComboBox1.Items.Add("Ürün Kodu")
        ComboBox1.SelectedIndex = 0

        Dim ttmod As New Genel.IZGARA2
        Dim F_Font As New System.Drawing.Font("Arial", 12, System.Drawing.FontStyle.Bold)

        ' Columns are added only while the grid has none, so a repeated load does not add them a
        ' second time.
        If DGV1.ColumnCount = 0 Then
            Call DGV1.X_Kolon_Ekle("T", 0, "Ürün Id", "a_id", 0, 0, "", "", 0, 0, 0, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, F_Font)
            Call DGV1.X_Kolon_Ekle("T", 1, "Ürün Kodu", "a_kod", 200, 200, "", "", 0, 1, 1, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, F_Font)
            Call DGV1.X_Kolon_Ekle("T", 2, "Ürün Adı", "a_adi", 600, 600, "", "", 0, 1, 1, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, F_Font)
            Call DGV1.X_Tasarim_Yukle()
        End If

        YAZI = ""
        ' The a_adi values read here fill ComboBox2, and Button1_Click matches the chosen one
        ' against a_grup1 in the stok table.
        YAZI = "SELECT a_adi, a_kod"
        YAZI = YAZI & " FROM " & KUL.tfrm & "stoktur"
        YAZI = YAZI & " ORDER BY a_kod"


        dt = SQL_TABLO(YAZI, "T", False, False, False)


        ComboBox2.Items.Clear()
        ' "Tümü" sits at index 0 as the no-filter choice, and Button1_Click compares against this
        ' exact text.
        ComboBox2.Items.Add("Tümü")
        For n = 0 To dt.Rows.Count - 1
            ComboBox2.Items.Add(NULA(dt, n, "a_adi"))
        Next
        ComboBox2.SelectedIndex = 0


    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Label1.Text = ""
        Label1.Tag = ""
        Me.Visible = False
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress


    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' Each keystroke runs the whole query again through Button1, so the grid always follows
        ' the current text.
        Button1.PerformClick()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim YAZI As String = ""
        Dim dt1 As New DataTable

        YAZI = ""
        YAZI = "SELECT a_id, a_kod, a_adi"
        YAZI = YAZI & " FROM " & KUL.tfrm & "stok"


        ' The WHERE and ORDER BY clauses come from ComboBox1's text. If the text matches neither
        ' item, the query runs unfiltered and unsorted.
        If ComboBox1.Text = "Ürün Adı" Then
            ' Doubling single quotes keeps the typed text inside the SQL literal. The trailing %
            ' makes this a prefix match, so "ab" finds "abc" but not "cab".
            YAZI = YAZI & " WHERE (a_adi LIKE '" & Replace(TextBox1.Text, "'", "''") & "%')"
            If Not ComboBox2.Text = "Tümü" Then
                YAZI = YAZI & " AND  (a_grup1 = '" & Replace(ComboBox2.Text, "'", "''") & "')"
            End If
            YAZI = YAZI & " ORDER BY a_adi"
        End If

        If ComboBox1.Text = "Ürün Kodu" Then
            YAZI = YAZI & " WHERE (a_kod LIKE '" & Replace(TextBox1.Text, "'", "''") & "%')"
            If Not ComboBox2.Text = "Tümü" Then
                YAZI = YAZI & " AND  (a_grup1 = '" & Replace(ComboBox2.Text, "'", "''") & "')"
            End If
            YAZI = YAZI & " ORDER BY a_kod"
        End If

        dt1 = SQL_TABLO(YAZI, "C", False, False, False)
        DGV1.DataSource = dt1

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click


        ' With an empty grid, CurrentCell is Nothing. The exception is caught, and both Label1
        ' values are left empty.
        Try
            Label1.Text = DGV1("a_adi", DGV1.CurrentCell.RowIndex).Value
            Label1.Tag = DGV1("a_id", DGV1.CurrentCell.RowIndex).Value

        Catch ex As Exception
            Label1.Text = ""
            Label1.Tag = ""
        End Try

        Me.Visible = False

    End Sub

    Private Sub DGV1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
    End Sub

    Private Sub DGV1_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGV1.XGrid_DoubleClick
        Button2.PerformClick()
    End Sub

    Private Sub DGV1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
        ' Enter selects the current row. Setting Handled stops the grid from also moving down a
        ' row.
        If (e.KeyCode = System.Windows.Forms.Keys.Return) Then
            Button2.PerformClick()
            e.Handled = True
        End If

    End Sub

    Private Sub PictureBox6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        If UserControl11.Visible = True Then
            UserControl11.Visible = False


        Else
            ' This check is always true when reached, so the click simply toggles UserControl11.
            If UserControl11.Visible = False Then
                UserControl11.Visible = True


            Else


            End If

        End If
    End Sub

End Class
