' A settings form that lists the rows of tbl_arasira whose module is 'STOK' in grid DG2, ordered
' by a_sira, and writes changes back to that table. Load sets up three grid columns and then calls
' Bul. Both buttons that change the table call Bul again afterwards, so the grid shows what is now
' stored. Saving replaces every STOK row with the grid's rows; loading the defaults adds fifteen
' fixed titles, either after clearing the list or only for titles it lacks.
Imports eyaz.eyazdll4
Public Class A_STOK_BUL
    Sub Bul()
        Dim Stn As String = ""
        Dim dttbl2 = New DataTable
        Stn = ""
        Stn = "SELECT a_modul, a_baslik, a_sira"
        Stn = Stn & " FROM tbl_arasira"
        Stn = Stn & " WHERE (a_modul = 'STOK')"
        Stn = Stn & " ORDER BY a_sira"
        ' The returned table is bound directly, so edits made in DG2 land in this same DataTable,
        ' which Button3 later reads back.
        dttbl2 = eyaz.eyazdll4.SQL_TABLO(Stn, "veri", False, True, False)
        DG2.DataSource = dttbl2
    End Sub

    Private Sub A_STOK_BUL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim izg As New Genel.IZGARA
        izg.Yeni("veri", 15L)
        izg.Kolon_Ekle("Modül", "a_modul", 50, "", "", 0, False)
        izg.Kolon_Ekle("Başlık", "a_baslik", 180, "", "", 0, False)
        izg.Kolon_Ekle("Sıra", "a_sira", 80, "", "", 0, True)
        izg.Yukle(DG2, False, "", False)

        Bul()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Dispose()
    End Sub


    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim Stn5 As String = ""
        Dim Stn As String = ""
        Dim dttbl2 = New DataTable
        Dim k As Int64 = 0
        ' The table bound by Bul, including any rows the user edited, added or removed in the
        ' grid.
        dttbl2 = DG2.DataSource

        ' Delete-then-reinsert makes the grid the whole list; the module is written as 'STOK' for
        ' every row, whatever a_modul shows.
        Stn = "Delete From tbl_arasira Where a_modul = 'STOK'"
        eyaz.eyazdll4.SQL_KOS(Stn, False)
        Stn5 = "INSERT INTO tbl_arasira (a_modul, a_baslik, a_sira) VALUES ('STOK', "
        For k = 0 To dttbl2.Rows.Count - 1
            Stn = ""
            ' Doubling quotes keeps the SQL literal intact, e.g. O'Neil becomes 'O''Neil'. The
            ' sira value is concatenated unquoted, as a number.
            Stn = Stn5 & "'" & Replace(eyaz.eyazdll4.NULA(dttbl2, k, "a_baslik"), "'", "''") & "', "
            Stn = Stn & " " & eyaz.eyazdll4.NULN(dttbl2, k, "a_sira") & " "
            Stn = Stn & " )"
            eyaz.eyazdll4.SQL_KOS(Stn, False)
        Next
        eyaz.eyazdll4.SORU("Bilgi", "Kayıt Tamamlandı", "T")
        Bul()
        TabControl1.Focus()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'Standart Ayarları Yükle
        Dim Stn As String = ""
        Dim Stn5 As String = ""
        ' With "Yenileri" checked nothing is deleted. The titles go in under 'STOK_YENI' first, so
        ' that those already listed are dropped and only the missing ones join the list.
        If RadioButton2.Checked = True Then
            'Girişleri Sil
            Stn = "Delete From tbl_arasira Where a_modul = 'STOK'"
            eyaz.eyazdll4.SQL_KOS(Stn, False)
        End If

        ' Each default row is staged under 'STOK_YENI' with its fixed order number, 1 to 15.
        Stn5 = "INSERT INTO tbl_arasira (a_modul, a_baslik, a_sira) VALUES ('STOK_YENI', "
        Stn = Stn5 & "'Adı', 1)"
        eyaz.eyazdll4.SQL_KOS(Stn, False)
        Stn = Stn5 & "'Kodu', 2)"
        eyaz.eyazdll4.SQL_KOS(Stn, False)
        Stn = Stn5 & "'Yazar', 3)"
        eyaz.eyazdll4.SQL_KOS(Stn, False)
        Stn = Stn5 & "'Yayın Evi', 4)"
        eyaz.eyazdll4.SQL_KOS(Stn, False)
        Stn = Stn5 & "'Alternatif Adı', 5)"
        eyaz.eyazdll4.SQL_KOS(Stn, False)
        Stn = Stn5 & "'Türü', 6)"
        eyaz.eyazdll4.SQL_KOS(Stn, False)
        Stn = Stn5 & "'Barkod', 7)"
        eyaz.eyazdll4.SQL_KOS(Stn, False)
        Stn = Stn5 & "'Özel Kod', 8)"
        eyaz.eyazdll4.SQL_KOS(Stn, False)
        Stn = Stn5 & "'Grup1', 9)"
        eyaz.eyazdll4.SQL_KOS(Stn, False)
        Stn = Stn5 & "'Grup2', 10)"
        eyaz.eyazdll4.SQL_KOS(Stn, False)
        Stn = Stn5 & "'Grup3', 11)"
        eyaz.eyazdll4.SQL_KOS(Stn, False)
        Stn = Stn5 & "'Grup4', 12)"
        eyaz.eyazdll4.SQL_KOS(Stn, False)
        Stn = Stn5 & "'Grup5', 13)"
        eyaz.eyazdll4.SQL_KOS(Stn, False)
        Stn = Stn5 & "'Grup6', 14)"
        eyaz.eyazdll4.SQL_KOS(Stn, False)
        Stn = Stn5 & "'Raf Yeri', 15)"
        eyaz.eyazdll4.SQL_KOS(Stn, False)
        ' For example, if 'Barkod' is already under STOK, its staged copy is deleted here; when
        ' the list was just cleared, nothing matches and all fifteen remain.
        eyaz.eyazdll4.SQL_KOS("DELETE FROM tbl_arasira WHERE a_modul = 'STOK_YENI' AND a_baslik IN (SELECT a_baslik FROM tbl_arasira WHERE a_modul = 'STOK')", False)
        ' Surviving staged titles join the list, keeping their default order numbers.
        eyaz.eyazdll4.SQL_KOS("UPDATE tbl_arasira SET a_modul = 'STOK' WHERE a_modul = 'STOK_YENI'", False)


        eyaz.eyazdll4.SORU("Bilgi", "Standart Ayarlar Yüklendi", "T")
        Bul()
        TabControl1.Focus()
    End Sub
End Class
