' Manages the report definitions stored in TBL_FR_RAPOR. The list tab searches them by name,
' class, type and subtype. The edit tab creates, edits or views one record, and other buttons
' copy, delete or open a report. The label L_KKON holds the shared state: its Text says whether
' the record is new or existing, and its Tag holds the id that saving, filters and showing use.
' TabControl1.Tag works as a lock: while it is "0" the user cannot change tabs, so code sets it to
' "1" around each switch it makes. To show a report, FR_Show reads the stored a_file text as hex
' bytes, gunzips them into an .frx file in the report folder, and passes that file name and the
' stored SQL texts to FR_Goster.
Imports eyaz.eyazdll4
Imports System.IO
Imports System.Text


Public Class Fr_Rapor

    ''' <summary>
    ''' Escape goes to B_Cik2, which leaves the edit tab and refreshes the list; the key is marked
    ''' handled so it is not processed again.
    ''' </summary>
    Public Sub EYAZ_KeyPress(ByVal Ad As String, ByVal Sender As Object, ByVal e As KeyPressEventArgs)
        If e.KeyChar = ChrW(27) Then e.Handled = True : B_Cik2.PerformClick()
    End Sub

    Public Sub EYAZ_KeyDown(ByVal Ad As String, ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Alt+K only moves focus to the save button; it does not save.
        If e.Alt And e.KeyCode = Keys.K Then e.Handled = True : B_Kaydet.Focus()
    End Sub

    Public Sub EYAZ_LostFocus(ByVal Ad As String, ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Loads the record under the grid's current row into the edit tab. Tur "D" opens it for
    ''' editing and "İ" for viewing only, by enabling or disabling B_Kaydet. The record is read
    ''' again from the database instead of taken from the grid, so a row deleted since the last
    ''' search is caught here.
    ''' </summary>
    Private Sub Duzelt(ByVal Tur As String)
        Dim IDD As Long = 0
        Dim SQL As String = ""
        Dim T, T1 As New DataTable
        temizle()

        Try
            ' With no current cell, CurrentCell is Nothing and this line throws; the Catch turns
            ' that into the "not selected" warning.
            IDD = DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value
        Catch OZL As Exception
            MKUTU("Düzeltilmek İstenilen Kayıt Seçilmemiş", "T", "Uyarı") : DGV1.Focus()
            Exit Sub
        End Try
        SQL = ""
        SQL = "SELECT a_id, a_adi, a_sinif, a_g1_id, a_g2_id, a_fadi, a_sql, a_sql1, a_sql2, a_sql3, a_sql4, a_sql5"
        SQL = SQL & " FROM TBL_FR_RAPOR"
        SQL = SQL & " WHERE(a_id = " & IDD & ")"
        T = SQL_TABLO(SQL, "Tablo", False, False, False)
        If T.Rows.Count = 0 Then
            MKUTU("Düzeltilmek İstenilen Kayıt Bulunamıyor. Başka bir kullanıcı tarafından silinmiş olabilir.", "T", "Uyarı") : DGV1.Focus() : Exit Sub
        End If

        If Tur = "D" Then
            B_Kaydet.Enabled = True
        End If

        If Tur = "İ" Then
            B_Kaydet.Enabled = False
        End If

        ' "ESKİ KAYIT" sends the next B_Kaydet to its UPDATE branch, and the Tag set below is the
        ' id that UPDATE targets.
        L_KKON.Text = "ESKİ KAYIT"
        L_KKON.ForeColor = Drawing.Color.Green
        ' Tag "1" lets this switch pass TabControl1_Selecting and
        ' TabControl1_SelectedIndexChanged; setting it back to "0" at once stops the user from
        ' changing tabs by hand.
        TabControl1.Tag = "1" : TabControl1.SelectedIndex = 1 : TabControl1.Tag = "0"
        L_KKON.Tag = NULN(T, 0, "a_id")
        ' The order is class, then type, then subtype. Assigning ComboBox3 fires
        ' ComboBox3_SelectedIndexChanged, which rebinds ComboBox4 to that type's subtypes.
        ' ComboBox4 must therefore be set afterwards, or its value would be replaced by the
        ' rebinding.
        ComboBox6.SelectedValue = CInt(NULN(T, 0, "a_sinif"))
        ComboBox3.SelectedValue = CInt(NULN(T, 0, "a_g1_id"))
        ComboBox4.SelectedValue = CInt(NULN(T, 0, "a_g2_id"))
        Tmetin1.Metin.Text = NULA(T, 0, "a_adi")
        Tmetin2.Metin.Text = NULA(T, 0, "a_fadi")
        TextBox2.Text = NULA(T, 0, "a_sql")
        TextBox3.Text = NULA(T, 0, "a_sql1")
        TextBox4.Text = NULA(T, 0, "a_sql2")
        TextBox5.Text = NULA(T, 0, "a_sql3")
        TextBox6.Text = NULA(T, 0, "a_sql4")
        TextBox7.Text = NULA(T, 0, "a_sql5")
        Tmetin1.Focus()
    End Sub

    ''' <summary>
    ''' Clears only the text inputs. The class, type and subtype combo boxes keep their last
    ''' selection, so a new record starts with the previous one's categories.
    ''' </summary>
    Private Sub temizle()
        Tmetin1.Metin.Text = ""
        Tmetin2.Metin.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""
        TextBox4.Text = ""
        TextBox5.Text = ""
        TextBox6.Text = ""
        TextBox7.Text = ""
    End Sub

    Private Sub B_Cik_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Cik.Click
        Me.Dispose()
    End Sub

    Private Sub B_Cik2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Cik2.Click
        ' Returns to the list tab through the Tag unlock and reruns the search, so saved or
        ' deleted records show up at once.
        TabControl1.Tag = "1" : TabControl1.SelectedIndex = 0 : TabControl1.Tag = "0"
        B_Bul.PerformClick()
    End Sub

    ''' <summary>
    ''' CT_Mod decides what Enter in the grid does: 0 edits the row through B_Duzelt and 1 opens the
    ''' report through B_Sec. Being public, it can be set by whoever opens this form.
    ''' </summary>
    Public CT_Kod As Object
    Public CT_Adi As Object
    Public CT_Mod As Int32 = 0

    Private Sub Firma_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim I As Int32 = 0
        ' Only the name field is offered as a search field. ComboBox2 chooses between "Benzer"
        ' (prefix LIKE) and "Ayni" (exact match).
        ComboBox1.Items.Clear()
        ComboBox1.Items.Add("Adı")
        ComboBox1.SelectedIndex = 0
        ComboBox2.Items.Clear()
        ComboBox2.Items.Add("Benzer")
        ComboBox2.Items.Add("Ayni")
        ComboBox2.SelectedIndex = 0

        Dim IZL As New IZGARA2
        Dim FONT1 As New Font("Arial", 10, FontStyle.Regular)
        ' The names given here (a_id, Sinif_Adi, G1_ADI and so on) match the columns and aliases
        ' selected in B_Bul. Duzelt, B_Sec, B_Sil and Button5 read the row id through the "a_id"
        ' column, so renaming either side breaks those lookups. Id columns get width 0 and False
        ' flags; only names and the file name get a width.
        IZL.Kolon_Ekle(DGV1, "T", 0, "Rapor Id", "a_id", 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, FONT1)
        IZL.Kolon_Ekle(DGV1, "T", 1, "Sınıf Id", "Sinif_Id", 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, FONT1)
        IZL.Kolon_Ekle(DGV1, "T", 2, "Sınıf Adı", "Sinif_Adi", 150, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, FONT1)
        IZL.Kolon_Ekle(DGV1, "T", 3, "Tür Id", "G1_ID", 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, FONT1)
        IZL.Kolon_Ekle(DGV1, "T", 4, "Tür Adı", "G1_ADI", 150, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, FONT1)
        IZL.Kolon_Ekle(DGV1, "T", 5, "Alt Tür Id", "G2_ID", 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, FONT1)
        IZL.Kolon_Ekle(DGV1, "T", 6, "Alt Tür Adı", "G2_ADI", 150, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, FONT1)
        IZL.Kolon_Ekle(DGV1, "T", 7, "Rapor Adı", "a_adi", 350, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, FONT1)
        IZL.Kolon_Ekle(DGV1, "T", 8, "Tür1 Id", "a_g1_id", 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, FONT1)
        IZL.Kolon_Ekle(DGV1, "T", 9, "Tür2 Id", "a_g2_id", 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, FONT1)
        IZL.Kolon_Ekle(DGV1, "T", 10, "Dosya Adı", "a_fadi", 150, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, FONT1)

        ' Runs after every column has been added, under the same key "DGV1" that Button6 passes to
        ' KOLON_KAYDET.
        KOLON_OKU("DGV1", DGV1, Me)

        Tmetin1.ENT_GIT = Tmetin2
        Tmetin1.YUK_GIT = Tmetin1
        Tmetin2.YUK_GIT = Tmetin1

        Tmetin1.Yukle("Tmetin1", Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 200, "", Me)
        Tmetin2.Yukle("Tmetin2", Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 50, "", Me)

        Dim SQL As String = ""
        Dim T As New DataTable
        SQL = ""
        ' ComboBox3 is bound to the type table. Binding it can already fire
        ' ComboBox3_SelectedIndexChanged before ComboBox4 is set up, which is why that handler
        ' swallows exceptions.
        SQL = "SELECT a_id, a_adi FROM TBL_FR_GRUP1"
        T = SQL_TABLO(SQL, "TABLO", False, False, False)
        ComboBox3.DataSource = T
        ComboBox3.DisplayMember = "a_adi"
        ComboBox3.ValueMember = "a_id"

        ' ComboBox8 is the list-tab type filter, made of text items with "Tümü" first. Each item
        ' is the name passed through Yasla with width 100, then a space, then the id. B_Bul and
        ' ComboBox8_SelectedIndexChanged read the id from character 101 onward, so this layout
        ' must stay in step with them.
        ComboBox8.Items.Clear()
        ComboBox8.Items.Add("Tümü")
        For I = 0 To T.Rows.Count - 1
            ComboBox8.Items.Add(Yasla(NULA(T, I, "a_adi"), 100, "SOL") & " " & NULN(T, I, "a_id"))
        Next
        ComboBox8.SelectedIndex = 0

        Dim T2 As New DataTable
        SQL = ""
        SQL = "SELECT a_id, a_adi FROM TBL_FR_SINIF ORDER BY a_id"
        T2 = SQL_TABLO(SQL, "TABLO", False, False, False)
        ComboBox6.DataSource = T2
        ComboBox6.DisplayMember = "a_adi"
        ComboBox6.ValueMember = "a_id"

        ' ComboBox5 is the class filter, built in the same text layout as ComboBox8 so B_Bul can
        ' read its id the same way.
        ComboBox5.Items.Clear()
        ComboBox5.Items.Add("Tümü")
        For I = 0 To T2.Rows.Count - 1
            ComboBox5.Items.Add(Yasla(NULA(T2, I, "a_adi"), 100, "SOL") & " " & NULN(T2, I, "a_id"))
        Next
        ComboBox5.SelectedIndex = 0

        Dim SQL1 As String = ""
        Dim T1 As New DataTable
        SQL1 = ""
        SQL1 = "SELECT a_id, a_adi FROM TBL_FR_GRUP2"
        ' Gives the subtype box its first list, for whatever type ComboBox3 selected after
        ' binding.
        SQL1 = SQL1 + " WHERE  a_a_id = " & Val(ComboBox3.SelectedValue)
        T1 = SQL_TABLO(SQL1, "TABLO", False, False, False)
        ComboBox4.DataSource = T1
        ComboBox4.DisplayMember = "a_adi"
        ComboBox4.ValueMember = "a_id"

        ' Tag is set to "0" last, so the tab lock takes effect only once loading is complete.
        TabControl1.SelectedIndex = 0
        TabControl1.Tag = "0"
    End Sub

    Private Sub B_Bul_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Bul.Click
        Dim SQL As String = ""
        Dim T As New DataTable
        Dim KRT As String = ""
        Dim OPR1 As String = ""
        Dim OPR2 As String = ""
        Dim S_GID As Int64 = 0
        Dim S_YID As Int64 = 0
        Dim S_AID As Int64 = 0

        ' Reads the ids from the filter texts. For "Tümü", Mid("Tümü", 101, 4) is "" because the
        ' start is past the end, so Val gives 0 and no filter is added. For an item whose
        ' 100-character name part is followed by " 12", Mid from 101 gives " 12", and Trim and Val
        ' give 12.
        S_GID = Val(Trim(Mid(ComboBox5.Text, 101, Len(ComboBox5.Text))))
        S_YID = Val(Trim(Mid(ComboBox8.Text, 101, Len(ComboBox8.Text))))
        S_AID = Val(Trim(Mid(ComboBox9.Text, 101, Len(ComboBox9.Text))))

        Select Case ComboBox1.Text
            Case "Adi" : KRT = KUL.tfrm + "SAS_Fr_Rapor.a_kod"
        End Select

        Select Case ComboBox2.Text
            ' "Benzer" adds % only after the typed text, so "Sat" becomes LIKE 'Sat%', a prefix
            ' match. "Ayni" gives = 'Sat'.
            Case "Benzer" : OPR1 = "LIKE" : OPR2 = "%"
            Case "Ayni" : OPR1 = "=" : OPR2 = ""
        End Select

        SQL = ""
        SQL = "SELECT R.a_id, S.a_id As Sinif_Id, S.a_adi As Sinif_Adi, G1.a_id AS G1_ID, G1.a_adi AS G1_ADI, G2.a_id AS G2_ID, G2.a_adi AS G2_ADI, "
        SQL = SQL + " R.a_adi, R.a_g1_id, R.a_g2_id, R.a_fadi"
        SQL = SQL + " FROM "
        ' LEFT OUTER JOINs keep reports whose class, type or subtype row is missing; for those,
        ' the joined names come back NULL and show empty in the grid.
        SQL = SQL + " TBL_FR_RAPOR AS R LEFT OUTER JOIN"
        SQL = SQL + " TBL_FR_GRUP2 AS G2 ON R.a_g2_id = G2.a_id LEFT OUTER JOIN"
        SQL = SQL + " TBL_FR_GRUP1 AS G1 ON R.a_g1_id = G1.a_id LEFT OUTER JOIN"
        SQL = SQL + " TBL_FR_SINIF AS S ON R.a_sinif = S.a_id"
        ' Gives the WHERE clause a base, so each optional filter below can begin with AND. It also
        ' leaves out any row whose id is 0.
        SQL = SQL + " WHERE (R.a_id <> 0 )"

        If TextBox1.Text <> "" Then
            ' Single quotes are doubled so the text stays one SQL literal: O'Neil becomes
            ' 'O''Neil%'.
            SQL = SQL + " AND (R.a_adi " & OPR1 & " '" & TextBox1.Text.Replace("'", "''") & "" & OPR2 & "' )"
        End If

        If S_GID <> 0 Then
            SQL = SQL & " AND (S.a_id = " & S_GID & ")"
        End If

        If S_YID <> 0 Then
            SQL = SQL & " AND (R.a_g1_id = " & S_YID & ")"
        End If

        If S_AID <> 0 Then
            SQL = SQL & " AND (R.a_g2_id = " & S_AID & ")"
        End If

        T = SQL_TABLO(SQL, "T", False, False, False)
        LKAYSAY.Text = T.Rows.Count
        DGV1.DataSource = T
        DGV1.Focus()
        ' Puts the exact query text that was run into V_SQL.
        V_SQL.Text = SQL
    End Sub

    ''' <summary>
    ''' Opens report IDD. It first checks that men_raserver has report settings, then rebuilds the
    ''' report file from a_file in the folder named by a_rapyol, and finally opens FR_Goster as an
    ''' MDI child of Genel.F_Ana. It is public and is called by B_Sec and Button4.
    ''' </summary>
    Public Sub FR_Show(IDD As Int64)
        Dim SQL As String = ""
        Dim T As New DataTable
        Dim RAP_NAME As String = ""
        Dim RAP_SQL As String = ""
        Dim SQL1 As String = ""
        Dim SQL2 As String = ""
        Dim SQL3 As String = ""
        Dim SQL4 As String = ""
        Dim SQL5 As String = ""
        T = New DataTable
        Dim RAPDOS As String = ""
        Dim RAPDOS1 As String = ""

        Dim ADET As String = ""
        Dim BS_DTT As String = ""
        Dim BS_LEN As Int64 = 0
        Dim BS_PNTR As Int64 = 0
        Dim BS_DGR As Int64 = 0
        Dim BS_SIRA As Int64 = 0
        Dim U_CT As Int32 = 0
        Dim U_CT1 As Int32 = 0
        Dim U_CT2 As Int32 = 0
        Dim S_FIL As String = ""
        Dim S_GRUP As String = ""
        Dim S_FIR As String = ""
        Dim S_PAS As String = ""
        Dim S_DB As String = ""

        SQL = ""
        SQL = "SELECT a_ip, a_user, a_pas, a_dataname, a_rapyol"
        SQL = SQL + " FROM men_raserver"
        T = SQL_TABLO(SQL, "T", False, False, False)
        ' Only the first row of men_raserver is used. An empty a_ip means the settings are
        ' missing, and the method stops with a message before touching any file.
        If Trim(NULA(T, 0, "a_ip")) <> "" Then
            S_GRUP = Trim(NULA(T, 0, "a_ip").ToString)
            S_FIR = Trim(NULA(T, 0, "a_user").ToString)
            S_PAS = Trim(NULA(T, 0, "a_pas").ToString)
            S_DB = Trim(NULA(T, 0, "a_dataname").ToString)
            RAPDOS1 = Trim(NULA(T, 0, "a_rapyol").ToString)

            ' For users whose PRM_Tipi is the remote ADSL type, a non-empty KUL.PRM_RaporIP
            ' replaces the stored a_ip.
            If KUL.PRM_Tipi = "Uzak İnternet (ADSL) Kullanıcısı" Then
                If KUL.PRM_RaporIP <> "" Then S_GRUP = KUL.PRM_RaporIP
            End If

        Else
            FARE(Me, 0)
            SORU("Dikkat!!", "Rapor Tanımları Yapılmamış..!!", "T")
            Exit Sub
        End If

        SQL = ""
        SQL = "SELECT a_id, a_adi, a_g1_id, a_g2_id, a_fadi, a_file, a_sql, a_sql1, a_sql2, a_sql3, a_sql4, a_sql5"
        SQL = SQL & " FROM TBL_FR_RAPOR"
        SQL = SQL & " WHERE(a_id = " & IDD & ")"
        T = SQL_TABLO(SQL, "Tablo", False, False, False)
        ' The record is read again by id, so a report deleted by someone else stops here with a
        ' warning.
        If T.Rows.Count = 0 Then
            MKUTU("Gösterilmek İstenilen Rapor Kaydı Bulunamıyor. Başka bir kullanıcı tarafından silinmiş olabilir.", "T", "Uyarı") : DGV1.Focus() : Exit Sub
        End If

        ' Each call builds a new file name from sifre_uret(8) plus ".frx"; the Kill below removes
        ' any leftover file with the same name.
        Dim RAP_DOSYA As String = sifre_uret(8) & ".frx"

        RAP_NAME = NULA(T, 0, "a_adi")
        RAP_SQL = NULA(T, 0, "a_sql")
        SQL1 = NULA(T, 0, "a_sql1")
        SQL2 = NULA(T, 0, "a_sql2")
        SQL3 = NULA(T, 0, "a_sql3")
        SQL4 = NULA(T, 0, "a_sql4")
        SQL5 = NULA(T, 0, "a_sql5")

        BS_DTT = NULA(T, 0, "a_file")
        BS_SIRA = Len(BS_DTT)

        '--- REPOR DOSYASI VARSA SİL-----------------
        Try
            ' RAPDOS1 is joined to the file name with no separator added, so a_rapyol must already
            ' end with one. Errors such as a missing file are ignored.
            Kill(RAPDOS1 + RAP_DOSYA)
        Catch ozel As Exception
        End Try
        '-----------------------------------------------
        Dim AaBytes(BS_SIRA / 2 - 1) As Byte

        BS_LEN = 0
        ' Walks the text two characters at a time. The "&H" prefix makes Val read each pair as
        ' hex, so "0A" gives 10 and "7F" gives 127. BS_LEN is the next free index in the array.
        For BS_PNTR = 1 To BS_SIRA Step 2
            AaBytes(BS_LEN) = Val("&H" & Mid(BS_DTT, BS_PNTR, 2))
            BS_LEN += 1
        Next

        '--- REPOR DOSYASI VARSA SİL-----------------
        Try
            ' TMP.ZIP must be deleted first because WriteAllBytes below appends (True). Without
            ' the delete, the new bytes would follow an older file's content.
            Kill(RAPDOS1 + "TMP.ZIP")
        Catch ozel As Exception
        End Try
        '-----------------------------------------------
        Try
            ' A write failure, such as a missing folder, shows the message and stops before any
            ' report window opens.
            My.Computer.FileSystem.WriteAllBytes(RAPDOS1 + "TMP.ZIP", AaBytes, True)
        Catch ozel As Exception
            SORU("Uyarı", ozel.Message, "T")
            Exit Sub
        End Try

        ' Reads TMP.ZIP as a GZip stream and writes the decompressed text as UTF-8 into the .frx
        ' file. The streams are then closed innermost first.
        Dim FS As FileStream = New FileStream(RAPDOS1 + "TMP.ZIP", FileMode.Open)
        Dim DC As Compression.GZipStream = New Compression.GZipStream(FS, Compression.CompressionMode.Decompress)
        Dim TW As StreamReader = New StreamReader(DC)
        My.Computer.FileSystem.WriteAllText(RAPDOS1 + RAP_DOSYA, TW.ReadToEnd(), False, Encoding.UTF8)
        TW.Close()
        DC.Close()
        FS.Close()

        ' FR_Goster receives the generated file name, R_TUR "SQL", the main query and the five
        ' extra SQL texts from the record.
        Dim F As New FR_Goster
        F.R_ID = IDD
        F.R_DOSYA = RAP_DOSYA
        F.R_TUR = "SQL"
        F.R_SQL = RAP_SQL
        F.R_SQL1 = SQL1
        F.R_SQL2 = SQL2
        F.R_SQL3 = SQL3
        F.R_SQL4 = SQL4
        F.R_SQL5 = SQL5
        F.MdiParent = Genel.F_Ana
        F.Show()

    End Sub

    ''' <summary>
    ''' Also reached by Enter in the grid when CT_Mod is 1.
    ''' </summary>
    Private Sub B_Sec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Sec.Click
        Dim IDD As Long = 0

        Try
            IDD = DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value
        Catch OZL As Exception
            MKUTU("Düzeltilmek İstenilen Kayıt Seçilmemiş", "T", "Uyarı") : DGV1.Focus()
            Exit Sub
        End Try

        FR_Show(IDD)
    End Sub

    ''' <summary>
    ''' Starts a blank record. "YENİ KAYIT" sends the next save to the INSERT branch. Enabling
    ''' B_Kaydet undoes the view-only state Duzelt("İ") may have left.
    ''' </summary>
    Private Sub B_Ekle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Ekle.Click
        temizle()
        B_Kaydet.Enabled = True
        L_KKON.Text = "YENİ KAYIT"
        L_KKON.ForeColor = Drawing.Color.Red
        TabControl1.Tag = "1" : TabControl1.SelectedIndex = 1 : TabControl1.Tag = "0"
        Tmetin1.Focus()
    End Sub

    Private Sub B_Duzelt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Duzelt.Click
        Duzelt("D")
    End Sub

    Private Sub B_incele_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_incele.Click
        Duzelt("İ")
    End Sub

    Private Sub TabControl1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.Enter
        Exit Sub
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' If a tab change gets through while Tag is "0", the form switches straight back to the
        ' list tab. Setting Tag to "1" around that reset keeps it from repeating.
        If TabControl1.Tag = "0" Then
            TabControl1.Tag = "1" : TabControl1.SelectedIndex = 0 : TabControl1.Tag = "0"
        End If
    End Sub

    Private Sub TextBox1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus
        Exit Sub
    End Sub

    ''' <summary>
    ''' Enter runs the search and moves to the grid only when rows were found; otherwise focus stays
    ''' in the search box. Escape moves to the grid without searching.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar = ChrW(13) Then
            B_Bul.PerformClick() : e.Handled = True
            If DGV1.Rows.Count <> 0 Then DGV1.Focus()
        End If
        If e.KeyChar = ChrW(27) Then e.Handled = True : DGV1.Focus()
    End Sub

    Private Sub DGV1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGV1.DoubleClick
        ' A double-click always opens the row for editing, whatever CT_Mod is.
        B_Duzelt.PerformClick()
    End Sub

    Private Sub DGV1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
        ' Enter is consumed here in every mode. CT_Mod then picks editing (0) or opening the
        ' report (1); any other value just swallows the key.
        If e.KeyCode = Keys.Enter Then e.Handled = True
        If CT_Mod = 0 Then If e.KeyCode = Keys.Enter Then B_Duzelt.PerformClick()
        If CT_Mod = 1 Then If e.KeyCode = Keys.Enter Then B_Sec.PerformClick()
    End Sub

    Private Sub DGV1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DGV1.KeyPress
        ' Escape in the grid returns to the search box, so the user can go back and forth with the
        ' keyboard.
        If e.KeyChar = ChrW(27) Then e.Handled = True : TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Checks the fields in a fixed order; the first one that fails shows a warning, gets focus,
    ''' and nothing is saved. Only when all checks pass does L_KKON.Text choose between INSERT and
    ''' UPDATE.
    ''' </summary>
    Private Sub B_Kaydet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Kaydet.Click
        Dim SQL As String = ""
        Dim T As New DataTable
        Dim RID As Int64 = 0
        Dim ID As Int64 = 0

        ' A combo whose value converts to 0 counts as not chosen.
        If Val(ComboBox6.SelectedValue) = 0 Then
            MKUTU("Rapor Sınıfı Boş Olamaz.", "T", "Uyarı") : ComboBox6.Focus()
        ElseIf Val(ComboBox3.SelectedValue) = 0 Then
            MKUTU("Rapor Türü Boş Olamaz.", "T", "Uyarı") : ComboBox3.Focus()
        ElseIf Val(ComboBox4.SelectedValue) = 0 Then
            MKUTU("Rapor Alt Türü Boş Olamaz.", "T", "Uyarı") : ComboBox4.Focus()
        ElseIf Tmetin1.Metin.Text = "" Then
            MKUTU("Rapor Adı boş bırakılamaz.", "T", "Uyarı") : Tmetin1.Focus()
        ElseIf Tmetin2.Metin.Text = "" Then
            MKUTU("Rapor Dosya Adı boş bırakılamaz.", "T", "Uyarı") : Tmetin2.Focus()
        ElseIf TextBox2.Text = "" Then
            MKUTU("Rapor SQL Cümlesi boş bırakılamaz.", "T", "Uyarı") : TextBox2.Focus()
        ElseIf L_KKON.Text = "YENİ KAYIT" Then
            SQL = ""
            SQL = "SELECT a_id, a_adi"
            SQL = SQL & " FROM TBL_FR_RAPOR"
            SQL = SQL & " WHERE (a_adi = '" & Tmetin1.Metin.Text.Replace("'", "''") & "')"
            T = SQL_TABLO(SQL, "ODA", False, False, False)
            If NULA(T, 0, "a_adi") = Tmetin1.Metin.Text Then
                MKUTU(NULA(T, 0, "a_adi") & " kaydı zaten var. Lütfen değiştiriniz.", "T", "Uyarı")
                Tmetin1.Focus() : Exit Sub
            End If

            SQL = ""
            SQL = "SELECT MAX(a_id) AS EB"
            SQL = SQL & " FROM TBL_FR_RAPOR"
            T = SQL_TABLO(SQL, "firma", False, False, False)
            ' The new id is the current maximum plus one, worked out just before the INSERT.
            RID = NULN(T, 0, "EB") + 1
            '------------------------------------------------KAYDI GÖNDER-------
            Dim bstr As String = ""
            ' A fixed hex string stored as a_file for every new record. FR_Show reads a_file as
            ' hex pairs and gunzips the result, so any value put here must have that form.
            bstr = "1F8B0800000000000400EDBD07601C499625262F6DCA7B7F4AF54AD7E074A10880601324D8904010ECC188CDE692EC1D69472329AB2A81CA6556655D661640CCED9DBCF7DE7BEFBDF7DE7BEFBDF7BA3B9D4E27F7DFFF3F5C6664016CF6CE4ADAC99E2180AAC81F3F7E7C1F3F221EFF1EEF16657A99D74D512D3FFB6877BCF3519A2FA7D5AC585E7CF6D1BA3DDF3EF8E8F738FA8D93C7AFF25555B7A9FC385B9E57E3933ACFDA7CF6D9473B0777F776E87F3B0FD3DD9D473B9F3EDA21205EC32F08DA79116DB97B3F68C920ABFA271D3ABBE34F3F259C0883347DFCB498B6F479565FDF950FE4D597D9459EBEC816F9671FE1D75D696DBF7E53B465FE245BCEB48DF7E9EE47E9778B593BFFECA307BB07E3BD8FD26FE7C5C5BCFDECA37B0FC6071FDD357000F5DB7936CB6B0F8CFB90A0BCA9569F7DB4BF4B2F0D00DC3B18DFBBEF203ECDDACC83853F0D9407FB6350250EE6C1FDF1A7215ECFAAAAEDE1251F1A88BBF7EF8D1F0C82A4BF1E2AC8C7771D4131E7FAE7D16F9CFC3FE47917F427020000"
            SQL = ""
            SQL = "INSERT INTO TBL_FR_RAPOR"
            SQL = SQL + " (a_id, a_adi, a_sinif, a_g1_id, a_g2_id, a_fadi, a_file, a_sql, a_sql1, a_sql2, a_sql3, a_sql4, a_sql5)"
            SQL = SQL + " VALUES ("

            SQL = SQL + " " & RID & ", "
            SQL = SQL + " '" & Tmetin1.Metin.Text.Replace("'", "''") & "', "
            SQL = SQL + " " & Val(ComboBox6.SelectedValue) & ", "
            SQL = SQL + " " & Val(ComboBox3.SelectedValue) & ", "
            SQL = SQL + " " & Val(ComboBox4.SelectedValue) & ", "
            SQL = SQL + " '" & Tmetin2.Metin.Text.Replace("'", "''") & "', "
            SQL = SQL + " '" & bstr & "', "

            SQL = SQL + " '" & TextBox2.Text.Replace("'", "''") & "', "
            SQL = SQL + " '" & TextBox3.Text.Replace("'", "''") & "', "
            SQL = SQL + " '" & TextBox4.Text.Replace("'", "''") & "', "
            SQL = SQL + " '" & TextBox5.Text.Replace("'", "''") & "', "
            SQL = SQL + " '" & TextBox6.Text.Replace("'", "''") & "', "
            SQL = SQL + " '" & TextBox7.Text.Replace("'", "''") & "' "

            SQL = SQL & ")"
            Dim CEVAP As Boolean
            CEVAP = SQL_KOS(SQL, True)
            If CEVAP = True Then
                MKUTU("Kayıt Eklendi", "T", "Bilgi")
                ' After a successful insert, the form switches to existing-record mode with the
                ' new id. The next save then updates instead of inserting a duplicate, and Button3
                ' and Button4 accept the record.
                L_KKON.Tag = RID
                L_KKON.Text = "ESKİ KAYIT"
                L_KKON.ForeColor = Drawing.Color.Green
                Tmetin1.Focus()
            Else
                MKUTU("Kayıt Eklenirken Hata Oluştu.", "T", "Hata")
            End If

        ElseIf L_KKON.Text = "ESKİ KAYIT" Then
            ' The UPDATE leaves a_file untouched, so the stored report file survives changes to
            ' the name, categories and SQL. The name is not checked for duplicates here.
            SQL = ""
            SQL = "Update TBL_FR_RAPOR"
            SQL = SQL + " SET "
            SQL = SQL + " a_adi   = '" & Tmetin1.Metin.Text.Replace("'", "''") & "', "
            SQL = SQL + " a_fadi  = '" & Tmetin2.Metin.Text.Replace("'", "''") & "', "
            SQL = SQL + " a_sinif = " & Val(ComboBox6.SelectedValue) & ", "
            SQL = SQL + " a_g1_id = " & Val(ComboBox3.SelectedValue) & ", "
            SQL = SQL + " a_g2_id = " & Val(ComboBox4.SelectedValue) & ", "
            SQL = SQL + " a_sql   = '" & TextBox2.Text.Replace("'", "''") & "', "
            SQL = SQL + " a_sql1  = '" & TextBox3.Text.Replace("'", "''") & "', "
            SQL = SQL + " a_sql2  = '" & TextBox4.Text.Replace("'", "''") & "', "
            SQL = SQL + " a_sql3  = '" & TextBox5.Text.Replace("'", "''") & "', "
            SQL = SQL + " a_sql4  = '" & TextBox6.Text.Replace("'", "''") & "', "
            SQL = SQL + " a_sql5  = '" & TextBox7.Text.Replace("'", "''") & "' "
            ' The id comes from L_KKON.Tag, set by Duzelt or by the insert above.
            SQL = SQL + " WHERE(a_id = " & Val(L_KKON.Tag) & ")"

            Dim CEVAP As Boolean
            CEVAP = SQL_KOS(SQL, True)
            If CEVAP = True Then
                MKUTU("Kayıt Güncellendi", "T", "Bilgi")
                Tmetin1.Focus()
            Else
                MKUTU("Kayıt Güncellemede Hata Oluştu.", "T", "Hata")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads the row again, asks for confirmation by name, then deletes the report. The
    ''' TBL_FR_RAPKR rows with the same a_id are deleted only after the main delete succeeds.
    ''' </summary>
    Private Sub B_Sil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Sil.Click
        Dim IDD As Long = 0
        Dim SQL As String = ""
        Dim T As New DataTable
        Try
            IDD = DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value
        Catch OZL As Exception
            MKUTU("Silinmek İstenilen Kayıt Seçilmemiş", "T", "Uyarı") : DGV1.Focus()
            Exit Sub
        End Try

        SQL = ""
        SQL = "SELECT  a_id, a_adi "
        SQL = SQL & " FROM TBL_FR_RAPOR"
        SQL = SQL & " WHERE(a_id = " & IDD & ")"
        T = SQL_TABLO(SQL, "Tablo", False, False, False)
        If T.Rows.Count = 0 Then
            MKUTU("Silinmek İstenilen Kayıt Bulunamıyor. Başka bir kullanıcı tarafından silinmiş olabilir.", "T", "Uyarı") : DGV1.Focus() : Exit Sub
        End If

        ' A "No" answer (XL_Hayir) cancels and returns focus to the grid.
        If MKUTU(NULA(T, 0, "a_adi") + " kaydını silmek istiyor musunuz ? ", "HE", "Uyarı") = XL_Hayir Then DGV1.Focus() : Exit Sub

        SQL = ""
        SQL = "DELETE FROM TBL_FR_RAPOR"
        SQL = SQL & " WHERE(a_id = " & IDD & ")"

        If SQL_KOS(SQL, True) = False Then
            MKUTU("Silinmek İstenilen Kayıt Bulunamıyor. Başka bir kullanıcı tarafından silinmiş olabilir.", "T", "Uyarı") : DGV1.Focus() : Exit Sub
        Else

            ' TBL_FR_RAPKR rows use the report id as a_id (Button5 copies them under that key), so
            ' they are removed together with the report.
            SQL = "DELETE "
            SQL = SQL + " FROM TBL_FR_RAPKR "
            SQL = SQL + " WHERE a_id = " & IDD & ""
            SQL_KOS(B_SQL, SQL, False)

            MKUTU("Kayıt Silindi", "T", "Bilgi")
            B_Bul.PerformClick()
            DGV1.Focus()
        End If

    End Sub

    Private Sub ComboBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox1.KeyPress
        ' Enter moves ComboBox1 to ComboBox2 and then to TextBox1, so a search can be set up
        ' without the mouse.
        If e.KeyChar = ChrW(13) Then e.Handled = True : ComboBox2.Focus()
    End Sub

    Private Sub ComboBox2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox2.KeyPress
        If e.KeyChar = ChrW(13) Then e.Handled = True : TextBox1.Focus()
    End Sub

    Private Sub TabControl1_Selecting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles TabControl1.Selecting
        ' Cancels every tab change while Tag is "0"; code that switches tabs sets it to "1" first.
        If TabControl1.Tag = "0" Then e.Cancel = True
    End Sub

    ''' <summary>
    ''' Rebinds the edit-tab subtype list to the selected type. Errors are ignored and leave
    ''' ComboBox4 as it was, since this also fires while ComboBox3 is being bound or set.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        Dim SQL As String = ""
        Dim T As New DataTable
        Dim SQL1 As String = ""
        Dim T1 As New DataTable
        Try
            SQL = "SELECT a_id, a_adi, a_a_id FROM TBL_FR_GRUP2 WHERE a_a_id = " & Val(ComboBox3.SelectedValue)
            T = SQL_TABLO(SQL, "TABLO", False, False, False)
            ComboBox4.DataSource = T
            ComboBox4.DisplayMember = "a_adi"
            ComboBox4.ValueMember = "a_id"
        Catch ozel As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the list-tab subtype filter ComboBox9 whenever the type filter changes. "Tümü"
    ''' gives id 0 and so lists every subtype. ComboBox9 is reset to "Tümü", so changing the type
    ''' clears any subtype filter.
    ''' </summary>
    Private Sub ComboBox8_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox8.SelectedIndexChanged
        Dim SQL As String = ""
        Dim T As New DataTable
        Dim I As Int32 = 0
        Dim S_ID As Int64 = 0

        S_ID = Val(Trim(Mid(ComboBox8.Text, 101, Len(ComboBox8.Text))))

        SQL = ""
        SQL = "SELECT a_id, a_adi, a_a_id"
        SQL = SQL + " FROM TBL_FR_GRUP2"
        If S_ID <> 0 Then
            SQL = SQL + " WHERE(a_a_id = " & S_ID & ")"
        End If
        T = SQL_TABLO(SQL, "T", False, False, False)

        ComboBox9.Items.Clear()
        ComboBox9.Items.Add("Tümü")
        For I = 0 To T.Rows.Count - 1
            ComboBox9.Items.Add(Yasla(NULA(T, I, "a_adi"), 100, "SOL") & " " & NULN(T, I, "a_id"))
        Next
        ComboBox9.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Type and class lists on this form are filled in Firma_Load, so changes made in the window
    ''' opened here show only after this form is opened again.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim F As New Fr_tur
        F.MdiParent = Genel.F_Ana
        F.Show()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim F As New Fr_Tur2
        F.MdiParent = Genel.F_Ana
        F.Show()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Filters are stored against a report id, so a record that is still unsaved has none to
        ' give. Fr_Kriter opens modally with the id from L_KKON.Tag.
        If L_KKON.Text = "YENİ KAYIT" Then
            MKUTU("Henüz kaydedilmemiş rapora filtre oluşturulamaz.", "T", "Uyarı")
        Else
            Dim F As New Fr_Kriter
            F.RAPOR_ID = Val(L_KKON.Tag)
            F.ShowDialog()
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If L_KKON.Text = "YENİ KAYIT" Then
            MKUTU("Henüz kaydedilmemiş rapor gösterilemez.", "T", "Uyarı")
        Else
            ' Shows the report currently in the edit tab, using its saved id.
            FR_Show(Val(L_KKON.Tag))
        End If
    End Sub

    ''' <summary>
    ''' Copies the selected report under a new id (maximum plus one), with "Kopya " in front of its
    ''' name and every other column, a_file included. Its TBL_FR_RAPKR rows are then copied under
    ''' the new id. The message and list refresh follow whenever the first insert succeeds.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim IDD As Long = 0
        Dim SQL As String = ""
        Dim T As New DataTable
        Dim ID As Int64 = 0

        Try
            IDD = DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value
        Catch OZL As Exception
            MKUTU("Kopyalanmak İstenilen Kayıt Seçilmemiş", "T", "Uyarı") : DGV1.Focus()
            Exit Sub
        End Try

        SQL = ""
        SQL = "SELECT MAX(a_id) AS EB"
        SQL = SQL & " FROM TBL_FR_RAPOR"
        T = SQL_TABLO(SQL, "firma", False, False, False)
        ID = NULN(T, 0, "EB") + 1

        SQL = "INSERT INTO TBL_FR_RAPOR"
        SQL = SQL + " (a_id, a_adi, a_sinif, a_g1_id, a_g2_id, a_fadi, a_file, a_sql, a_sql1, a_sql2, a_sql3, a_sql4, a_sql5)"
        SQL = SQL + " Select " & ID & " As a_id, 'Kopya ' + a_adi As a_adi, a_sinif, a_g1_id, a_g2_id, a_fadi, a_file, a_sql, a_sql1, a_sql2, a_sql3, a_sql4, a_sql5 "
        SQL = SQL + " From TBL_FR_RAPOR "
        SQL = SQL & " Where a_id = " & IDD & ""

        '------------------------------------------------KAYDI GÖNDER-------
        Dim CEVAP As Boolean
        CEVAP = SQL_KOS(SQL, True)
        If CEVAP = True Then
            SQL = ""
            SQL = "INSERT INTO TBL_FR_RAPKR"
            SQL = SQL + " (a_id, a_sira, a_tur, a_sanal, a_adi, a_kos, a_deg1, a_deg2, a_bag, a_bsql)"
            SQL = SQL + " Select " & ID & " As a_id, a_sira, a_tur, a_sanal, a_adi, a_kos, a_deg1, a_deg2, a_bag, a_bsql "
            SQL = SQL + " From TBL_FR_RAPKR "
            SQL = SQL & " Where a_id = " & IDD & ""
            CEVAP = SQL_KOS(SQL, False)
            If CEVAP = True Then
            End If
            MKUTU("Rapor Kopyalandı", "T", "Bilgi")
            B_Bul.PerformClick()
        End If
    End Sub


    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Saves the grid layout under the key "DGV1", which KOLON_OKU reads in Firma_Load.
        KOLON_KAYDET("DGV1", DGV1, Me)
        MKUTU("Tablo Kolon Ayarları Kaydedildi", "T", "Bilgi")
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' In all six SQL boxes, replaces the current KUL.tper and KUL.tfrm values with the
        ' placeholders @tper@ and @tfrm@; Button8 does the reverse. Both buttons handle tper
        ' before tfrm, so if one value contains the other, this order decides which placeholder or
        ' value results.
        TextBox2.Text = TextBox2.Text.Replace(KUL.tper, "@tper@")
        TextBox2.Text = TextBox2.Text.Replace(KUL.tfrm, "@tfrm@")

        TextBox3.Text = TextBox3.Text.Replace(KUL.tper, "@tper@")
        TextBox3.Text = TextBox3.Text.Replace(KUL.tfrm, "@tfrm@")

        TextBox4.Text = TextBox4.Text.Replace(KUL.tper, "@tper@")
        TextBox4.Text = TextBox4.Text.Replace(KUL.tfrm, "@tfrm@")

        TextBox5.Text = TextBox5.Text.Replace(KUL.tper, "@tper@")
        TextBox5.Text = TextBox5.Text.Replace(KUL.tfrm, "@tfrm@")

        TextBox6.Text = TextBox6.Text.Replace(KUL.tper, "@tper@")
        TextBox6.Text = TextBox6.Text.Replace(KUL.tfrm, "@tfrm@")

        TextBox7.Text = TextBox7.Text.Replace(KUL.tper, "@tper@")
        TextBox7.Text = TextBox7.Text.Replace(KUL.tfrm, "@tfrm@")


    End Sub


    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' Puts the current KUL.tper and KUL.tfrm values back in place of the placeholders, in the
        ' same order as Button7.
        TextBox2.Text = TextBox2.Text.Replace("@tper@", KUL.tper)
        TextBox2.Text = TextBox2.Text.Replace("@tfrm@", KUL.tfrm)

        TextBox3.Text = TextBox3.Text.Replace("@tper@", KUL.tper)
        TextBox3.Text = TextBox3.Text.Replace("@tfrm@", KUL.tfrm)

        TextBox4.Text = TextBox4.Text.Replace("@tper@", KUL.tper)
        TextBox4.Text = TextBox4.Text.Replace("@tfrm@", KUL.tfrm)

        TextBox5.Text = TextBox5.Text.Replace("@tper@", KUL.tper)
        TextBox5.Text = TextBox5.Text.Replace("@tfrm@", KUL.tfrm)

        TextBox6.Text = TextBox6.Text.Replace("@tper@", KUL.tper)
        TextBox6.Text = TextBox6.Text.Replace("@tfrm@", KUL.tfrm)

        TextBox7.Text = TextBox7.Text.Replace("@tper@", KUL.tper)
        TextBox7.Text = TextBox7.Text.Replace("@tfrm@", KUL.tfrm)
    End Sub

    Private Sub Panel6_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel6.Paint

    End Sub

End Class
