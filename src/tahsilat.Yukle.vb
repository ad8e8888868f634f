' Fills the payment form for one table's bill. It loads the bill lines of the table in MAID into
' DGV1 with their summed amount in Label18, and can load the lines stored under a given bill
' number into DGV2 with their total in Label1 and Label8. On load the form defines both grids'
' columns, whose data property names match the aliases the queries select, then loads the bill,
' ticks every line, fills the payment-type lists, reads the points settings and finally triggers
' Button1 and Button3. Every table name is built by putting tfrm in front of it.
Imports eyaz.eyazdll4
Imports eyaz.eyazdll4.KUL
Imports eyaz


Partial Public Class tahsilat
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Rebinds DGV1 to the current lines of the table whose id is in MAID, sorted by product name,
    ''' and then recomputes the bill total shown in Label18.
    ''' </summary>
    Public Sub adisyon_yukle()

        'VERİ
        Dim T_SQL As String = ""
        Dim DT As New DataTable

        '-------
        'Sorgu
        '-------
        T_SQL = ""
        ' The constant 0 gives every row an unticked a_sec value for the check box column. Later,
        ' SEC ticks all of them.
        T_SQL = "SELECT 0 as a_sec, " & tfrm & "men_adisyong.a_mid, " & tfrm & "men_adisyong.a_sira, " & tfrm & "men_adisyong.a_sid, " & tfrm & "stok.a_adi AS a_adi,"
        T_SQL = T_SQL & " " & tfrm & "men_adisyong.a_mik, " & tfrm & "men_adisyong.a_brf, " & tfrm & "men_adisyong.a_tarih, " & tfrm & "men_adisyong.a_saat, " & tfrm & "men_adisyong.a_not,"
        T_SQL = T_SQL & " " & tfrm & "men_adisyong.a_tut, tbl_user.a_adi AS padi, tbl_user.a_id AS a_userid"
        ' A one-space a_yildiz column gives the Yıldız grid column a bindable value on every row.
        T_SQL = T_SQL & " , ' ' As a_yildiz"

        T_SQL = T_SQL & " FROM " & tfrm & "stok INNER JOIN"
        T_SQL = T_SQL & " " & tfrm & "men_adisyong ON " & tfrm & "stok.a_id = " & tfrm & "men_adisyong.a_sid INNER JOIN"
        T_SQL = T_SQL & " tbl_user ON " & tfrm & "men_adisyong.a_userid = tbl_user.a_id"

        ' MAID is placed in the filter as is, with no quotes, so it has to hold a numeric table
        ' id.
        T_SQL = T_SQL & " WHERE(" & tfrm & "men_adisyong.a_mid = " & MAID & ")"
        T_SQL = T_SQL & " ORDER BY " & tfrm & "stok.a_adi"

        '----------------
        'SQl Bağlantısı
        '---------------
        DT = SQL_TABLO(T_SQL, "abc", False, True, False)
        ' Binding a new DataTable replaces the previous rows. The columns built in tahsilat_Load
        ' find their data by the aliases a_sec, a_adi, padi, a_userid and a_yildiz.
        DGV1.DataSource = DT


        '-------------
        'Toplam Tutar
        '-------------
        T_SQL = ""
        ' SUM returns one row even when no line matches, with a NULL total. So the Else branch
        ' below runs only if the query returns no row at all, and how a NULL total turns into a
        ' number depends on NULD.
        T_SQL = "SELECT SUM(a_tut) AS toplam"
        T_SQL = T_SQL & " FROM " & tfrm & "men_adisyong"
        T_SQL = T_SQL & " WHERE(a_mid = " & MAID & ")"

        DT = SQL_TABLO(T_SQL, "T", False, False, False)

        If DT.Rows.Count > 0 Then
            ' The format gives thousands grouping and two decimals, e.g. 1234.5 shows as 1,234.50
            ' under an English culture. Tag keeps the unformatted total next to the display text.
            Label18.Text = Format(NULD(DT, 0, "toplam"), "##,###.#0")
            Label18.Tag = NULD(DT, 0, "toplam")
        Else
            Label18.Text = Format(0, "##,###.#0")
            Label18.Tag = 0
        End If
    End Sub


    ''' <summary>
    ''' Same pattern as adisyon_yukle, but it reads the men_adskapat lines whose a_adno equals ADNO
    ''' into DGV2. The total goes to both Label1 and Label8.
    ''' </summary>
    Public Sub odenecek_yukle(ByVal ADNO As String)

        'VERİ
        Dim T_SQL As String = ""
        Dim DT As New DataTable

        '-------
        'Sorgu
        '-------
        T_SQL = ""
        T_SQL = "SELECT 0 as a_sec, " & tfrm & "men_adskapat.a_adid, " & tfrm & "men_adskapat.a_adsira, " & tfrm & "men_adskapat.a_adno, " & tfrm & "men_adskapat.a_mid, " & tfrm & "men_adskapat.a_sira, " & tfrm & "men_adskapat.a_sid, " & tfrm & "stok.a_adi AS a_adi,"
        T_SQL = T_SQL & " " & tfrm & "men_adskapat.a_mik, " & tfrm & "men_adskapat.a_brf, " & tfrm & "men_adskapat.a_tarih, " & tfrm & "men_adskapat.a_saat, " & tfrm & "men_adskapat.a_not,"
        T_SQL = T_SQL & " " & tfrm & "men_adskapat.a_tut, tbl_user.a_adi AS padi, tbl_user.a_id AS a_userid"
        T_SQL = T_SQL & " , ' ' As a_yildiz"

        T_SQL = T_SQL & " FROM " & tfrm & "stok INNER JOIN"
        T_SQL = T_SQL & " " & tfrm & "men_adskapat ON " & tfrm & "stok.a_id = " & tfrm & "men_adskapat.a_sid INNER JOIN"
        T_SQL = T_SQL & " tbl_user ON " & tfrm & "men_adskapat.a_userid = tbl_user.a_id"

        ' Doubling each single quote keeps ADNO inside the string literal. For example, 12'A
        ' becomes '12''A'.
        T_SQL = T_SQL & " WHERE(" & tfrm & "men_adskapat.a_adno = '" & Replace(ADNO, "'", "''") & "')"
        T_SQL = T_SQL & " ORDER BY " & tfrm & "stok.a_adi"

        '----------------
        'SQl Bağlantısı
        '---------------
        DT = SQL_TABLO(T_SQL, "abc", False, True, False)
        DGV2.DataSource = DT


        '-------------
        'Toplam Tutar
        '-------------
        T_SQL = ""
        T_SQL = "SELECT SUM(a_tut) AS toplam"
        T_SQL = T_SQL & " FROM " & tfrm & "men_adskapat"
        T_SQL = T_SQL & " WHERE(a_adno = '" & Replace(ADNO, "'", "''") & "')"

        DT = SQL_TABLO(T_SQL, "T", False, False, False)

        ' Both labels get the same total and Tag. In the Else branch only Label8 gets display
        ' text, while both Tags are reset to 0.
        If DT.Rows.Count > 0 Then
            Label1.Text = Format(NULD(DT, 0, "toplam"), "##,###.#0")
            Label1.Tag = NULD(DT, 0, "toplam")

            Label8.Text = Format(NULD(DT, 0, "toplam"), "##,###.#0")
            Label8.Tag = NULD(DT, 0, "toplam")
        Else
            Label8.Text = Format(0, "##,###.#0")
            Label8.Tag = 0
            Label1.Tag = 0
        End If
    End Sub

    ''' <summary>
    ''' Every close request is cancelled, so closing through the window or through Close() leaves
    ''' the form open.
    ''' </summary>
    Private Sub tahsilat_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        e.Cancel = True
    End Sub

    Private Sub tahsilat_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim T_SQL As String = ""
        Dim DT As New DataTable

        ' The window title combines the table's a_kod, looked up by MAID in men_masa, with the
        ' bill number in ADID.
        Me.Text = VT_BILGI(tfrm & "men_masa", "a_id", "a_kod", MAID) & " Nolu Masanın  " & ADID & " Nolu Adisyonu"
        'İZGARA AYARI
        Dim IZ As New Genel.IZGARA2

        Dim FNTb As New System.Drawing.Font("Arial", 10, FontStyle.Regular)

        ' Each column's data property name must match a column selected in adisyon_yukle for the
        ' binding to fill it. The a_sec column is the check box column of type "CH".
        IZ.Kolon_Ekle(DGV1, "CH", 0, "Seçim", "a_sec", 30, "", "", 0, False, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FNTb)
        IZ.Kolon_Ekle(DGV1, "T", 1, "Masa Id", "a_mid", 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FNTb)
        IZ.Kolon_Ekle(DGV1, "T", 2, "Sıra Id", "a_sira", 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FNTb)
        IZ.Kolon_Ekle(DGV1, "T", 3, "Ürün Id", "a_sid", 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FNTb)
        IZ.Kolon_Ekle(DGV1, "T", 4, "Ürün Adı", "a_adi", 210, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FNTb)
        IZ.Kolon_Ekle(DGV1, "T", 5, "Miktar", "a_mik", 40, "", "", 4, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FNTb)
        IZ.Kolon_Ekle(DGV1, "T", 6, "Brm.Fiyat", "a_brf", 60, "", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FNTb)
        IZ.Kolon_Ekle(DGV1, "T", 7, "Tutar", "a_tut", 70, "", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FNTb)
        IZ.Kolon_Ekle(DGV1, "T", 8, "Kullanıcı Id", "a_userid", 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FNTb)
        IZ.Kolon_Ekle(DGV1, "T", 9, "Kullanıcı Adı", "padi", 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FNTb)
        IZ.Kolon_Ekle(DGV1, "T", 10, "Tarih", "a_tarih", 70, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FNTb)
        IZ.Kolon_Ekle(DGV1, "T", 11, "Saat", "a_saat", 70, "", "HH:mm:ss", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FNTb)
        IZ.Kolon_Ekle(DGV1, "T", 12, "Notlar", "a_not", 200, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FNTb)
        IZ.Kolon_Ekle(DGV1, "T", 13, "Yıldız", "a_yildiz", 50, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FNTb)
        ' RowTemplate height applies only to rows created after this line. It is set before
        ' adisyon_yukle binds data, so every loaded row is 40 high.
        DGV1.RowTemplate.Height = 40

        Dim IZ2 As New Genel.IZGARA2
        Dim FNT2 As New System.Drawing.Font("Arial", 10, FontStyle.Regular)

        IZ2.Kolon_Ekle(DGV2, "CH", 0, "Seçim", "a_sec", 30, "", "", 0, False, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FNT2)
        IZ2.Kolon_Ekle(DGV2, "T", 1, "Adisyon Id", "a_adid", 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FNT2)
        IZ2.Kolon_Ekle(DGV2, "T", 2, "Adisyon sira", "a_adsira", 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FNT2)
        IZ2.Kolon_Ekle(DGV2, "T", 3, "Masa Id", "a_mid", 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FNT2)
        IZ2.Kolon_Ekle(DGV2, "T", 4, "Sıra Id", "a_sira", 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FNT2)
        IZ2.Kolon_Ekle(DGV2, "T", 5, "Ürün Id", "a_sid", 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FNT2)
        IZ2.Kolon_Ekle(DGV2, "T", 6, "Adisyon No", "a_adno", 40, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FNT2)
        IZ2.Kolon_Ekle(DGV2, "T", 7, "Ürün Adı", "a_adi", 210, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FNT2)
        IZ2.Kolon_Ekle(DGV2, "T", 8, "Miktar", "a_mik", 40, "", "", 4, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FNT2)
        IZ2.Kolon_Ekle(DGV2, "T", 9, "Brm.Fiyat", "a_brf", 60, "", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FNT2)
        IZ2.Kolon_Ekle(DGV2, "T", 10, "Tutar", "a_tut", 70, "", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FNT2)
        IZ2.Kolon_Ekle(DGV2, "T", 11, "Kullanıcı Id", "a_userid", 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FNT2)
        IZ2.Kolon_Ekle(DGV2, "T", 12, "Kullanıcı Adı", "padi", 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FNT2)
        IZ2.Kolon_Ekle(DGV2, "T", 13, "Tarih", "a_tarih", 70, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FNT2)
        IZ2.Kolon_Ekle(DGV2, "T", 14, "Saat", "a_saat", 70, "", "HH:mm:ss", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FNT2)
        IZ2.Kolon_Ekle(DGV2, "T", 15, "Notlar", "a_not", 200, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FNT2)
        IZ2.Kolon_Ekle(DGV2, "T", 16, "Yıldız", "a_yildiz", 50, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FNTb)
        DGV2.RowTemplate.Height = 40

        ' The order matters. SEC walks the rows that adisyon_yukle has just bound, and
        ' odetur_doldur must fill ComboBox9 before its index is set.
        adisyon_yukle()
        SEC()
        odetur_doldur()

        T_SQL = ""
        T_SQL = "SELECT a_durum, a_puan, a_ytl"
        T_SQL = T_SQL & " FROM " & tfrm & "psis"

        DT = SQL_TABLO(T_SQL, "T", False, False, False)
        Try
            If DT.Rows.Count > 0 Then
                ' The points feature is turned on only when psis's first row has a_durum equal to
                ' this fixed number. Any other value, or an empty table, leaves PUAN False.
                If NULD(DT, 0, "a_durum") = CLng("5478520") = True Then
                    PUAN = True
                    ' The point and amount settings from the same row are kept in PPUAN and PYTL.
                    PPUAN = NULD(DT, 0, "a_puan")
                    PYTL = NULD(DT, 0, "a_ytl")
                    ' When points are on, GroupBox5 is resized, moved to the top of the form at x
                    ' 447 and shown together with Button13.
                    GroupBox5.Height = 132
                    GroupBox5.Width = 274
                    GroupBox5.Top = 0
                    GroupBox5.Left = 447
                    GroupBox5.Visible = True
                    Button13.Visible = True
                Else
                    PUAN = False
                End If
            Else
                PUAN = False
            End If
        Catch ex As Exception

        End Try

        ' PerformClick runs the click handlers synchronously. Button3 is clicked only after
        ' TNsayi1 has been given the customer's rate, so its handler sees that value.
        Button1.PerformClick()
        ' Val reads the leading number of a_iskoran for the customer in CID and gives 0 when the
        ' text does not start with a number.
        TNsayi1.TextBox1.Text = Val(eyaz.eyazdll4.VT_BILGI(tfrm & "cari", "a_id", "a_iskoran", CID))
        Button3.PerformClick()
    End Sub


    ''' <summary>
    ''' Ticks every row of DGV1 by writing -1, which is Visual Basic's integer form of True, into
    ''' its a_sec cell. It also selects that cell. With no rows the loop does not run.
    ''' </summary>
    Sub SEC()
        Dim ds As Integer = 0
        For di As Integer = ds To DGV1.RowCount - 1
            DGV1.Item("a_sec", di).Selected = True
            DGV1.Item("a_sec", di).Value = -1
        Next
    End Sub

    ''' <summary>
    ''' Reloads the payment types from odetur. The names go into ComboBox9 and ComboBox15, and the
    ''' ids go into ComboBox2 and ComboBox15_1 in the same order.
    ''' </summary>
    Sub odetur_doldur()
        Dim GRUP As New DataTable
        Dim T_SQL As String
        Dim ds As Integer = 0
        T_SQL = ""
        T_SQL = "SELECT a_id, a_adi"
        T_SQL = T_SQL & " FROM " & tfrm & "odetur"
        T_SQL = T_SQL & " ORDER BY a_id"
        GRUP = eyaz.eyazdll4.SQL_TABLO(T_SQL, "T", False, False, False)

        ComboBox9.Items.Clear()
        ComboBox2.Items.Clear()
        ComboBox15.Items.Clear()
        ComboBox15_1.Items.Clear()

        ' Because names and ids are added row by row in a_id order, index n in a name box and
        ' index n in its id box refer to the same record.
        If GRUP.Rows.Count > 0 Then
            For ds = 0 To GRUP.Rows.Count - 1
                ComboBox9.Items.Add(eyaz.eyazdll4.NULA(GRUP, ds, "a_adi"))
                ComboBox2.Items.Add(eyaz.eyazdll4.NULN(GRUP, ds, "a_id"))
                ComboBox15.Items.Add(eyaz.eyazdll4.NULA(GRUP, ds, "a_adi"))
                ComboBox15_1.Items.Add(eyaz.eyazdll4.NULN(GRUP, ds, "a_id"))
            Next
        End If

        ' This needs at least one payment type. An empty list has no index 0, and setting it then
        ' raises an exception.
        ComboBox9.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Reloads the cash boxes from kasa into the parallel name boxes ComboBox1 and ComboBox16 and
    ''' the id boxes ComboBox3 and ComboBox16_1. It keeps the same index pairing as odetur_doldur.
    ''' </summary>
    Sub kasa_doldur()
        Dim GRUP As New DataTable
        Dim T_SQL As String
        Dim ds As Integer = 0
        T_SQL = ""
        T_SQL = "SELECT a_id, a_adi"
        T_SQL = T_SQL & " FROM " & tfrm & "kasa"
        T_SQL = T_SQL & " ORDER BY a_id"
        GRUP = eyaz.eyazdll4.SQL_TABLO(T_SQL, "T", False, False, False)

        ComboBox1.Items.Clear()
        ComboBox3.Items.Clear()
        ComboBox16.Items.Clear()
        ComboBox16_1.Items.Clear()

        If GRUP.Rows.Count > 0 Then
            For ds = 0 To GRUP.Rows.Count - 1
                ComboBox1.Items.Add(eyaz.eyazdll4.NULA(GRUP, ds, "a_adi"))
                ComboBox3.Items.Add(eyaz.eyazdll4.NULN(GRUP, ds, "a_id"))
                ComboBox16.Items.Add(eyaz.eyazdll4.NULA(GRUP, ds, "a_adi"))
                ComboBox16_1.Items.Add(eyaz.eyazdll4.NULN(GRUP, ds, "a_id"))
            Next
        End If
        ' Only ComboBox1 gets a default selection, and kasa has to contain at least one row for
        ' index 0 to exist.
        ComboBox1.SelectedIndex = 0
    End Sub
End Class
