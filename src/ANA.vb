' Main MDI window: on load it shows the TEL_YAKALA child and then, if econ.ini can be read, builds
' a SQL Server connection string from it and opens a SiparisWeb child. Menu items and buttons open
' the other forms, either as modal dialogs or as MDI children. Two entry points temporarily
' retarget the shared KUL.tfrm and KUL.tper table prefixes to a chosen company, open a modal form,
' and then restore the old prefixes. Exit is allowed only through the confirmation handlers, which
' set Tag to "ÇIK" before ending the process.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Drawing
Imports eyaz.eyazdll4
Public Class ANA
    ''' <summary>
    ''' Val turns a non-numeric or empty paket_mod into 0 rather than throwing, so the menu_yetki
    ''' object is always constructed.
    ''' </summary>
    Public YET As menu_yetki = New menu_yetki(Microsoft.VisualBasic.Val(Trim(paket_mod)))
    Private Sub ÇıkışToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles A05_02.Click
        ' MKUTU returns the chosen button, which is compared with XL_Evet; any other answer leaves
        ' the program running.
        Dim MSG As String = MKUTU("Programdan Çıkmak İstiyor musunuz ?", "HE", "Uyarı")
        If MSG = XL_Evet Then
            ' The tag is set first so that ANA_FormClosing lets the close through rather than
            ' cancelling it.
            Me.Tag = "ÇIK"
            Try
                ' Any failure while disposing TEL_YAKALA is swallowed so that End is still
                ' reached.
                TEL_YAKALA.Dispose()
            Catch ex As Exception
            End Try
            End
        End If
    End Sub
    Private Sub ANA_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' A close attempt, such as the window's close box, is cancelled unless an exit handler has
        ' already set Tag to "ÇIK".
        If Me.Tag = "ÇIK" Then : End : Else : e.Cancel = True : End If

    End Sub

    Private Sub Ana_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim SQL_CON_STR As String = ""
        Dim DTable As New DataTable

        Try
            ' Errors while showing TEL_YAKALA are ignored, so startup continues even if that form
            ' cannot be shown.
            TEL_YAKALA.MdiParent = Me
            TEL_YAKALA.Location = New Point(0, 0)
            TEL_YAKALA.Show()
        Catch ex As Exception
        End Try
        Try
            TEL_YAKALA.Visible = True
        Catch ex As Exception
        End Try
        Dim L_a As String = ""
        ' Without econ.ini no connection string is built and no SiparisWeb form opens.
        If VAR_MI("econ.ini") = True Then
            Try
                ' The file is read as exactly five lines in a fixed order: data source, catalog,
                ' persist-security flag, user id and password, each passed through Sifre_Coz
                ' first. A sixth line is never read.
                FileOpen(1, "econ.ini", OpenMode.Input)
                L_a = LineInput(1)
                L_a = Sifre_Coz(L_a)
                SQL_CON_STR = SQL_CON_STR & "Data Source=" & L_a & ";"
                L_a = LineInput(1)
                L_a = Sifre_Coz(L_a)
                SQL_CON_STR = SQL_CON_STR & "Initial Catalog=" & L_a & ";"
                L_a = LineInput(1)
                L_a = Sifre_Coz(L_a)
                SQL_CON_STR = SQL_CON_STR & "Persist Security Info=" & L_a & ";"
                L_a = LineInput(1)
                L_a = Sifre_Coz(L_a)
                SQL_CON_STR = SQL_CON_STR & "User ID=" & L_a & ";"
                L_a = LineInput(1)
                L_a = Sifre_Coz(L_a)
                ' The password is the last part, so the string gets no trailing semicolon.
                SQL_CON_STR = SQL_CON_STR & "Password=" & L_a & ""
                FileClose(1)
            Catch ex As Exception
                ' A missing line or a decoding failure closes file number 1 and clears the whole
                ' string, so a partial connection string is never used.
                FileClose(1)
                SQL_CON_STR = ""
            End Try
            If SQL_CON_STR <> "" Then
                ' The result is kept in the shared ET_SQL. An empty result counts as failure, and
                ' the order form is then skipped.
                ET_SQL = sql_con_Text(SQL_TUR, SQL_CON_STR)
                If ET_SQL <> "" Then
                    Dim SP1 As New SiparisWeb
                    Try
                        SP1.MdiParent = Me
                        SP1.Location = New Point(0, 0)
                        SP1.Show()
                    Catch ex As Exception
                    End Try
                    Try
                        SP1.Visible = True
                    Catch ex As Exception
                    End Try
                End If
            End If
        End If

    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles A01_02.Click
        Dim A_MAH As New TORREVIA.mahalle
        A_MAH.ShowDialog()
    End Sub

    Private Sub TablolarıOluşturToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles A04_01.Click
        ' The completion message is shown after Db_olustur returns, whatever that call did.
        Db_olustur()
        Dim MSG As String = MKUTU("Tablo oluşturma işlemi tamamlandı", "T", "Bilgi")
    End Sub

    Private Sub TablolarıGüncelleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles A04_02.Click
        Db_Guncelle()
        Dim MSG As String = MKUTU("Tablo güncelleme işlemi tamamlandı", "T", "Bilgi")
    End Sub

    Private Sub YazılımHakkındaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles A05_01.Click
        Dim A_H As New A_HAK
        A_H.ShowDialog()
    End Sub

    Private Sub ÜrünPanelTanımlarıToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles A01_09.Click
        Dim AL As String = ""
        Dim tbl As New DataTable
        Dim IL As Integer = 0
        Dim HATA As Boolean = False
        'ulke bölümü
        Try
            ' Each of the three sections (countries, cities, districts) has its own Try. A failure
            ' sets HATA but does not stop the later sections, and rows inserted before the failure
            ' stay in place.
            tbl = New DataTable("a_ulke")
            tbl.ReadXmlSchema("a_ulke.xsd")
            tbl.ReadXml("a_ulke.xml")
            For IL = 0 To tbl.Rows.Count - 1
                AL = ""
                AL = "INSERT INTO tbl_ULKE(a_id, a_kod, a_adi, a_sira) "
                AL = AL & " VALUES "
                AL = AL & " ( "
                ' NULN values go into the SQL unquoted as numbers. NULA text values go into N'...'
                ' literals with every single quote doubled, so O'Brien becomes O''Brien.
                AL = AL & " " & NULN(tbl, IL, "a_id") & ", "
                AL = AL & " N'" & Replace(NULA(tbl, IL, "a_id"), "'", "''") & "', "
                AL = AL & " N'" & Replace(NULA(tbl, IL, "a_adi"), "'", "''") & "', "
                ' a_sira is the 1-based row position in the XML file, so the third row gets 3.
                AL = AL & " " & IL + 1 & " "
                AL = AL & " ) "
                SQL_KOS(AL, False)
            Next
        Catch ex As Exception
            HATA = True

        End Try
        'sehir bölümü
        Try
            tbl = New DataTable("a_sehir")
            tbl.ReadXmlSchema("a_sehir.xsd")
            tbl.ReadXml("a_sehir.xml")
            For IL = 0 To tbl.Rows.Count - 1
                AL = ""
                AL = "INSERT INTO tbl_il(a_id, a_adi, a_sira, a_ulkeid) "
                AL = AL & " VALUES "
                AL = AL & " ( "
                AL = AL & " " & NULN(tbl, IL, "a_id") & ", "
                AL = AL & " N'" & Replace(NULA(tbl, IL, "a_adi"), "'", "''") & "', "
                AL = AL & " " & IL + 1 & ", "
                ' a_ulke links each city to a country id, which is why countries are loaded first.
                AL = AL & " " & NULN(tbl, IL, "a_ulke") & " "
                AL = AL & " ) "
                SQL_KOS(AL, False)
            Next
        Catch ex As Exception
            HATA = True

        End Try
        'ilçe bölümü
        Try
            tbl = New DataTable("a_ilce")
            tbl.ReadXmlSchema("a_ilce.xsd")
            tbl.ReadXml("a_ilce.xml")
            For IL = 0 To tbl.Rows.Count - 1
                AL = ""
                AL = "INSERT INTO tbl_ilce(a_bid, a_id, a_adi, a_sira) "
                AL = AL & " VALUES "
                AL = AL & " ( "
                ' a_sehir from the district file is stored as a_bid, the parent city id.
                AL = AL & " " & NULN(tbl, IL, "a_sehir") & ", "
                AL = AL & " " & NULN(tbl, IL, "a_id") & ", "
                AL = AL & " N'" & Replace(NULA(tbl, IL, "a_adi"), "'", "''") & "', "
                AL = AL & " " & IL + 1 & " "
                AL = AL & " ) "
                SQL_KOS(AL, False)
            Next
        Catch ex As Exception
            HATA = True
        End Try
        ' The completion message is shown only when no section failed.
        If HATA Then
            MKUTU("Aktarım sırasında hata oluştu.", "T", "Uyarı")
        Else
            MKUTU("Aktarım Tamamlandı.", "T", "Bilgi")
        End If
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim SBS As New Firma_Subesi
        SBS.ShowDialog()
        ' Only a DURUM of 1 from the Firma_Subesi dialog continues. Any other value leaves KUL
        ' untouched.
        If SBS.DURUM = 1 Then
            Dim ESKI_P_FRM As String = ""
            Dim ESKI_P_PER As String = ""
            Dim SBED As String = ""
            ' The current prefixes are saved so they can be restored after the modal sales form
            ' closes.
            ESKI_P_FRM = KUL.tfrm
            ESKI_P_PER = KUL.tper
            SBED = ""
            SBED = Microsoft.VisualBasic.Trim(SBS.Sec_Firma.SelectedValue.ToString)
            ' The company value is left-padded with zeros to three characters: "7" becomes "007",
            ' giving tfrm "tbl_007_" and tper "tbl_007_01_". Values of three or more characters
            ' are used unchanged.
            If Len(SBED) < 3 Then
                SBED = New String("0", 3 - Len(SBED)) & SBED
            End If
            KUL.tfrm = "tbl_" & SBED & "_"
            KUL.tper = "tbl_" & SBED & "_01_"
            Dim Satis_İslemi As New satisH()
            ' The selected branch id goes into Label6.Tag and its display text into Label6.Text.
            ' The customer is fixed to id 1 with a retail-sale name.
            Satis_İslemi.Label6.Tag = SBS.Sec_Sube.SelectedValue
            Satis_İslemi.Label6.Text = SBS.Sec_Sube.Text
            Satis_İslemi.Text = "TalriNo Paket Adisyon Modülü"
            Satis_İslemi.GCari_Id = 1
            Satis_İslemi.GCari_Ad = "PERAKENDE SATIŞ"
            Satis_İslemi.ShowDialog()
            ' Restoring runs only after ShowDialog returns. If the sales form throws, the prefixes
            ' stay switched.
            KUL.tfrm = ESKI_P_FRM
            KUL.tper = ESKI_P_PER
        End If
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click

        Dim SBS As New Firma_Subesi
        SBS.ShowDialog()
        ' Same company selection and prefix switching as Button7_Click, but it opens SIPARIS_1
        ' without setting a branch or customer.
        If SBS.DURUM = 1 Then
            Dim ESKI_P_FRM As String = ""
            Dim ESKI_P_PER As String = ""
            Dim SBED As String = ""
            ESKI_P_FRM = KUL.tfrm
            ESKI_P_PER = KUL.tper
            SBED = ""
            SBED = Microsoft.VisualBasic.Trim(SBS.Sec_Firma.SelectedValue.ToString)
            If Len(SBED) < 3 Then
                SBED = New String("0", 3 - Len(SBED)) & SBED
            End If
            KUL.tfrm = "tbl_" & SBED & "_"
            KUL.tper = "tbl_" & SBED & "_01_"
            Dim SIP_T As New SIPARIS_1()
            SIP_T.ShowDialog()

            KUL.tfrm = ESKI_P_FRM
            KUL.tper = ESKI_P_PER
        End If

    End Sub

    Private Sub TelefonAramasıYakalaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles A02_07.Click
        Try
            ' This only makes the existing TEL_YAKALA visible. If it was disposed, the error is
            ' swallowed and nothing appears.
            TEL_YAKALA.Visible = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles A02_01.Click
        ' A new Info_1 is created on each call. It is shown as an MDI child with an empty TELEFON
        ' field and maximized only after Show.
        Dim A As New Info_1
        A.WindowState = FormWindowState.Normal
        A.MdiParent = Me
        A.TELEFON.Text = ""
        A.Show()
        A.WindowState = FormWindowState.Maximized
        A.Refresh()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Try
            TEL_YAKALA.Visible = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles A02_04.Click
        ' The menu item delegates to Button7 so that both paths run the same company-switching
        ' code.
        Button7.PerformClick()
    End Sub

    Private Sub A02_11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles A02_11.Click
        ' Delegates to SimpleButton2's handler for the same reason.
        SimpleButton2.PerformClick()
    End Sub

    Private Sub ToolStripMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles A01_01.Click
        Dim ULKEc As New ulkeil
        ULKEc.ShowDialog()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Duplicates the exit menu handler: it confirms, sets the tag, disposes TEL_YAKALA and
        ' ends the process.
        Dim MSG As String = MKUTU("Programdan Çıkmak İstiyor musunuz ?", "HE", "Uyarı")
        If MSG = XL_Evet Then
            Me.Tag = "ÇIK"
            Try
                TEL_YAKALA.Dispose()
            Catch ex As Exception
            End Try
            End
        End If
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Dim A As New Info_1
        A.WindowState = FormWindowState.Normal
        A.MdiParent = Me
        A.TELEFON.Text = ""
        A.Show()
        A.WindowState = FormWindowState.Maximized
        A.Refresh()
    End Sub

    Private Sub SiteTanımlarıToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SiteTanımlarıToolStripMenuItem.Click
        Dim S_TANIM As New SiteTanim
        ' This child and the ones below are parented to F_Ana, not to Me. A new instance is opened
        ' on each click.
        S_TANIM.MdiParent = F_Ana
        S_TANIM.Show()
    End Sub

    Private Sub İnternetSiparişTakibiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles İnternetSiparişTakibiToolStripMenuItem.Click
        Dim S_TANIM As New Web_Siparis
        S_TANIM.MdiParent = F_Ana
        S_TANIM.Show()
    End Sub

    Private Sub ŞubeTanımlarıToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ŞubeTanımlarıToolStripMenuItem.Click
        Dim SUBE_T As New Sube
        SUBE_T.MdiParent = F_Ana
        SUBE_T.Show()
    End Sub

    Private Sub A01_15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles A01_15.Click
        Dim IPTAL_N As New Iptal_Neden
        IPTAL_N.MdiParent = F_Ana
        IPTAL_N.Show()
    End Sub

    Private Sub SQLServerBağlantıAyarlarıToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SQLServerBağlantıAyarlarıToolStripMenuItem.Click
        Dim BAGLANTI As New A_BAGLANTI
        BAGLANTI.MdiParent = F_Ana
        BAGLANTI.Show()
    End Sub

    Private Sub A03_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles A03.Click
        Dim RAPOR As New Fr_Rapor
        RAPOR.MdiParent = F_Ana
        RAPOR.Show()
    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        ' Opens the same Web_Siparis form as the internet-order menu item.
        Dim S_TANIM As New Web_Siparis
        S_TANIM.MdiParent = F_Ana
        S_TANIM.Show()
    End Sub
End Class
