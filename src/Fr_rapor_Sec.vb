' Lists the reports of one class in a grid and opens the chosen one in a viewer. Button23_Click
' passes the selected report id to FR_Show. FR_Show reads the report server settings, stores X_Id
' as a parameter value for that report and loads the report row. It then rebuilds the hex-encoded,
' gzip-compressed report text into a .frx file under the report path and opens it in an FR_Goster
' child window. X_SINIF must be set before the form loads, because the grid query filters on it,
' and X_Id must be set before FR_Show runs.
Imports System.Data.SqlClient
Imports eyaz.eyazdll4
Imports System.IO
Imports System.IO.Compression

Public Class Fr_rapor_Sec
    Public X_Tur As Long = 0
    ''' <summary>
    ''' Written into a_deg1 of the report's a_sira = 1 row before the report is shown.
    ''' </summary>
    Public X_Id As Long = 0
    Public X_SINIF As Long = 0
    ''' <summary>
    ''' Shows report IDD, or exits after a message if the server settings or the report row are
    ''' missing.
    ''' </summary>
    Public Sub FR_Show(ByVal IDD As Long)
        Dim BGN As String = ""
        Dim Tablo As System.Data.DataTable
        Dim RespOK As Boolean = False

        Tablo = New System.Data.DataTable
        Dim X_DOSYA As String = ""
        Dim X_64 As String = ""
        Dim X_DATA As String = ""
        Dim X_DOSYADI As String = ""
        Dim X_YOL As String = ""
        Dim X_YOLJPG As String = ""
        Dim X_SUNUCU As String = ""
        Dim X_VT As String = ""
        Dim X_KUL As String = ""
        Dim X_SIFRE As String = ""
        Dim X_DBADI As String = ""
        Dim X_AB As Long = 0
        Dim X_U As Long = 0
        Dim X_A As Long = 0
        Dim X_UZUNLUK As Long = 0
        Dim X_KUL_SIFRE As String = ""
        Dim X_SUNUCU_IP As String = ""
        Dim X_KUL_ADI As String = ""
        Dim X_DB_ADI As String = ""
        Dim X_RAP_YOL As String = ""
        Dim X_RAP_FA As String = ""
        Dim X_JPG_FA As String = ""
        Dim X_JPG_SQL As String = ""
        Dim X_SQL As String = ""
        BGN = ""
        BGN = "SELECT a_ip, a_user, a_pas, a_dataname, a_rapyol"
        BGN &= " FROM men_raserver"
        Tablo = SQL_TABLO(BGN)
        ' Only the first row of men_raserver is read; an empty a_ip counts as "not configured" and
        ' ends the call.
        If Trim(NULA(Tablo, 0, "a_ip")) <> "" Then
            X_SUNUCU_IP = Trim(NULA(Tablo, 0, "a_ip").ToString)
            X_KUL_ADI = Trim(NULA(Tablo, 0, "a_user").ToString)
            X_KUL_SIFRE = Trim(NULA(Tablo, 0, "a_pas").ToString)
            X_DB_ADI = Trim(NULA(Tablo, 0, "a_dataname").ToString)
            X_RAP_YOL = Trim(NULA(Tablo, 0, "a_rapyol").ToString)
            If KUL.PRM_Tipi = "Uzak İnternet (ADSL) Kullanıcısı" Then
                If KUL.PRM_RaporIP <> "" Then
                    X_SUNUCU_IP = KUL.PRM_RaporIP
                End If
            End If
        Else
            FARE(Me, 0) : SORU("Dikkat!!", "Rapor Tanımları Yapılmamış..!!", "T") : Exit Sub
        End If

        ' Stores X_Id as the first parameter of report IDD so the viewer can pick it up.
        BGN = ""
        BGN = "UPDATE TBL_FR_RAPKR "
        BGN &= " SET a_deg1 = '" & X_Id & "'"
        BGN &= " WHERE a_id = " & IDD & " AND a_sira = 1"
        SQL_KOS(B_SQL, BGN)

        BGN = ""
        BGN = "SELECT a_id, a_adi, a_g1_id, a_g2_id, a_fadi, a_file, a_sql"
        BGN &= " FROM TBL_FR_RAPOR"
        BGN &= " WHERE(a_id = " & IDD & ")"

        Tablo = SQL_TABLO(BGN, "Tablo")
        ' No row means the report was deleted after the grid was filled.
        If Tablo.Rows.Count = 0 Then
            MKUTU("Gösterilmek İstenilen Rapor Kaydı Bulunamıyor. Başka bir kullanıcı tarafından silinmiş olabilir.", "T", "Uyarı")
            DGV1.Focus() : Exit Sub
        Else
            ' A random file name keeps repeated opens from overwriting each other's .frx file.
            X_DOSYA = Genel.sifre_uret(8) & ".frx"
            X_SQL = NULA(Tablo, 0, "a_sql")
            X_64 = NULA(Tablo, 0, "a_file")
            X_UZUNLUK = Len(X_64)
            Try
                System.IO.File.Delete(X_RAP_YOL & X_DOSYA)
            Catch ex As Exception

            End Try
            ' Two hex characters make one byte, so an 8-character a_file gives indices 0 to 3.
            Dim BYT(X_UZUNLUK / 2 - 1) As Byte
            X_A = 0
            For X_U = 1 To X_UZUNLUK Step 2
                ' Each pair, such as "A0", is parsed as hex and becomes the byte 160.
                BYT(X_A) = Val("&H" & (Mid$(X_64, X_U, 2)))
                X_A += 1
            Next X_U
            Try
                ' WriteAllBytes below appends, so an old TMP.ZIP must be removed first, or stale
                ' bytes would precede the new data.
                System.IO.File.Delete(X_RAP_YOL & "TMP.ZIP")
            Catch ex As Exception

            End Try
            Try
                My.Computer.FileSystem.WriteAllBytes(X_RAP_YOL & "TMP.ZIP", BYT, True)
            Catch ExErr As Exception
                SORU("Uyarı", ExErr.Message, "T")
                Exit Sub
            End Try
            ' Decompresses TMP.ZIP with gzip, reads it as text and saves it as UTF-8 under the
            ' random .frx name.
            Dim fIn As FileStream = New FileStream(X_RAP_YOL & "TMP.ZIP", FileMode.Open)
            Dim zipFile As FileStream = fIn
            Dim DeZip As GZipStream = New GZipStream(zipFile, CompressionMode.Decompress)
            Dim oDosya As System.IO.StreamReader = New System.IO.StreamReader(DeZip)
            My.Computer.FileSystem.WriteAllText(X_RAP_YOL & X_DOSYA, oDosya.ReadToEnd, False, System.Text.Encoding.UTF8)
            ' Closing the reader, gzip stream and file releases TMP.ZIP for the next call.
            oDosya.Close()
            DeZip.Close()
            fIn.Close()
            ' The viewer gets the report id, the generated file and the report's SQL.
            Dim FR As New FR_Goster
            FR.R_ID = IDD
            FR.R_DOSYA = X_DOSYA
            FR.R_TUR = "SQL"
            FR.R_SQL = X_SQL
            FR.MdiParent = Genel.F_Ana
            FR.Show()
            FR.Button3.Enabled = False : FR.Button5.Enabled = False : FR.Button6.Enabled = False
        End If
    End Sub
    Private Sub Fr_rapor_Sec_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim BGN As String = ""
        Dim Tablo As New DataTable
        Dim HzrFont As New Drawing.Font("Arial", 8, FontStyle.Bold)
        Dim IZ As New Genel.IZGARA2

        ' Column a_id is read back by Button23_Click to find the selected report.
        DGV1.X_Kolon_Ekle("T", 0, "Rapor Id", "a_id", 0, 10, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, HzrFont)
        DGV1.X_Kolon_Ekle("T", 1, "Rapor Adı", "a_adi", 400, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, HzrFont)

        DGV1.X_Tasarim_Yukle()

        BGN = "SELECT a_id, a_adi"
        BGN &= " FROM TBL_FR_RAPOR"
        BGN &= " WHERE a_sinif = " & X_SINIF & ""
        Tablo = SQL_TABLO(BGN) : DGV1.DataSource = Tablo

    End Sub
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Me.Dispose()
    End Sub
    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        Dim X_ID As Long = 0
        Try
            ' Any failure reading the selection yields 0, and the click then does nothing.
            X_ID = DGV1.X_NULA(DGV1.X_Secili_Satir, "a_id") : Catch ex As Exception : X_ID = 0 : End Try
        If X_ID = 0 Then Exit Sub

        FR_Show(X_ID)
        ' The picker closes once the viewer has been opened.
        Me.Dispose()
    End Sub
End Class
