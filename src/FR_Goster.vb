' Shows a FastReport report in an embedded preview and lets the user redesign it, store the design
' back in the database and rerun it after editing criteria. The form's Load handler starts
' everything by pressing Button4. Button4 reads the first row of men_raserver for the server
' address, login, database name and report folder, and keeps them in the fields. It then loads the
' report file, points the report's "Connection" object at that server and registers data according
' to R_TUR. Button3, Button5 and the close handlers work on the file path Button4 leaves in
' Label1, so callers must set R_ID, R_TUR, R_DOSYA and, for the DATA modes, the R_VERI tables
' before the form loads.
Imports eyaz.eyazdll4

Public Class FR_Goster
    ''' <summary>
    ''' A single report instance is shared by all handlers, and each Load call replaces its content.
    ''' </summary>
    Public FReport As New FastReport.Report
    ''' <summary>
    ''' Holds the id of the row in TBL_FR_RAPOR. A value of 0 disables saving and the criteria
    ''' button at load, and makes Button5 refuse to save.
    ''' </summary>
    Public R_ID As Long = 0
    ''' <summary>
    ''' "SQL" builds tables from the queries stored under R_ID and deletes the file named in Label1
    ''' on close. "DATA" through "DATA10" register tables the caller supplied. Any other value
    ''' registers no data.
    ''' </summary>
    Public R_TUR As String = ""
    ''' <summary>
    ''' The file name is joined to ryol directly and is also looked for under ryol &amp;
    ''' "kultanrap\".
    ''' </summary>
    Public R_DOSYA As String = ""
    ''' <summary>
    ''' Callers fill these for the DATA modes. In SQL mode Button4 overwrites R_VERI and R_VERI1
    ''' with query results.
    ''' </summary>
    Public R_VERI As DataTable
    Public R_VERI1 As DataTable
    Public R_VERI2 As DataTable
    Public R_VERI3 As DataTable
    Public R_VERI4 As DataTable
    Public R_VERI5 As DataTable
    Public R_VERI6 As DataTable
    Public R_VERI7 As DataTable
    Public R_VERI8 As DataTable
    Public R_VERI9 As DataTable
    Public R_VERI10 As DataTable
    ''' <summary>
    ''' These are filled only in SQL mode, one pair for each non-empty stored query slot from 1 to
    ''' 5. Both tables of a pair come from the same query under two names.
    ''' </summary>
    Public R_DATA1 As DataTable
    Public R_DATA1_1 As DataTable
    Public R_DATA2 As DataTable
    Public R_DATA2_2 As DataTable
    Public R_DATA3 As DataTable
    Public R_DATA3_3 As DataTable
    Public R_DATA4 As DataTable
    Public R_DATA4_4 As DataTable
    Public R_DATA5 As DataTable
    Public R_DATA5_5 As DataTable
    ''' <summary>
    ''' In SQL mode the stored a_sql values only decide which slots are used. Each non-empty slot is
    ''' replaced by the output of Kosul_Uret passed through SQL_Donusum.
    ''' </summary>
    Public R_SQL As String = ""
    Public R_SQL1 As String = ""
    Public R_SQL2 As String = ""
    Public R_SQL3 As String = ""
    Public R_SQL4 As String = ""
    Public R_SQL5 As String = ""
    ''' <summary>
    ''' Button4 sets these from men_raserver. Button3 reads ryol, so it depends on Button4 having
    ''' run first, which the Load handler makes sure of.
    ''' </summary>
    Public ip As String = ""
    Public user As String = ""
    Public pass As String = ""
    Public dataname As String = ""
    Public ryol As String = ""

    ''' <summary>
    ''' Builds a view and a query for stock rows whose a_adi starts with the text in TextBox1, then
    ''' shows stok.frx from the report folder. The local R_DOSYA hides the field, so the field keeps
    ''' its value here.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim RAPOR_YARAT As New Genel.RAPOR_YARAT
        Dim FR_cumle As String = ""
        Dim Tablo As New DataTable
        Dim Tablo1 As DataTable
        Dim Tablo2 As DataTable
        Dim aok As String = ""
        Dim Ssw As Boolean
        Dim Sunucu_ip As String = ""
        Dim Kul_Adi As String = ""
        Dim Kul_Sifre As String = ""
        Dim Data_Adi As String = ""
        Dim R_DOSYA As String = ""
        Dim Rs_yolu As String = ""

        FReport.Preview = PreviewControl1

        ''''''''''''''''''VIEW YARAT''''''''''''''''
        FR_cumle = "CREATE VIEW dbo.VIEW1"
        FR_cumle += " AS"
        ' SQL Server rejects ORDER BY inside a view unless TOP is given, so the large TOP lets the
        ' ordering stay in the view.
        FR_cumle += " SELECT TOP 100000000 a_kod, a_adi, a_birim, a_kalan, '" & KUL.FIRAD & "' as firma"
        FR_cumle += " FROM " & KUL.tfrm & "stok"
        ' Single quotes are doubled so the text stays inside the literal; for example, typing D'A
        ' gives a_adi Like 'D''A%'.
        FR_cumle += " WHERE a_adi Like '" & Replace(TextBox1.Text, "'", "''") & "%'"
        FR_cumle += " ORDER BY a_adi"
        RAPOR_YARAT.OLUSTUR(FR_cumle)
        ''''''''''''''''''VIEW YARAT''''''''''''''''

        FR_cumle = " SELECT a_kod, a_adi, a_birim, a_kalan, '" & KUL.FIRAD & "' as firma"
        FR_cumle += " FROM " & KUL.tfrm & "stok"
        FR_cumle += " WHERE a_adi Like '" & Replace(TextBox1.Text, "'", "''") & "%'"
        FR_cumle += " ORDER BY a_adi"
        ' The same filter as the view runs here. Only a non-empty result lets the report open;
        ' otherwise the handler ends without a message.
        Tablo = SQL_TABLO(FR_cumle, "STOK", False, False, False)

        If Not Tablo.Rows.Count = 0 Then

            ''''''''''''''''''''''''REGISTRY BAG BUL''''''''''''''''''''
            FR_cumle = ""
            FR_cumle = "SELECT a_ip, a_user, a_pas, a_dataname, a_rapyol"
            FR_cumle += " FROM men_raserver"
            ' Tablo is reused from here on to hold the server settings, and only row 0 is read.
            Tablo = SQL_TABLO(FR_cumle, "T", False, False, False)
            ''''''''''''''''''''''''REGISTRY BAG BUL''''''''''''''''''''

            ''''''''''''''''''''''''REGISTRY SUNUCU IP BUL''''''''''''''''''''
            If Not Trim(NULA(Tablo, 0, "a_ip")) = "" Then
                Sunucu_ip = Trim(NULA(Tablo, 0, "a_ip").ToString)
                Kul_Adi = Trim(NULA(Tablo, 0, "a_user").ToString)
                Kul_Sifre = Trim(NULA(Tablo, 0, "a_pas").ToString)
                Data_Adi = Trim(NULA(Tablo, 0, "a_dataname").ToString)
                Rs_yolu = Trim(NULA(Tablo, 0, "a_rapyol").ToString)
                ' For this user type, a non-empty PRM_RaporIP replaces the stored address, while
                ' the other settings still come from the table.
                If KUL.PRM_Tipi = "Uzak İnternet (ADSL) Kullanıcısı" Then
                    If Not KUL.PRM_RaporIP = "" Then
                        Sunucu_ip = KUL.PRM_RaporIP
                    End If
                End If
            Else
                FARE(Me, 0)
                SORU("Dikkat!!", "Rapor Tanımları Yapılmamış..!!", "T")
                Exit Sub
            End If
            ''''''''''''''''''''''''REGISTRY SUNUCU IP BUL''''''''''''''''''''

            '''''''''''''''''''''''''RAPOR DOSYA ADI BUL''''''''''''''''
            aok = "Data Source=" & Sunucu_ip & ";AttachDbFilename=;Initial Catalog=" & Data_Adi & ";Integrated Security=False;Persist Security Info=False;User ID=" & Kul_Adi & ";Password=" & Kul_Sifre & ""
            ' Rs_yolu is joined without a separator, so it has to end with one; for example,
            ' "D:\rap\" gives "D:\rap\stok.frx".
            R_DOSYA = Rs_yolu & "stok.frx"
            FReport.Load(R_DOSYA)
            Label1.Text = R_DOSYA
            '''''''''''''''''''''''''RAPOR DOSYA ADI BUL''''''''''''''''

            ''''''''''''''''''''''REGISTRY SUNUCU ADRES DEGISTIR''''''''''''''
            Dim CONN_STRING As Object = FReport.FindObject("Connection")
            If CONN_STRING Is Nothing Then
                MsgBox("SQL Bağlantısı Bulunamadı")
            Else
                CONN_STRING.connectionstring = aok
            End If
            ''''''''''''''''''''''REGISTRY SUNUCU ADRES DEGISTIR'''''''''''''

            FReport.Prepare()
            FReport.ShowPrepared()
        End If
    End Sub
    ''' <summary>
    ''' In SQL mode this deletes the file named in Label1 before the form is disposed. A failed
    ''' delete is ignored so the form still closes.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If R_TUR = "SQL" Then
            Try
                Kill(Label1.Text)
            Catch ex As Exception
            End Try
        End If
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Opens the designer. When CheckBox1 is checked, edits go to a copy under the kultanrap
    ''' folder; Button4 prefers that copy on later loads, so the base file stays untouched.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim Raporu_kopyalanacak As String = ""
        Raporu_kopyalanacak = Label1.Text
        If CheckBox1.Checked = True Then
            ' A path that already contains kultanrap is loaded as it is, through the empty Then
            ' branch.
            If InStr(Raporu_kopyalanacak, "kultanrap") > 0 Then
            Else
                If Not (IO.Directory.Exists(ryol & "kultanrap\")) Then
                    Try
                        MkDir(ryol & "kultanrap\")
                    Catch ex As Exception

                    End Try
                End If
                Try
                    ' File.Copy without overwrite throws when the target exists. The exception is
                    ' swallowed, so an existing copy is kept and loaded instead of being replaced.
                    IO.File.Copy(ryol & R_DOSYA, ryol & "kultanrap\" & R_DOSYA)
                Catch ex As Exception
                End Try
                Raporu_kopyalanacak = ryol & "kultanrap\" & R_DOSYA
            End If
            Try
                ' Loading the copy keeps FReport and Label1 pointing at the same file; a failed
                ' load stops before the designer opens.
                FReport.Load(Raporu_kopyalanacak)
            Catch ex As Exception
                MKUTU(ex.Message, "T", "Uyarı")
                Exit Sub
            End Try
            Label1.Text = Raporu_kopyalanacak
        End If

        Try
            ' After the designer closes, the report is prepared and shown again so the preview
            ' reflects the edited layout. Failures in those two steps are swallowed.
            FReport.Design()
        Catch ex As Exception
            SORU("Hata", ex.Message, "HATA")
        End Try

        Try
            FReport.Prepare()
        Catch ex As Exception

        End Try
        Try
            FReport.ShowPrepared()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Performs the same SQL-mode deletion as Button2, so the file is also removed when the window
    ''' is closed another way.
    ''' </summary>
    Private Sub FR_Goster_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If R_TUR = "SQL" Then
            Try
                Kill(Label1.Text)
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' A non-zero R_ID clears and locks CheckBox1 and enables saving and criteria editing. R_ID = 0
    ''' forces the checkbox on and disables both buttons. The load itself then runs through Button4.
    ''' </summary>
    Private Sub FR_Goster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If R_ID <> 0 Then
            CheckBox1.Checked = False
            CheckBox1.Enabled = False
            Button5.Enabled = True
            Button6.Enabled = True
        Else
            CheckBox1.Checked = True
            CheckBox1.Enabled = True
            Button5.Enabled = False
            Button6.Enabled = False
        End If
        PreviewControl1.UIStyle = FastReport.Utils.UIStyle.Office2007Blue
        Button4.PerformClick()
    End Sub

    ''' <summary>
    ''' Loads the report file, repoints its connection, registers data for the current R_TUR and
    ''' shows the preview. Both Load and Button6 call it, so it has to be safe to run repeatedly on
    ''' the same FReport.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim Tablo1 As DataTable
        Dim cumle As String = ""
        Dim Ssw As Boolean
        Dim bytes() As Byte
        Dim Resim As Object = Nothing
        Dim Adres As String = ""
        Dim CONN_STRING As Object
        Dim Tablo As New DataTable
        Dim Rfile As String = ""
        Dim Sunucu_ip As String = ""
        FReport.Preview = PreviewControl1
        Dim aok As String = ""

        cumle = ""
        cumle = "SELECT a_ip, a_user, a_pas, a_dataname, a_rapyol"
        cumle += " FROM men_raserver"
        Tablo = SQL_TABLO(cumle, "T", False, False, False)

        ' Same rule as in Button1: without a stored server address the user is warned and nothing
        ' is loaded.
        If Not Trim(NULA(Tablo, 0, "a_ip")) = "" Then
            ip = Trim(NULA(Tablo, 0, "a_ip").ToString)
            user = Trim(NULA(Tablo, 0, "a_user").ToString)
            pass = Trim(NULA(Tablo, 0, "a_pas").ToString)
            dataname = Trim(NULA(Tablo, 0, "a_dataname").ToString)
            ryol = Trim(NULA(Tablo, 0, "a_rapyol").ToString)
            If KUL.PRM_Tipi = "Uzak İnternet (ADSL) Kullanıcısı" Then
                If Not KUL.PRM_RaporIP = "" Then
                    ip = KUL.PRM_RaporIP
                End If
            End If
        Else
            FARE(Me, 0)
            SORU("Dikkat!!", "Rapor Tanımları Yapılmamış..!!", "T")
            Exit Sub
        End If

        aok = "Data Source=" & ip & ";AttachDbFilename=;Initial Catalog=" & dataname & ";Integrated Security=False;Persist Security Info=False;User ID=" & user & ";Password=" & pass & ""

        Rfile = ""
        ' A failure to create the folder is ignored, because the existence check below then simply
        ' falls back to the base file.
        If Not IO.Directory.Exists(ryol & "kultanrap\") Then
            Try
                MkDir(ryol & "kultanrap\")
            Catch ex As Exception

            End Try
        End If

        ' For example, with ryol "D:\rap\" and R_DOSYA "a.frx", D:\rap\kultanrap\a.frx is loaded
        ' if it exists; otherwise D:\rap\a.frx is loaded.
        If Not IO.File.Exists(ryol & "kultanrap\" & R_DOSYA) Then
            Rfile = ryol & R_DOSYA
        Else
            Rfile = ryol & "kultanrap\" & R_DOSYA
        End If
        Try
            FReport.Load(Rfile)
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Uyarı")
            Exit Sub
        End Try
        ' Label1 keeps the path of the loaded file for Button3, Button5, Button2 and FormClosed.
        Label1.Text = Rfile

        CONN_STRING = FReport.FindObject("Connection")
        ' Unlike Button1, a missing connection object is passed over silently here.
        If CONN_STRING Is Nothing Then

        Else
            CONN_STRING.connectionstring = aok
        End If

        ' Each DATAn branch registers R_VERI plus R_VERI1 through R_VERIn. For example, "DATA3"
        ' registers four tables named VERI to VERI3, and "DATA" registers only VERI. The
        ' registered names are how the report refers to the tables.
        If R_TUR = "DATA" Then
            FReport.RegisterData(R_VERI, "VERI")
        End If

        If R_TUR = "DATA1" Then
            FReport.RegisterData(R_VERI, "VERI")
            FReport.RegisterData(R_VERI1, "VERI1")
        End If

        If R_TUR = "DATA2" Then
            FReport.RegisterData(R_VERI, "VERI")
            FReport.RegisterData(R_VERI1, "VERI1")
            FReport.RegisterData(R_VERI2, "VERI2")
        End If

        If R_TUR = "DATA3" Then
            FReport.RegisterData(R_VERI, "VERI")
            FReport.RegisterData(R_VERI1, "VERI1")
            FReport.RegisterData(R_VERI2, "VERI2")
            FReport.RegisterData(R_VERI3, "VERI3")
        End If

        If R_TUR = "DATA4" Then
            FReport.RegisterData(R_VERI, "VERI")
            FReport.RegisterData(R_VERI1, "VERI1")
            FReport.RegisterData(R_VERI2, "VERI2")
            FReport.RegisterData(R_VERI3, "VERI3")
            FReport.RegisterData(R_VERI4, "VERI4")
        End If

        If R_TUR = "DATA5" Then
            FReport.RegisterData(R_VERI, "VERI")
            FReport.RegisterData(R_VERI1, "VERI1")
            FReport.RegisterData(R_VERI2, "VERI2")
            FReport.RegisterData(R_VERI3, "VERI3")
            FReport.RegisterData(R_VERI4, "VERI4")
            FReport.RegisterData(R_VERI5, "VERI5")
        End If

        If R_TUR = "DATA6" Then
            FReport.RegisterData(R_VERI, "VERI")
            FReport.RegisterData(R_VERI1, "VERI1")
            FReport.RegisterData(R_VERI2, "VERI2")
            FReport.RegisterData(R_VERI3, "VERI3")
            FReport.RegisterData(R_VERI4, "VERI4")
            FReport.RegisterData(R_VERI5, "VERI5")
            FReport.RegisterData(R_VERI6, "VERI6")
        End If

        If R_TUR = "DATA7" Then
            FReport.RegisterData(R_VERI, "VERI")
            FReport.RegisterData(R_VERI1, "VERI1")
            FReport.RegisterData(R_VERI2, "VERI2")
            FReport.RegisterData(R_VERI3, "VERI3")
            FReport.RegisterData(R_VERI4, "VERI4")
            FReport.RegisterData(R_VERI5, "VERI5")
            FReport.RegisterData(R_VERI6, "VERI6")
            FReport.RegisterData(R_VERI7, "VERI7")
        End If

        If R_TUR = "DATA8" Then
            FReport.RegisterData(R_VERI, "VERI")
            FReport.RegisterData(R_VERI1, "VERI1")
            FReport.RegisterData(R_VERI2, "VERI2")
            FReport.RegisterData(R_VERI3, "VERI3")
            FReport.RegisterData(R_VERI4, "VERI4")
            FReport.RegisterData(R_VERI5, "VERI5")
            FReport.RegisterData(R_VERI6, "VERI6")
            FReport.RegisterData(R_VERI7, "VERI7")
            FReport.RegisterData(R_VERI8, "VERI8")
        End If

        If R_TUR = "DATA9" Then
            FReport.RegisterData(R_VERI, "VERI")
            FReport.RegisterData(R_VERI1, "VERI1")
            FReport.RegisterData(R_VERI2, "VERI2")
            FReport.RegisterData(R_VERI3, "VERI3")
            FReport.RegisterData(R_VERI4, "VERI4")
            FReport.RegisterData(R_VERI5, "VERI5")
            FReport.RegisterData(R_VERI6, "VERI6")
            FReport.RegisterData(R_VERI7, "VERI7")
            FReport.RegisterData(R_VERI8, "VERI8")
            FReport.RegisterData(R_VERI9, "VERI9")
        End If

        If R_TUR = "DATA10" Then
            FReport.RegisterData(R_VERI, "VERI")
            FReport.RegisterData(R_VERI1, "VERI1")
            FReport.RegisterData(R_VERI2, "VERI2")
            FReport.RegisterData(R_VERI3, "VERI3")
            FReport.RegisterData(R_VERI4, "VERI4")
            FReport.RegisterData(R_VERI5, "VERI5")
            FReport.RegisterData(R_VERI6, "VERI6")
            FReport.RegisterData(R_VERI7, "VERI7")
            FReport.RegisterData(R_VERI8, "VERI8")
            FReport.RegisterData(R_VERI9, "VERI9")
            FReport.RegisterData(R_VERI10, "VERI10")
        End If

        ' SQL mode reads the stored queries for R_ID and runs each non-empty one.
        If R_TUR = "SQL" Then
            cumle = ""
            cumle = "SELECT a_id, a_adi, a_g1_id, a_g2_id, a_fadi, a_file, a_sql, a_sql1, a_sql2, a_sql3, a_sql4, a_sql5"
            cumle += " FROM TBL_FR_RAPOR"
            cumle += " WHERE(a_id = " & R_ID & ")"
            Tablo = SQL_TABLO(cumle, "Tablo", False, False, False)

            ' Values are read from row 0 of the TBL_FR_RAPOR row for R_ID. After this point only
            ' whether each value is empty is used.
            R_SQL = NULA(Tablo, 0, "a_sql")
            R_SQL1 = NULA(Tablo, 0, "a_sql1")
            R_SQL2 = NULA(Tablo, 0, "a_sql2")
            R_SQL3 = NULA(Tablo, 0, "a_sql3")
            R_SQL4 = NULA(Tablo, 0, "a_sql4")
            R_SQL5 = NULA(Tablo, 0, "a_sql5")

            ' The main query is required; without it no data is registered and no preview is
            ' built.
            If R_SQL = "" Then
                MKUTU("Kaynak SQL Bulunamadı", "T", "Uyarı")
                Exit Sub
            End If

            ' Index 0 stands for the main slot and 1 to 5 for the numbered ones. Each result goes
            ' through SQL_Donusum before it is run.
            R_SQL = Kosul_Uret(R_ID, 0)
            R_SQL = SQL_Donusum(R_SQL)

            If Not R_SQL1 = "" Then
                R_SQL1 = Kosul_Uret(R_ID, 1)
                R_SQL1 = SQL_Donusum(R_SQL1)
            End If
            If Not R_SQL2 = "" Then
                R_SQL2 = Kosul_Uret(R_ID, 2)
                R_SQL2 = SQL_Donusum(R_SQL2)
            End If
            If Not R_SQL3 = "" Then
                R_SQL3 = Kosul_Uret(R_ID, 3)
                R_SQL3 = SQL_Donusum(R_SQL3)
            End If
            If Not R_SQL4 = "" Then
                R_SQL4 = Kosul_Uret(R_ID, 4)
                R_SQL4 = SQL_Donusum(R_SQL4)
            End If
            If Not R_SQL5 = "" Then
                R_SQL5 = Kosul_Uret(R_ID, 5)
                R_SQL5 = SQL_Donusum(R_SQL5)
            End If

            ' VERI and VERI1 are both built from R_SQL, giving two tables with the same rows under
            ' different names.
            R_VERI = SQL_TABLO(R_SQL, "VERI", False, False, False)
            R_VERI1 = SQL_TABLO(R_SQL, "VERI1", False, False, False)
            FReport.RegisterData(R_VERI, "VERI")
            FReport.RegisterData(R_VERI1, "VERI1")

            ' Each non-empty slot n yields tables DATAn and DATAn_n from the same query, while
            ' empty slots register nothing.
            If Not R_SQL1 = "" Then
                R_DATA1 = SQL_TABLO(R_SQL1, "DATA1", False, False, False)
                R_DATA1_1 = SQL_TABLO(R_SQL1, "DATA1_1", False, False, False)
                FReport.RegisterData(R_DATA1, "DATA1")
                FReport.RegisterData(R_DATA1_1, "DATA1_1")
            End If

            If Not R_SQL2 = "" Then
                R_DATA2 = SQL_TABLO(R_SQL2, "DATA2", False, False, False)
                R_DATA2_2 = SQL_TABLO(R_SQL2, "DATA2_2", False, False, False)
                FReport.RegisterData(R_DATA2, "DATA2")
                FReport.RegisterData(R_DATA2_2, "DATA2_2")
            End If

            If Not R_SQL3 = "" Then
                R_DATA3 = SQL_TABLO(R_SQL3, "DATA3", False, False, False)
                R_DATA3_3 = SQL_TABLO(R_SQL3, "DATA3_3", False, False, False)
                FReport.RegisterData(R_DATA3, "DATA3")
                FReport.RegisterData(R_DATA3_3, "DATA3_3")
            End If

            If Not R_SQL4 = "" Then
                R_DATA4 = SQL_TABLO(R_SQL4, "DATA4", False, False, False)
                R_DATA4_4 = SQL_TABLO(R_SQL4, "DATA4_4", False, False, False)
                FReport.RegisterData(R_DATA4, "DATA4")
                FReport.RegisterData(R_DATA4_4, "DATA4_4")
            End If

            If Not R_SQL5 = "" Then
                R_DATA5 = SQL_TABLO(R_SQL5, "DATA5", False, False, False)
                R_DATA5_5 = SQL_TABLO(R_SQL5, "DATA5_5", False, False, False)
                FReport.RegisterData(R_DATA5, "DATA5")
                FReport.RegisterData(R_DATA5_5, "DATA5_5")
            End If

        End If

        ' Errors in Prepare and ShowPrepared are swallowed, so a report that fails leaves the
        ' preview without any message.
        Try
            FReport.Prepare()
        Catch ex As Exception

        End Try
        Try
            FReport.ShowPrepared()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Stores the report file named in Label1 in TBL_FR_RAPOR.a_file for R_ID. The text is
    ''' gzip-compressed into tmp.zip in the report folder, each byte is converted with Hexd into
    ''' tmp.hex, and that text is written into the column.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        If R_ID = 0 Then
            MKUTU("Rapor Sistem Tarafından Çağırılmamış. Kaydedilemez.", "T", "Uyarı")
            Exit Sub
        End If

        Dim cumle As String = ""
        Dim Tablo As New DataTable
        Dim Ssw As Boolean
        Dim bytes() As Byte
        Dim Tablo1 As DataTable
        Dim Sunucu_ip As String = ""
        Dim Kul_Adi As String = ""
        Dim Kul_Sifre As String = ""
        Dim Data_Adi As String = ""
        Dim Veri As String = ""
        Dim Veri1 As String = ""
        Dim A As String = ""
        Dim B As Integer = 0
        Dim sw As System.IO.StreamWriter
        Dim lcounter As Long = 0
        Dim n As Long = 0
        Dim l As Long = 0
        Dim Veritabani As String = ""
        Dim kosul As String = ""
        Dim Rs_yolu As String = ""
        Dim Rs_sunucu As String = ""
        Dim sunucu As String = ""

        cumle = ""
        cumle = "SELECT a_ip, a_user, a_pas, a_dataname, a_rapyol"
        cumle += " FROM men_raserver"
        Tablo = SQL_TABLO(cumle, "T", False, False, False)

        ' Of these settings, this handler only uses Rs_yolu afterwards, as the folder for the
        ' temporary files.
        If Not Trim(NULA(Tablo, 0, "a_ip")) = "" Then
            Sunucu_ip = Trim(NULA(Tablo, 0, "a_ip").ToString)
            Kul_Adi = Trim(NULA(Tablo, 0, "a_user").ToString)
            Kul_Sifre = Trim(NULA(Tablo, 0, "a_pas").ToString)
            Data_Adi = Trim(NULA(Tablo, 0, "a_dataname").ToString)
            Rs_yolu = Trim(NULA(Tablo, 0, "a_rapyol").ToString)
            If KUL.PRM_Tipi = "Uzak İnternet (ADSL) Kullanıcısı" Then
                If Not KUL.PRM_RaporIP = "" Then
                    Sunucu_ip = KUL.PRM_RaporIP
                End If
            End If
        Else
            FARE(Me, 0)
            SORU("Dikkat!!", "Rapor Tanımları Yapılmamış..!!", "T")
            Exit Sub
        End If

        Veri = ""
        Veri1 = ""
        Try
            ' The file is read with the system default encoding. The StreamWriter below then
            ' writes the text as UTF-8, its default, into the gzip stream.
            Veri = My.Computer.FileSystem.ReadAllText(Label1.Text, System.Text.Encoding.Default)
        Catch ex As Exception
            MKUTU("Dosya Hatası" & ex.Message, "T", "Uyarı")
            Exit Sub
        End Try

        Try
            ' An old temporary file is removed first, and a missing file is ignored.
            IO.File.Delete(Rs_yolu & "tmp.zip")
        Catch ex As Exception

        End Try

        Dim fs As New System.IO.FileStream(Rs_yolu & "tmp.zip", System.IO.FileMode.Create)
        Dim gzstream As System.IO.Compression.GZipStream = New System.IO.Compression.GZipStream(fs, System.IO.Compression.CompressionMode.Compress)
        sw = New System.IO.StreamWriter(gzstream)
        sw.Write(Veri)
        ' Closing the writer flushes the text through the gzip stream and closes both it and the
        ' file, so the later Close calls have nothing left to do.
        sw.Close()
        gzstream.Close()
        fs.Close()

        Try
            bytes = My.Computer.FileSystem.ReadAllBytes(Rs_yolu & "tmp.zip")
        Catch ex As Exception
            MKUTU("Dosya Hatası" & ex.Message, "T", "Uyarı")
            Exit Sub
        End Try

        ' l is the last index of the array. For example, 3 bytes give l = 2 and the loop runs for
        ' 0, 1 and 2; an empty file gives -1 and the loop does not run.
        l = UBound(bytes)
        Try
            IO.File.Delete(Rs_yolu & "tmp.hex")
        Catch ex As Exception

        End Try
        Try
            ' File number 1 is opened in binary mode, and a failure to open it ends the save with
            ' a message.
            FileOpen(1, Rs_yolu & "tmp.hex", OpenMode.Binary)
        Catch ex As Exception
            MKUTU("Dosya Hatası" & ex.Message, "T", "Uyarı")
            Exit Sub
        End Try

        n = 0
        For lcounter = n To l

            ' Each byte is converted by Hexd and written in order. FileClose below must run before
            ' the file is read back.
            A = Hexd(bytes(lcounter))
            FilePut(1, A)

        Next lcounter
        FileClose(1)

        Try
            Veri = My.Computer.FileSystem.ReadAllText(Rs_yolu & "tmp.hex", System.Text.Encoding.Default)
        Catch ex As Exception
            MKUTU("Dosya Hatası" & ex.Message, "T", "Uyarı")
            Exit Sub
        End Try

        cumle = ""
        cumle = "Update TBL_FR_RAPOR"
        cumle += " SET "
        ' The hex text from tmp.hex is placed between single quotes inside the statement.
        cumle += " a_file   = '" & Veri & "' "
        cumle += " WHERE(a_id = " & R_ID & ")"
        Ssw = SQL_KOS(cumle, True)
        ' A confirmation appears only when SQL_KOS returns True; otherwise this handler shows
        ' nothing.
        If Ssw = True Then
            MKUTU("Rapor Veri Tabanına Kaydedildi.", "T", "Bilgi")
        End If

    End Sub

    ''' <summary>
    ''' Opens Fr_Kriter modally for the current report id, then reruns Button4 so the report
    ''' reloads. In SQL mode this also rebuilds the queries through Kosul_Uret.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim FR As New Fr_Kriter

        FR.RAPOR_ID = R_ID
        FR.ShowDialog()

        Button4.PerformClick()
    End Sub
End Class
