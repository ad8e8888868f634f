Namespace My

    ' Startup runs before the main form is created: culture, connection, working company and the
    ' database's tables.
    Partial Friend Class MyApplication

        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            ' Numbers go into SQL text with "." as the decimal separator; dates stay Turkish.
            Dim KULTUR As New Globalization.CultureInfo("tr-TR")
            KULTUR.NumberFormat.NumberDecimalSeparator = "."
            KULTUR.NumberFormat.NumberGroupSeparator = ","
            KULTUR.NumberFormat.CurrencyDecimalSeparator = "."
            KULTUR.NumberFormat.CurrencyGroupSeparator = ","
            Threading.Thread.CurrentThread.CurrentCulture = KULTUR
            AddHandler System.Windows.Forms.Application.Idle, AddressOf Modal_Bitti

            ' With no usable profile in dbcon.ini the user makes one in A_BAGLANTI.
            If Baglanti_Kur() = False Then
                Dim BAGLANTI As New A_BAGLANTI
                BAGLANTI.ShowDialog()
                If Baglanti_Kur() = False Then
                    MKUTU("SQL Server bağlantısı kurulamadı.", "T", "Uyarı")
                    e.Cancel = True
                    Exit Sub
                End If
            End If

            ' Db_olustur creates the tables of the working company, and seeds tbl_firma on a new
            ' database, so the company is read again afterwards.
            Firma_Sec()
            Db_ilkle()
            Db_Guncelle()
            Firma_Sec()
        End Sub

        ' Mono enables the forms that ShowDialog disabled only when the dialog raises FormClosed,
        ' but the program's dialogs also end by hiding or disposing themselves. Once such a dialog
        ' is gone, the dialog shown last (or, with none, every form) is enabled again, as the .NET
        ' Framework does.
        Friend Shared Sub Modal_Bitti(ByVal sender As Object, ByVal e As EventArgs)
            Dim UST As Form = Nothing
            For Each F As Form In System.Windows.Forms.Application.OpenForms
                If F.Visible AndAlso F.Modal Then UST = F
            Next
            For Each F As Form In System.Windows.Forms.Application.OpenForms
                If (UST Is Nothing OrElse F Is UST) AndAlso Not F.Enabled Then F.Enabled = True
            Next
        End Sub

        ' The first profile of dbcon.ini (a name line and a connection line, each written with
        ' Kripto by A_BAGLANTI) becomes the main connection.
        Private Function Baglanti_Kur() As Boolean
            Dim PROFIL As String = ""
            If VAR_MI("dbcon.ini") = True Then
                FileOpen(1, "dbcon.ini", OpenMode.Input)
                If Not EOF(1) Then LineInput(1)
                If Not EOF(1) Then PROFIL = Trim(Kripto(LineInput(1), 0))
                FileClose(1)
            End If
            If PROFIL <> "" Then B_SQL = sql_con_Text(SQL_TUR, PROFIL)
            Return B_SQL <> ""
        End Function

        ' The working company is the first in tbl_firma (1 while there is none), with its table
        ' prefixes built as ANA builds them from a company code.
        Private Sub Firma_Sec()
            Dim TABLO As DataTable = SQL_TABLO("SELECT TOP 1 a_id, a_adi FROM tbl_firma ORDER BY a_id", "T", False, False, False)
            Dim SBED As String = ""
            KUL.FIRMA = NULA(TABLO, 0, "a_id")
            If KUL.FIRMA = "" Then KUL.FIRMA = "1"
            KUL.FIRAD = NULA(TABLO, 0, "a_adi")
            SBED = Trim(KUL.FIRMA)
            If Len(SBED) < 3 Then SBED = New String("0", 3 - Len(SBED)) & SBED
            KUL.tfrm = "tbl_" & SBED & "_"
            KUL.tper = "tbl_" & SBED & "_01_"
            ' Web_Siparis reads the working company's prefixes from Genel.
            Genel.AFRM = KUL.tfrm
            Genel.APER = KUL.tper
        End Sub
    End Class
End Namespace
