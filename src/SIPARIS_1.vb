' Lists order lines for one branch and kitchen, filters them by status, date range, customer-name
' prefix and order place, and moves the selected lines from one status to the next. Load fills the
' branch combo from the branches linked to the current user, and choosing a branch fills the
' kitchen combo. The radio buttons and Button1 call Bul, which builds the query, binds DGV1, works
' out the minutes per row, then has boya_badana colour the rows in bands of equal a_mid. The
' status buttons made at load call Guncelle, which updates each selected row and then runs the
' search again through Button1. Clicking a cell can select the whole block of rows that share one
' a_mid, and a double-click opens satisH for a package order.
Imports System.Data.SqlClient
Imports eyaz
Imports System.Data.OleDb
Imports FastReport

''' <summary>
''' DGV1's bound table is the state every method shares: Bul fills it, boya_badana and Guncelle walk
''' it row by row, and the click handlers read the current row by the column names set in Load.
''' </summary>
Public Class SIPARIS_1
    ''' <summary>
    ''' Closing the form just disposes it. The status buttons made at load are placed by Button9's
    ''' Left and Anchor, so moving this button moves them too.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Me.Dispose()
    End Sub

    Private Sub SIPARIS_1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim SQLSTR As String = ""
        Dim DT As New DataTable
        SQLSTR = ""
        ' Only branches joined to a men_sube_user row for Val(KUL.KOD) come back, so a user with
        ' no link rows gets an empty branch list. Every table name takes the KUL.tfrm prefix.
        SQLSTR = SQLSTR + "SELECT " & KUL.tfrm & "sube.a_id, " & KUL.tfrm & "sube.a_adi"
        SQLSTR = SQLSTR + " FROM  " & KUL.tfrm & "sube INNER JOIN"
        SQLSTR = SQLSTR + " " & KUL.tfrm & "men_sube_user ON " & KUL.tfrm & "sube.a_id = " & KUL.tfrm & "men_sube_user.a_sid"
        SQLSTR = SQLSTR + " WHERE(" & KUL.tfrm & "men_sube_user.a_uid = " & Val(KUL.KOD) & ")"
        DT = eyazdll4.SQL_TABLO(SQLSTR, "T", False, False, False)
        ' M_Combo's value and display members are set here, before it has any data, so the table
        ' that S_Combo_SelectedIndexChanged binds later shows a_adi and gives a_id as
        ' SelectedValue, which Bul reads.
        M_Combo.ValueMember = "a_id"
        M_Combo.DisplayMember = "a_adi"
        S_Combo.ValueMember = "a_id"
        S_Combo.DisplayMember = "a_adi"
        ' S_Combo gets its members before its DataSource so that SelectedValue is the branch a_id.
        ' Bul and the kitchen query both read that value through Val.
        S_Combo.DataSource = DT
        ' Both date boxes start on TTAR.TARIH, so the first search covers a single day. Bul sends
        ' TarihUk of each box into a BETWEEN on a_tarih.
        Tbtextbox1.TextBox1.Text = eyazdll4.TTAR.TARIH
        Tbtextbox2.TextBox1.Text = eyazdll4.TTAR.TARIH

        Dim IZ As New Genel.IZGARA2
        Dim fop As New Font("Arial", 10, FontStyle.Regular)
        ' The data name given for each column must match an alias in Bul's SELECT. boya_badana,
        ' Guncelle and the click handlers also reach cells by these names, so renaming one here
        ' means renaming it in all of them.
        IZ.Kolon_Ekle(Me.DGV1, "T", 0, "Masa Id", "a_mid", 60, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, fop)
        IZ.Kolon_Ekle(Me.DGV1, "T", 1, "Sira", "a_sira", 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, fop)
        IZ.Kolon_Ekle(Me.DGV1, "T", 2, "Masa Kodu", "a_mkod", 60, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, fop)
        IZ.Kolon_Ekle(Me.DGV1, "T", 3, "Masa Adı", "a_madi", 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, fop)
        IZ.Kolon_Ekle(Me.DGV1, "T", 4, "Stok Id", "a_sid", 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, fop)
        IZ.Kolon_Ekle(Me.DGV1, "T", 5, "Stok Kodu", "a_skod", 60, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, fop)
        IZ.Kolon_Ekle(Me.DGV1, "T", 6, "Stok Adı", "a_sadi", 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, fop)
        IZ.Kolon_Ekle(Me.DGV1, "T", 7, "Miktar", "a_smiktar", 50, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, fop)
        IZ.Kolon_Ekle(Me.DGV1, "T", 8, "Cari Id", "a_cid", 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, fop)
        IZ.Kolon_Ekle(Me.DGV1, "T", 9, "Cari Kodu", "a_ckod", 60, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, fop)
        IZ.Kolon_Ekle(Me.DGV1, "T", 10, "Cari Adı", "a_cadi", 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, fop)
        IZ.Kolon_Ekle(Me.DGV1, "T", 11, "Kay. Tarih", "a_ktar", 80, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, fop)
        IZ.Kolon_Ekle(Me.DGV1, "T", 12, "Kay. Saat", "a_ksaat", 60, "", "HH:mm:ss", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, fop)
        IZ.Kolon_Ekle(Me.DGV1, "T", 13, "Dur. Tarih", "a_dtar", 80, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, fop)
        IZ.Kolon_Ekle(Me.DGV1, "T", 14, "Dur. Saat", "a_dsaat", 60, "", "HH:mm:ss", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, fop)
        ' a_hesure and a_kasure come back from SQL as constant 0. Bul's loop fills them in after
        ' binding, and a row keeps 0 when that step fails.
        IZ.Kolon_Ekle(Me.DGV1, "T", 15, "Hz. Süre", "a_hasure", 50, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, fop)
        IZ.Kolon_Ekle(Me.DGV1, "T", 16, "Hs. Süre", "a_hesure", 50, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, fop)
        IZ.Kolon_Ekle(Me.DGV1, "T", 17, "Ka. Süre", "a_kasure", 50, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, fop)
        IZ.Kolon_Ekle(Me.DGV1, "T", 18, "Durum", "a_durum", 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, fop)
        IZ.Kolon_Ekle(Me.DGV1, "T", 19, "Yer", "a_yer", 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, fop)
        IZ.Kolon_Ekle(Me.DGV1, "T", 20, "Sube Id", "a_subeid", 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, fop)
        IZ.Kolon_Ekle(Me.DGV1, "T", 21, "Mutfak Id", "a_mutfakid", 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, fop)
        IZ.Kolon_Ekle(Me.DGV1, "T", 22, "Adisyon Nosu", "a_master_id", 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, fop)
        DGV1.RowTemplate.Height = 50
        ' One button per status that Guncelle writes, left of Kapat, sets the selected lines to it.
        Dim SOL As Integer = Button9.Left - 400
        ' Four 100-wide buttons placed 100 apart from Button9.Left - 400 fill exactly the 400
        ' pixels up to Kapat. If Button9.Left is 700, they sit at 300, 400, 500 and 600. No button
        ' is made for "4-Kapanan".
        For Each DURUM As String In {"0-Bekleyen", "1-Mutfakta", "2-Tamamlanan", "3-Sevkiyatta"}
            Dim B As New Button With {.Text = DURUM, .Location = New Point(SOL, 1), .Size = New Size(100, 34), .Anchor = Button9.Anchor}
            ' The button's own text is the status string, so Guncelle gets exactly one of its Case
            ' labels.
            AddHandler B.Click, Sub(M, A) Guncelle(M.Text)
            Panel3.Controls.Add(B)
            SOL += 100
        Next

    End Sub

    ''' <summary>
    ''' Runs whenever the branch changes and rebinds the kitchen combo with that branch's men_mutfak
    ''' rows.
    ''' </summary>
    Private Sub S_Combo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles S_Combo.SelectedIndexChanged
        Dim SQLSTR As String = ""
        Dim DT As New DataTable
        SQLSTR = ""
        SQLSTR = "SELECT a_id, a_adi, a_sube"
        SQLSTR = SQLSTR & " FROM " & KUL.tfrm & "men_mutfak"
        SQLSTR = SQLSTR & " WHERE a_sube = " & Val(S_Combo.SelectedValue) & ""
        DT = eyazdll4.SQL_TABLO(SQLSTR, "T", True, True, True)
        ' A row with a_id 0 is added for "Tümü". Its a_sube stays empty. Bul treats a kitchen
        ' value of 0 as no kitchen filter, so choosing this row searches every kitchen of the
        ' branch.
        DT.Rows.Add(0, "Tümü")
        M_Combo.DataSource = DT
        ' Setting Text picks the "Tümü" row by its display text. Any exception from it is
        ' swallowed, and the combo keeps whatever selection the binding gave it.
        Try
            M_Combo.Text = "Tümü"
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Each status radio button runs Bul with a fixed string. Apart from "A-Tümü", that string is
    ''' compared literally against a_durum, so it must match the values Guncelle writes.
    ''' </summary>
    Private Sub RBA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBA.Click
        Bul("A-Tümü")
    End Sub

    Private Sub RB0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB0.Click
        Bul("0-Bekleyen")
    End Sub

    Private Sub RB1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB1.Click
        Bul("1-Mutfakta")
    End Sub

    Private Sub RB2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB2.Click
        Bul("2-Tamamlanan")
    End Sub

    Private Sub RB3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB3.Click
        Bul("3-Sevkiyatta")
    End Sub

    Private Sub RB4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB4.Click
        Bul("4-Kapanan")
    End Sub

    ''' <summary>
    ''' Runs the search for whichever status radio is checked. Guncelle and the order-place radio
    ''' buttons call this through PerformClick to refresh the list. When no status radio is checked,
    ''' nothing is searched and the grid keeps its rows.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If RBA.Checked = True Then Bul("A-Tümü")
        If RB0.Checked = True Then Bul("0-Bekleyen")
        If RB1.Checked = True Then Bul("1-Mutfakta")
        If RB2.Checked = True Then Bul("2-Tamamlanan")
        If RB3.Checked = True Then Bul("3-Sevkiyatta")
        If RB4.Checked = True Then Bul("4-Kapanan")
    End Sub
    ''' <summary>
    ''' Builds one SELECT per status and binds it to DGV1, then fills the two minute columns from
    ''' the row times and the current clock. Every caller shown passes one of the six Case labels.
    ''' The cases differ in which date and time columns become a_dtar and a_dsaat, in whether
    ''' a_durum is filtered, and, for "4-Kapanan", in the source table.
    ''' </summary>
    Sub Bul(ByVal Tur As String)
        Dim SQLSTR As String = ""
        Dim DT As New DataTable
        Dim RR As Integer = 0
        Dim SY, SY1 As Date
        Dim KA As Integer
        SY = Nothing
        SY1 = Nothing
        KA = 0
        ' Paired with FARE(Me, 0) after the grid is coloured.
        FARE(Me, 1)
        Select Case Tur
            ' No a_durum filter in this case. Both the record time and the state time come from
            ' a_tarih and a_saat, so a row's minutes count from when it was recorded.
            Case "A-Tümü"
                SQLSTR = ""
                SQLSTR = "SELECT ADS.a_mid, ADS.a_sira, MAS.a_kod AS a_mkod, MAS.a_adi AS a_madi, ADS.a_sid, STOK.a_kod AS a_skod, STOK.a_adi AS a_sadi, ADS.a_mik AS a_smiktar, ADS.a_cid, "
                SQLSTR += " CARI.a_kod AS a_ckod, CARI.a_adi AS a_cadi, ADS.a_tarih AS a_ktar, ADS.a_saat AS a_ksaat, ADS.a_tarih AS a_dtar, ADS.a_saat AS a_dsaat, "
                SQLSTR += " STOK.a_xursur AS a_hasure, 0 AS a_hesure, 0 AS a_kasure, ADS.a_durum, ADS.a_yer, ADS.a_subeid, ADS.a_mutfakid"
                SQLSTR += " , ADS.a_master_id"
                SQLSTR += " FROM "
                SQLSTR += " " & KUL.tfrm & "men_adisyon AS ADS INNER JOIN"
                SQLSTR += " " & KUL.tfrm & "stok AS STOK ON ADS.a_sid = STOK.a_id LEFT OUTER JOIN"
                SQLSTR += " " & KUL.tfrm & "cari AS CARI ON ADS.a_cid = CARI.a_id LEFT OUTER JOIN"
                SQLSTR += " " & KUL.tfrm & "men_masa AS MAS ON ADS.a_mid = MAS.a_id"
                SQLSTR += " WHERE "
                ' In this case each later condition begins with AND. In the other cases each
                ' condition ends with one, and the a_durum test closes the chain, so neither case
                ' leaves a dangling AND.
                SQLSTR += " (ADS.a_subeid = " & Val(S_Combo.SelectedValue) & ") "
                If Val(M_Combo.SelectedValue) <> 0 Then SQLSTR = SQLSTR + " AND (ADS.a_mutfakid = " & Val(M_Combo.SelectedValue) & ") "
                SQLSTR = SQLSTR & " AND (ADS.a_tarih between '" & Tbtextbox1.TarihUk & "' and '" & Tbtextbox2.TarihUk & "') "
                ' The name filter is a prefix match with each quote doubled, so "O'Ne" becomes
                ' Like 'O''Ne%'. CARI is left-joined, so with a filter set, lines without a
                ' customer drop out: their NULL name never matches.
                If TextBox1.Text <> "" Then SQLSTR = SQLSTR + " AND (CARI.a_adi Like '" & TextBox1.Text.Replace("'", "''") & "%')"
                ' RadioButton3 limits the list to the 'Paket Adisyon' place and RadioButton1 to
                ' 'İnternet Paket Adisyon'. With neither checked, every place is shown.
                If RadioButton3.Checked = True Then SQLSTR += " AND (ADS.a_yer = 'Paket Adisyon')"
                If RadioButton1.Checked = True Then SQLSTR += " AND (ADS.a_yer = 'İnternet Paket Adisyon')"
            Case "0-Bekleyen"
                SQLSTR = ""
                SQLSTR = "SELECT ADS.a_mid, ADS.a_sira, MAS.a_kod AS a_mkod, MAS.a_adi AS a_madi, ADS.a_sid, STOK.a_kod AS a_skod, STOK.a_adi AS a_sadi, ADS.a_mik AS a_smiktar, ADS.a_cid, "
                SQLSTR += " CARI.a_kod AS a_ckod, CARI.a_adi AS a_cadi, ADS.a_tarih AS a_ktar, ADS.a_saat AS a_ksaat, ADS.a_tarih AS a_dtar, ADS.a_saat AS a_dsaat, "
                SQLSTR += " STOK.a_xursur AS a_hasure, 0 AS a_hesure, 0 AS a_kasure, ADS.a_durum, ADS.a_yer, ADS.a_subeid, ADS.a_mutfakid"
                SQLSTR += " , ADS.a_master_id"
                SQLSTR += " FROM "
                SQLSTR += " " & KUL.tfrm & "men_adisyon AS ADS INNER JOIN"
                SQLSTR += " " & KUL.tfrm & "stok AS STOK ON ADS.a_sid = STOK.a_id LEFT OUTER JOIN"
                SQLSTR += " " & KUL.tfrm & "cari AS CARI ON ADS.a_cid = CARI.a_id LEFT OUTER JOIN"
                SQLSTR += " " & KUL.tfrm & "men_masa AS MAS ON ADS.a_mid = MAS.a_id"
                SQLSTR += " WHERE "
                SQLSTR += " (ADS.a_subeid = " & Val(S_Combo.SelectedValue) & ") AND "
                If Val(M_Combo.SelectedValue) <> 0 Then SQLSTR = SQLSTR + " (ADS.a_mutfakid = " & Val(M_Combo.SelectedValue) & ") AND "
                SQLSTR = SQLSTR & " (ADS.a_tarih between '" & Tbtextbox1.TarihUk & "' and '" & Tbtextbox2.TarihUk & "') AND "
                SQLSTR = SQLSTR + " (ADS.a_durum = '" & Tur & "')"
                If TextBox1.Text <> "" Then SQLSTR = SQLSTR + " AND (CARI.a_adi Like '" & TextBox1.Text.Replace("'", "''") & "%')"
                If RadioButton3.Checked = True Then SQLSTR += " AND (ADS.a_yer = 'Paket Adisyon')"
                If RadioButton1.Checked = True Then SQLSTR += " AND (ADS.a_yer = 'İnternet Paket Adisyon')"
            Case "1-Mutfakta"
                SQLSTR = ""
                SQLSTR = "SELECT ADS.a_mid, ADS.a_sira, MAS.a_kod AS a_mkod, MAS.a_adi AS a_madi, ADS.a_sid, STOK.a_kod AS a_skod, STOK.a_adi AS a_sadi, ADS.a_mik AS a_smiktar, ADS.a_cid, "
                ' For "1-Mutfakta", the state time is a_mtarih and a_msaat, which Guncelle stamps
                ' when a line is moved to this status.
                SQLSTR += " CARI.a_kod AS a_ckod, CARI.a_adi AS a_cadi, ADS.a_tarih AS a_ktar, ADS.a_saat AS a_ksaat, ADS.a_mtarih AS a_dtar, ADS.a_msaat AS a_dsaat, "
                SQLSTR += " STOK.a_xursur AS a_hasure, 0 AS a_hesure, 0 AS a_kasure, ADS.a_durum, ADS.a_yer, ADS.a_subeid, ADS.a_mutfakid"
                SQLSTR += " , ADS.a_master_id"
                SQLSTR += " FROM "
                SQLSTR += " " & KUL.tfrm & "men_adisyon AS ADS INNER JOIN"
                SQLSTR += " " & KUL.tfrm & "stok AS STOK ON ADS.a_sid = STOK.a_id LEFT OUTER JOIN"
                SQLSTR += " " & KUL.tfrm & "cari AS CARI ON ADS.a_cid = CARI.a_id LEFT OUTER JOIN"
                SQLSTR += " " & KUL.tfrm & "men_masa AS MAS ON ADS.a_mid = MAS.a_id"
                SQLSTR += " WHERE "
                SQLSTR += " (ADS.a_subeid = " & Val(S_Combo.SelectedValue) & ") AND "
                If Val(M_Combo.SelectedValue) <> 0 Then SQLSTR = SQLSTR + " (ADS.a_mutfakid = " & Val(M_Combo.SelectedValue) & ") AND "
                SQLSTR = SQLSTR & " (ADS.a_tarih between '" & Tbtextbox1.TarihUk & "' and '" & Tbtextbox2.TarihUk & "') AND "
                SQLSTR = SQLSTR + " (ADS.a_durum = '" & Tur & "')"
                If TextBox1.Text <> "" Then SQLSTR = SQLSTR + " AND (CARI.a_adi Like '" & TextBox1.Text.Replace("'", "''") & "%')"
                If RadioButton3.Checked = True Then SQLSTR += " AND (ADS.a_yer = 'Paket Adisyon')"
                If RadioButton1.Checked = True Then SQLSTR += " AND (ADS.a_yer = 'İnternet Paket Adisyon')"
            Case "2-Tamamlanan"
                SQLSTR = ""
                SQLSTR = "SELECT ADS.a_mid, ADS.a_sira, MAS.a_kod AS a_mkod, MAS.a_adi AS a_madi, ADS.a_sid, STOK.a_kod AS a_skod, STOK.a_adi AS a_sadi, ADS.a_mik AS a_smiktar, ADS.a_cid, "
                ' For "2-Tamamlanan", the state time is a_ttarih and a_tsaat, stamped by
                ' Guncelle's matching case.
                SQLSTR += " CARI.a_kod AS a_ckod, CARI.a_adi AS a_cadi, ADS.a_tarih AS a_ktar, ADS.a_saat AS a_ksaat, ADS.a_ttarih AS a_dtar, ADS.a_tsaat AS a_dsaat, "
                SQLSTR += " STOK.a_xursur AS a_hasure, 0 AS a_hesure, 0 AS a_kasure, ADS.a_durum, ADS.a_yer, ADS.a_subeid, ADS.a_mutfakid"
                SQLSTR += " , ADS.a_master_id"
                SQLSTR += " FROM "
                SQLSTR += " " & KUL.tfrm & "men_adisyon AS ADS INNER JOIN"
                SQLSTR += " " & KUL.tfrm & "stok AS STOK ON ADS.a_sid = STOK.a_id LEFT OUTER JOIN"
                SQLSTR += " " & KUL.tfrm & "cari AS CARI ON ADS.a_cid = CARI.a_id LEFT OUTER JOIN"
                SQLSTR += " " & KUL.tfrm & "men_masa AS MAS ON ADS.a_mid = MAS.a_id"
                SQLSTR += " WHERE "
                SQLSTR += " (ADS.a_subeid = " & Val(S_Combo.SelectedValue) & ") AND "
                If Val(M_Combo.SelectedValue) <> 0 Then SQLSTR = SQLSTR + " (ADS.a_mutfakid = " & Val(M_Combo.SelectedValue) & ") AND "
                SQLSTR = SQLSTR & " (ADS.a_tarih between '" & Tbtextbox1.TarihUk & "' and '" & Tbtextbox2.TarihUk & "') AND "
                SQLSTR = SQLSTR + " (ADS.a_durum = '" & Tur & "')"
                If TextBox1.Text <> "" Then SQLSTR = SQLSTR + " AND (CARI.a_adi Like '" & TextBox1.Text.Replace("'", "''") & "%')"
                If RadioButton3.Checked = True Then SQLSTR += " AND (ADS.a_yer = 'Paket Adisyon')"
                If RadioButton1.Checked = True Then SQLSTR += " AND (ADS.a_yer = 'İnternet Paket Adisyon')"
            Case "3-Sevkiyatta"
                SQLSTR = ""
                SQLSTR = "SELECT ADS.a_mid, ADS.a_sira, MAS.a_kod AS a_mkod, MAS.a_adi AS a_madi, ADS.a_sid, STOK.a_kod AS a_skod, STOK.a_adi AS a_sadi, ADS.a_mik AS a_smiktar, ADS.a_cid, "
                ' For "3-Sevkiyatta", the state time is a_starih and a_ssaat, stamped by
                ' Guncelle's matching case.
                SQLSTR += " CARI.a_kod AS a_ckod, CARI.a_adi AS a_cadi, ADS.a_tarih AS a_ktar, ADS.a_saat AS a_ksaat, ADS.a_starih AS a_dtar, ADS.a_ssaat AS a_dsaat, "
                SQLSTR += " STOK.a_xursur AS a_hasure, 0 AS a_hesure, 0 AS a_kasure, ADS.a_durum, ADS.a_yer, ADS.a_subeid, ADS.a_mutfakid"
                SQLSTR += " , ADS.a_master_id"
                SQLSTR += " FROM "
                SQLSTR += " " & KUL.tfrm & "men_adisyon AS ADS INNER JOIN"
                SQLSTR += " " & KUL.tfrm & "stok AS STOK ON ADS.a_sid = STOK.a_id LEFT OUTER JOIN"
                SQLSTR += " " & KUL.tfrm & "cari AS CARI ON ADS.a_cid = CARI.a_id LEFT OUTER JOIN"
                SQLSTR += " " & KUL.tfrm & "men_masa AS MAS ON ADS.a_mid = MAS.a_id"
                SQLSTR += " WHERE "
                SQLSTR += " (ADS.a_subeid = " & Val(S_Combo.SelectedValue) & ") AND "
                If Val(M_Combo.SelectedValue) <> 0 Then SQLSTR = SQLSTR + " (ADS.a_mutfakid = " & Val(M_Combo.SelectedValue) & ") AND "
                SQLSTR = SQLSTR & " (ADS.a_tarih between '" & Tbtextbox1.TarihUk & "' and '" & Tbtextbox2.TarihUk & "') AND "
                SQLSTR = SQLSTR + " (ADS.a_durum = '" & Tur & "')"
                If TextBox1.Text <> "" Then SQLSTR = SQLSTR + " AND (CARI.a_adi Like '" & TextBox1.Text.Replace("'", "''") & "%')"
                If RadioButton3.Checked = True Then SQLSTR += " AND (ADS.a_yer = 'Paket Adisyon')"
                If RadioButton1.Checked = True Then SQLSTR += " AND (ADS.a_yer = 'İnternet Paket Adisyon')"
            Case "4-Kapanan"
                SQLSTR = ""
                SQLSTR = "SELECT ADS.a_mid, ADS.a_sira, MAS.a_kod AS a_mkod, MAS.a_adi AS a_madi, ADS.a_sid, STOK.a_kod AS a_skod, STOK.a_adi AS a_sadi, ADS.a_mik AS a_smiktar, ADS.a_cid, "
                ' Closed lines come from men_adskapat rather than men_adisyon, and their state
                ' time is a_ktarih and a_ksaat.
                SQLSTR += " CARI.a_kod AS a_ckod, CARI.a_adi AS a_cadi, ADS.a_tarih AS a_ktar, ADS.a_saat AS a_ksaat, ADS.a_ktarih AS a_dtar, ADS.a_ksaat AS a_dsaat, "
                SQLSTR += " STOK.a_xursur AS a_hasure, 0 AS a_hesure, 0 AS a_kasure, ADS.a_durum, ADS.a_yer, ADS.a_subeid, ADS.a_mutfakid"
                SQLSTR += " , ADS.a_master_id"
                SQLSTR += " FROM "
                SQLSTR += " " & KUL.tfrm & "men_adskapat AS ADS INNER JOIN"
                SQLSTR += " " & KUL.tfrm & "stok AS STOK ON ADS.a_sid = STOK.a_id LEFT OUTER JOIN"
                SQLSTR += " " & KUL.tfrm & "cari AS CARI ON ADS.a_cid = CARI.a_id LEFT OUTER JOIN"
                SQLSTR += " " & KUL.tfrm & "men_masa AS MAS ON ADS.a_mid = MAS.a_id"
                SQLSTR += " WHERE "
                SQLSTR += " (ADS.a_subeid = " & Val(S_Combo.SelectedValue) & ") AND "
                If Val(M_Combo.SelectedValue) <> 0 Then SQLSTR = SQLSTR + " (ADS.a_mutfakid = " & Val(M_Combo.SelectedValue) & ") AND "
                SQLSTR = SQLSTR & " (ADS.a_tarih between '" & Tbtextbox1.TarihUk & "' and '" & Tbtextbox2.TarihUk & "') AND "
                SQLSTR = SQLSTR + " (ADS.a_durum = '" & Tur & "')"
                If TextBox1.Text <> "" Then SQLSTR = SQLSTR + " AND (CARI.a_adi Like '" & TextBox1.Text.Replace("'", "''") & "%')"
                If RadioButton3.Checked = True Then SQLSTR += " AND (ADS.a_yer = 'Paket Adisyon')"
                If RadioButton1.Checked = True Then SQLSTR += " AND (ADS.a_yer = 'İnternet Paket Adisyon')"
        End Select
        ' Sorting by a_mid first keeps each a_mid's lines next to each other. boya_badana's bands
        ' and the block selection in DGV1_CellClick depend on that.
        SQLSTR += " ORDER BY ADS.a_mid, ADS.a_tarih ASC, ADS.a_saat ASC"
        DT = eyazdll4.SQL_TABLO(SQLSTR, "T", False, False, False)
        DGV1.DataSource = DT
        ' The label shows how many rows the query returned.
        Label8.Text = DT.Rows.Count
        ' Now is read once, so every row is measured against the same moment.
        SY = Now
        For RR = 0 To DGV1.Rows.Count - 1
            Try
                ' The state moment is built as the a_dtar text plus the 8 characters of a_dsaat
                ' starting at position 11, skipping the first 10 characters of that text.
                SY1 = NULA(Me.DGV1, RR, "a_dtar") & " " & Mid(NULA(Me.DGV1, RR, "a_dsaat"), 11, 8)
                ' KA is the minutes from the state moment to now. With a_hasure 20 and a state set
                ' 35 minutes ago, a_hesure is 35 and a_kasure is 20 - 35 = -15. A row whose date
                ' text can't be converted throws, and the empty Catch leaves it at the SQL zeros.
                KA = DateDiff(DateInterval.Minute, SY1, SY)
                Me.DGV1.Rows(RR).Cells.Item("a_hesure").Value = KA
                Me.DGV1.Rows(RR).Cells.Item("a_kasure").Value = NULN(Me.DGV1, RR, "a_hasure") - KA
            Catch ex As Exception

            End Try
        Next
        ' Colouring runs after the minute columns are filled and before the wait state ends, over
        ' the rows just bound.
        boya_badana()

        FARE(Me, 0)

    End Sub
    ''' <summary>
    ''' Colours the visible columns in alternating bands, one band per run of rows with equal a_mid.
    ''' It starts from row 0's a_mid and swaps between LightBlue on Black and LightGreen on Blue
    ''' each time a_mid changes. For a_mid 5, 5, 8, 8, 8, 3, the rows come out blue, blue, green,
    ''' green, green, blue.
    ''' </summary>
    Sub boya_badana()
        Dim RR As Integer = 0
        Dim MI As Long = 0
        Dim STRU, STRO As Color
        Dim SIRA As Integer = 0
        MI = NULN(DGV1, RR, "a_mid")
        STRO = Color.LightBlue
        STRU = Color.Black
        For RR = 0 To DGV1.Rows.Count - 1
            ' Only a change against the previous row's a_mid swaps the colours. That matches
            ' groups only because Bul sorts by a_mid; after a user re-sort, the same a_mid can
            ' show up in several bands.
            If MI <> NULN(DGV1, RR, "a_mid") Then
                If SIRA = 0 Then
                    SIRA = 1
                    STRO = Color.LightGreen
                    STRU = Color.Blue
                Else
                    SIRA = 0
                    STRO = Color.LightBlue
                    STRU = Color.Black
                End If
                MI = NULN(DGV1, RR, "a_mid")
            End If
            ' Only these display columns are styled. a_mid, a_sira, a_sid, a_cid and a_master_id
            ' keep the grid's default colours.
            DGV1.Item("a_mkod", RR).Style.BackColor = STRO
            DGV1.Item("a_mkod", RR).Style.ForeColor = STRU
            DGV1.Item("a_madi", RR).Style.BackColor = STRO
            DGV1.Item("a_madi", RR).Style.ForeColor = STRU
            DGV1.Item("a_skod", RR).Style.BackColor = STRO
            DGV1.Item("a_skod", RR).Style.ForeColor = STRU
            DGV1.Item("a_sadi", RR).Style.BackColor = STRO
            DGV1.Item("a_sadi", RR).Style.ForeColor = STRU
            DGV1.Item("a_smiktar", RR).Style.BackColor = STRO
            DGV1.Item("a_smiktar", RR).Style.ForeColor = STRU
            DGV1.Item("a_ckod", RR).Style.BackColor = STRO
            DGV1.Item("a_ckod", RR).Style.ForeColor = STRU
            DGV1.Item("a_cadi", RR).Style.BackColor = STRO
            DGV1.Item("a_cadi", RR).Style.ForeColor = STRU
            DGV1.Item("a_ktar", RR).Style.BackColor = STRO
            DGV1.Item("a_ktar", RR).Style.ForeColor = STRU
            DGV1.Item("a_ksaat", RR).Style.BackColor = STRO
            DGV1.Item("a_ksaat", RR).Style.ForeColor = STRU
            DGV1.Item("a_dtar", RR).Style.BackColor = STRO
            DGV1.Item("a_dtar", RR).Style.ForeColor = STRU
            DGV1.Item("a_dsaat", RR).Style.BackColor = STRO
            DGV1.Item("a_dsaat", RR).Style.ForeColor = STRU
            DGV1.Item("a_hasure", RR).Style.BackColor = STRO
            DGV1.Item("a_hasure", RR).Style.ForeColor = STRU
            DGV1.Item("a_hesure", RR).Style.BackColor = STRO
            DGV1.Item("a_hesure", RR).Style.ForeColor = STRU
            DGV1.Item("a_kasure", RR).Style.BackColor = STRO
            DGV1.Item("a_kasure", RR).Style.ForeColor = STRU
            DGV1.Item("a_durum", RR).Style.BackColor = STRO
            DGV1.Item("a_durum", RR).Style.ForeColor = STRU
            DGV1.Item("a_yer", RR).Style.BackColor = STRO
            DGV1.Item("a_yer", RR).Style.ForeColor = STRU
            DGV1.Item("a_subeid", RR).Style.BackColor = STRO
            DGV1.Item("a_subeid", RR).Style.ForeColor = STRU
            DGV1.Item("a_mutfakid", RR).Style.BackColor = STRO
            DGV1.Item("a_mutfakid", RR).Style.ForeColor = STRU
        Next
    End Sub

    ''' <summary>
    ''' Runs one UPDATE on men_adisyon per selected grid row, keyed by that row's a_mid and a_sira
    ''' together. A line is named only by the pair, so both cells must be present in the bound
    ''' table.
    ''' </summary>
    Sub Guncelle(ByVal Tur As String)
        Dim SQLSTR As String = ""
        Dim RR As Integer
        RR = 0
        For RR = 0 To DGV1.Rows.Count - 1
            If DGV1.Rows.Item(RR).Selected = True Then
                Select Case Tur
                    ' "0-Bekleyen" changes only a_durum and keeps any stamps written by earlier
                    ' moves.
                    Case "0-Bekleyen"
                        SQLSTR = ""
                        SQLSTR = "UPDATE " & KUL.tfrm & "men_adisyon"
                        SQLSTR = SQLSTR & " SET a_durum = '" & Tur & "'"
                        SQLSTR = SQLSTR & " WHERE a_mid = " & NULN(Me.DGV1, RR, "a_mid") & " and a_sira = " & NULN(Me.DGV1, RR, "a_sira") & ""
                        SQL_KOS(SQLSTR, False)
                    ' Each forward move writes the status, a date, a date-plus-time text and the
                    ' user Val(KUL.KOD) into the m, t or s column set. Those are the same columns
                    ' Bul's matching case reads as the state time, so the minute count starts
                    ' again from this moment.
                    Case "1-Mutfakta"
                        SQLSTR = ""
                        SQLSTR = "UPDATE " & KUL.tfrm & "men_adisyon"
                        SQLSTR += " SET "
                        SQLSTR = SQLSTR & " a_durum   = '" & Tur & "', "
                        ' The date goes through TR2UK, like TarihUk does in Bul's date filter. The
                        ' time column gets that same date, a space, then TTAR.SAAT.
                        SQLSTR = SQLSTR & " a_mtarih  = '" & eyazdll4.TTAR.TR2UK(eyazdll4.TTAR.TARIH) & "', "
                        SQLSTR = SQLSTR & " a_msaat   = '" & eyazdll4.TTAR.TR2UK(eyazdll4.TTAR.TARIH) & " " & eyazdll4.TTAR.SAAT & "', "
                        SQLSTR = SQLSTR & " a_muserid =  " & Val(KUL.KOD) & " "
                        SQLSTR = SQLSTR & " WHERE a_mid = " & NULN(Me.DGV1, RR, "a_mid") & " and a_sira = " & NULN(Me.DGV1, RR, "a_sira") & ""
                        SQL_KOS(SQLSTR, False)
                    Case "2-Tamamlanan"
                        SQLSTR = ""
                        SQLSTR = "UPDATE " & KUL.tfrm & "men_adisyon"
                        SQLSTR += " SET "
                        SQLSTR = SQLSTR & " a_durum   = '" & Tur & "', "
                        SQLSTR = SQLSTR & " a_ttarih  = '" & eyazdll4.TTAR.TR2UK(eyazdll4.TTAR.TARIH) & "', "
                        SQLSTR = SQLSTR & " a_tsaat   = '" & eyazdll4.TTAR.TR2UK(eyazdll4.TTAR.TARIH) & " " & eyazdll4.TTAR.SAAT & "', "
                        SQLSTR = SQLSTR & " a_tuserid =  " & Val(KUL.KOD) & " "
                        SQLSTR = SQLSTR & " WHERE a_mid = " & NULN(Me.DGV1, RR, "a_mid") & " and a_sira = " & NULN(Me.DGV1, RR, "a_sira") & ""
                        SQL_KOS(SQLSTR, False)
                    Case "3-Sevkiyatta"
                        SQLSTR = ""
                        SQLSTR = "UPDATE " & KUL.tfrm & "men_adisyon"
                        SQLSTR += " SET "
                        SQLSTR = SQLSTR & " a_durum   = '" & Tur & "', "
                        SQLSTR = SQLSTR & " a_starih  = '" & eyazdll4.TTAR.TR2UK(eyazdll4.TTAR.TARIH) & "', "
                        SQLSTR = SQLSTR & " a_ssaat   = '" & eyazdll4.TTAR.TR2UK(eyazdll4.TTAR.TARIH) & " " & eyazdll4.TTAR.SAAT & "', "
                        SQLSTR = SQLSTR & " a_suserid =  " & Val(KUL.KOD) & " "
                        SQLSTR = SQLSTR & " WHERE a_mid = " & NULN(Me.DGV1, RR, "a_mid") & " and a_sira = " & NULN(Me.DGV1, RR, "a_sira") & ""
                        SQL_KOS(SQLSTR, False)
                    Case "4-Kapanan"

                End Select
            End If
        Next
        ' Refreshes through the checked status radio. In a single-status view, the rows just moved
        ' to another status disappear from the list.
        Button1.PerformClick()

    End Sub

    ''' <summary>
    ''' Opens the package sale screen for the current row. Nothing happens in the closed-lines view,
    ''' when no current row can be read, or when the row's place is anything other than "Paket
    ''' Adisyon".
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim MI, CI As Long
        Dim STR, SQLSTR, ADIS As String
        If RB4.Checked = True Then
            Exit Sub
        End If
        MI = 0
        CI = 0
        STR = ""
        SQLSTR = ""
        ADIS = ""
        Try
            ' Every read is inside the Try, so a missing current cell or column ends the click
            ' quietly. SQLSTR is reused here to hold a_yer, not a query.
            MI = NULN(Me.DGV1, DGV1.CurrentCell.RowIndex, "a_mid")
            CI = NULN(Me.DGV1, DGV1.CurrentCell.RowIndex, "a_cid")
            STR = NULA(Me.DGV1, DGV1.CurrentCell.RowIndex, "a_cadi")
            SQLSTR = NULA(Me.DGV1, DGV1.CurrentCell.RowIndex, "a_yer")
            ' The numeric a_master_id is stored as text, and later passed back through Val to
            ' Masa_Adisyon.
            ADIS = NULN(Me.DGV1, DGV1.CurrentCell.RowIndex, "a_master_id")
        Catch ex As Exception
            Exit Sub
        End Try
        If SQLSTR = "Paket Adisyon" Then
            Dim satisH1 As New satisH
            satisH1.Text = "T-Set Paket Adisyon Modülü"
            satisH1.L_ANOSU.Text = ADIS
            satisH1.Label6.Tag = S_Combo.SelectedValue
            satisH1.Label6.Text = S_Combo.Text
            ' The form is shown first, then its fields are set. Masa_Adisyon is called last, with
            ' values read back from the Tags and labels that were just set, so both arguments come
            ' from the current row.
            satisH1.Show()
            satisH1.SMASA.Text = "SATIŞ"
            satisH1.SMASA.Tag = MI
            satisH1.Label2.Text = STR
            satisH1.Label2.Tag = CI
            satisH1.Masa_Adisyon(Val(satisH1.SMASA.Tag), Val(satisH1.L_ANOSU.Text))
        End If
    End Sub
    ''' <summary>
    ''' Changing the kitchen does not search again. Bul reads M_Combo's value at the next search.
    ''' </summary>
    Private Sub M_Combo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M_Combo.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Puts the current row's a_master_id on L_ANOSU. When CheckBox1 is ticked, it replaces the
    ''' selection with the clicked row plus its neighbours above and below that share its a_mid, so
    ''' one click selects a whole group for Guncelle.
    ''' </summary>
    Private Sub DGV1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellClick
        Dim RR As Integer = 0
        Dim RR1 As Integer = 0
        Dim MI As Long = 0
        L_ANOSU.Text = NULN(Me.DGV1, DGV1.CurrentCell.RowIndex, "a_master_id")
        If CheckBox1.Checked = True Then

            RR1 = DGV1.CurrentCell.RowIndex
            MI = NULN(Me.DGV1, DGV1.CurrentCell.RowIndex, "a_mid")
            DGV1.ClearSelection()
            DGV1.Rows.Item(DGV1.CurrentCell.RowIndex).Selected = True
            ' Each walk stops at the first different a_mid. With a_mid 4, 7, 7, 7, 9 and a click
            ' on row 2, rows 1 to 3 end up selected. Only neighbouring rows count, so this relies
            ' on Bul's a_mid order.
            For RR = RR1 - 1 To 0 Step -1
                If MI = NULN(DGV1, RR, "a_mid") Then
                    DGV1.Rows.Item(RR).Selected = True
                Else
                    Exit For
                End If
            Next
            For RR = RR1 + 1 To DGV1.Rows.Count - 1
                If MI = NULN(DGV1, RR, "a_mid") Then
                    DGV1.Rows.Item(RR).Selected = True
                Else
                    Exit For
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Mono raises CellClick on mouse down, before the grid selects the clicked cell, which undoes
    ''' the block selection; it is made again once the button is up.
    ''' </summary>
    Private Sub DGV1_CellMouseUp(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles DGV1.CellMouseUp
        ' A RowIndex of -1 is the column header, which has no row to select around.
        If e.RowIndex >= 0 Then DGV1_CellClick(sender, New DataGridViewCellEventArgs(e.ColumnIndex, e.RowIndex))
    End Sub

    Private Sub DGV1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellDoubleClick
        ' A double-click does the same as Button2 for the row under the current cell.
        Button2.PerformClick()
    End Sub

    ''' <summary>
    ''' Changing the order-place filter runs the current status search again at once.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        Button1.PerformClick()
    End Sub

    Private Sub RadioButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Button1.PerformClick()
    End Sub

    Private Sub RadioButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        Button1.PerformClick()
    End Sub

    Private Sub RadioButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Button1.PerformClick()
    End Sub

    Private Sub RadioButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Button1.PerformClick()
    End Sub

    Private Sub DGV1_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellContentClick

    End Sub
End Class
