' Backs a sales form that reads and writes database tables whose names all begin with KUL.tfrm.
' Menus and panels fill list boxes, and products are laid out four to a grid row, filtered by the
' three group list boxes. The lines stored under one a_mid value are shown and totalled, and
' closing that a_mid copies its lines to an archive table before the tahsilat dialog decides the
' outcome. Label6.Tag holds the branch id used both when filtering products and when closing.
' Stok_Getir does nothing until SW is True.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Net.Mail
Imports DevExpress.XtraEditors
Imports eyaz.eyazdll4
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils

Partial Public Class satisH
    Inherits System.Windows.Forms.Form

    Friend WithEvents PAN_ADI As System.Windows.Forms.Label
    Friend WithEvents PAN_KOD As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents ListBox6 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox8 As System.Windows.Forms.ListBox
    Friend WithEvents ButPan1 As TORREVIA.ButPan
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Keypad1 As TORREVIA.keypad
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    ''' <summary>
    ''' Public, and its Tag carries the branch id that Stok_Getir filters on and MASA_KAPA passes to
    ''' the dialog as SID.
    ''' </summary>
    Public WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents XGrid1 As eyaz.XGrid
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Tb_Porsiyon As System.Windows.Forms.TextBox
    Friend WithEvents Keypad2 As TORREVIA.keypad
    Friend WithEvents L_ANOTU As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents L_ANOSU As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label

    Public Sub Menu_Doldur()
        Dim SQL As String = ""
        Dim VERI As New DataTable
        Dim K As Int64 = 0
        SQL = ""
        SQL = "SELECT a_id, a_adi, a_sira"
        SQL += " FROM " & KUL.tfrm & "men_Menumas "
        SQL += " ORDER BY a_sira "
        VERI = SQL_TABLO(SQL, "Menu", False, False, False)
        ListBox5.Items.Clear()
        For K = 0 To VERI.Rows.Count - 1
            ' The name comes first, passed through Yasla with width 100, and the id follows after
            ' a space. Stok_Getir reads group names back by taking the first 100 characters of a
            ' list box's text.
            ListBox5.Items.Add(Yasla(NULA(VERI, K, "a_adi"), 100, "SOL") & " " & NULA(VERI, K, "a_id"))
        Next
    End Sub


    Public Sub Listele4()
        Dim SQL As String = ""
        Dim VERI As New DataTable
        Dim K As Int64 = 0
        SQL = ""
        SQL = "SELECT a_pid, a_adi"
        SQL += " FROM " & KUL.tfrm & "men_panmas"
        SQL += " ORDER BY a_adi"
        VERI = SQL_TABLO(SQL, "VERI", False, False, False)
        ListBox4.Items.Clear()
        For K = 0 To VERI.Rows.Count - 1
            ' Items are built the same way as in Menu_Doldur: the Yasla-formatted name, a space,
            ' then a_pid.
            ListBox4.Items.Add(Yasla(NULA(VERI, K, "a_adi"), 100, "SOL") & " " & NULA(VERI, K, "a_pid"))
        Next
    End Sub


    Public Sub Stok_Getir()
        Dim SQL As String = ""
        Dim VERI As New DataTable
        Dim VERI2 As New DataTable
        Dim K As Int64 = 0
        Dim YUKSEK As Int32 = 0
        Dim M1 As String = ""
        Dim M2 As String = ""
        Dim M3 As String = ""

        ' SW gates the whole refresh, so list-box changes made before it is set do not rebuild the
        ' grid.
        If SW = False Then Exit Sub

        M1 = Microsoft.VisualBasic.Trim(Mid(ListBox1.Text, 1, 100))
        M2 = Microsoft.VisualBasic.Trim(Mid(ListBox2.Text, 1, 100))
        M3 = Microsoft.VisualBasic.Trim(Mid(ListBox3.Text, 1, 100))

        SQL = "SELECT STK.a_id, STK.a_adi, STK.a_okod, STK.a_grup1, STK.a_grup2, STK.a_grup3"
        SQL += " FROM "
        SQL += " " & KUL.tfrm & "men_mutfak AS MUT INNER JOIN"
        SQL += " " & KUL.tfrm & "men_urunmutfak AS URMUT ON MUT.a_id = URMUT.a_mid INNER JOIN"
        SQL += " " & KUL.tfrm & "stok AS STK ON URMUT.a_sid = STK.a_id"
        ' Val turns a missing or non-numeric Tag into 0, so the query then matches only kitchens
        ' whose a_sube is 0.
        SQL += " WHERE (MUT.a_sube = " & Val(Label6.Tag) & ")"

        ' "Tümü" in a group list box leaves that group out of the filter. Any other value is
        ' quoted, with single quotes doubled, and must match exactly.
        If M1 <> "Tümü" Then
            SQL += " AND (STK.a_grup1 = '" & Replace(M1, "'", "''") & "') "
        End If
        If M2 <> "Tümü" Then
            SQL += " AND (STK.a_grup2 = '" & Replace(M2, "'", "''") & "') "
        End If
        If M3 <> "Tümü" Then
            SQL += " AND (STK.a_grup3 = '" & Replace(M3, "'", "''") & "') "
        End If

        SQL += " ORDER BY STK.a_okod"
        VERI = SQL_TABLO(SQL, "S", False, False, False)
        YUKSEK = VERI.Rows.Count
        YUKSEK = YUKSEK \ 3
        YUKSEK = YUKSEK + 1
        If YUKSEK = 0 Then Exit Sub
        ' Rows are removed from the last index down so that each RemoveAt leaves the earlier
        ' indexes unchanged.
        For K = DGV2.Rows.Count - 1 To 0 Step -1
            DGV2.Rows.RemoveAt(K)
        Next
        ' Each grid row holds four products, at K to K+3. For example, 10 products give K = 0, 4
        ' and 8, which makes three grid rows.
        For K = 0 To VERI.Rows.Count - 1 Step 4
            DGV2.Rows.Add(1)
            DGV2.Rows(DGV2.Rows.Count() - 1).Height = YUK
            ' Each slot has its own Try so that a failure skips only that slot. On the last grid
            ' row, K+1 to K+3 can lie past the final index: with 10 products, K = 8 makes K+2 = 10
            ' and K+3 = 11, beyond index 9.
            Try
                DGV2.Rows(DGV2.Rows.Count() - 1).Cells("a_sid1").Value = NULA(VERI, K, "a_id")
                DGV2.Rows(DGV2.Rows.Count() - 1).Cells("a_adi1").Value = NULA(VERI, K, "a_adi")
            Catch ex As Exception
            End Try
            Try
                DGV2.Rows(DGV2.Rows.Count() - 1).Cells("a_sid2").Value = NULA(VERI, K + 1, "a_id")
                DGV2.Rows(DGV2.Rows.Count() - 1).Cells("a_adi2").Value = NULA(VERI, K + 1, "a_adi")
            Catch ex As Exception
            End Try
            Try
                DGV2.Rows(DGV2.Rows.Count() - 1).Cells("a_sid3").Value = NULA(VERI, K + 2, "a_id")
                DGV2.Rows(DGV2.Rows.Count() - 1).Cells("a_adi3").Value = NULA(VERI, K + 2, "a_adi")
            Catch ex As Exception
            End Try
            Try
                DGV2.Rows(DGV2.Rows.Count() - 1).Cells("a_sid4").Value = NULA(VERI, K + 3, "a_id")
                DGV2.Rows(DGV2.Rows.Count() - 1).Cells("a_adi4").Value = NULA(VERI, K + 3, "a_adi")
            Catch ex As Exception
            End Try
        Next
        PAN_KOD.Text = "Ürün Grupları"
        ' The header shows the three current group selections joined by "/", taking up to 90
        ' characters of each.
        PAN_ADI.Text = Microsoft.VisualBasic.Trim(Mid(ListBox1.Text, 1, 90)) & "/" & Microsoft.VisualBasic.Trim(Mid(ListBox2.Text, 1, 90)) & "/" & Microsoft.VisualBasic.Trim(Mid(ListBox3.Text, 1, 90))
    End Sub


    Public Sub Masa_Adisyon(ByVal MasaNo As Int64, ByVal AdisyonNo As Int64)
        Dim SQL As String = ""
        Dim VERI As New DataTable
        Dim K As Int64 = 0

        SQL = ""
        SQL = "SELECT "
        SQL += " " & KUL.tfrm & "men_adisyon.a_mid,"
        SQL += " " & KUL.tfrm & "men_adisyon.a_sira,"
        SQL += " " & KUL.tfrm & "men_adisyon.a_sid, "
        SQL += " " & KUL.tfrm & "men_adisyon.a_yildiz,"
        SQL += " " & KUL.tfrm & "stok.a_adi, "
        SQL += " " & KUL.tfrm & "men_adisyon.a_adet, "
        SQL += " " & KUL.tfrm & "men_adisyon.a_porsiyon, "
        SQL += " " & KUL.tfrm & "men_adisyon.a_mik, "
        SQL += " " & KUL.tfrm & "men_adisyon.a_brf, "
        SQL += " " & KUL.tfrm & "men_adisyon.a_tut, "
        SQL += " " & KUL.tfrm & "men_adisyon.a_tarih, "
        SQL += " " & KUL.tfrm & "men_adisyon.a_saat, "
        SQL += " " & KUL.tfrm & "men_adisyon.a_userid, "
        SQL += " " & KUL.tfrm & "men_adisyon.a_not, "
        SQL += " tbl_user.a_adi AS padi"
        ' Inner joins mean a line appears only when its a_sid has a stok row and its a_userid has
        ' a tbl_user row.
        SQL += " FROM " & KUL.tfrm & "men_adisyon INNER JOIN"
        SQL += " " & KUL.tfrm & "stok ON " & KUL.tfrm & "men_adisyon.a_sid = " & KUL.tfrm & "stok.a_id INNER JOIN"
        SQL += " tbl_user ON " & KUL.tfrm & "men_adisyon.a_userid = tbl_user.a_id"
        SQL += " WHERE(" & KUL.tfrm & "men_adisyon.a_mid = " & MasaNo & ")"
        SQL += " AND (" & KUL.tfrm & "men_adisyon.a_master_id = " & AdisyonNo & ")"
        ' a_sira descending puts the newest line at the top of XGrid1.
        SQL += " ORDER BY " & KUL.tfrm & "men_adisyon.a_sira DESC"
        VERI = SQL_TABLO(SQL, "VERI", False, False, False)
        XGrid1.DataSource = VERI

        Label15.Text = "0"
        For K = 0 To VERI.Rows.Count - 1
            ' The running sum is kept as plain text in Label15 and re-read with Val on each pass.
            ' Formatting waits until after the loop so that no thousands separator enters the text
            ' mid-sum.
            Label15.Text = Val(Label15.Text) + NULD(VERI, K, "a_tut")
        Next
        ' A total of 12.5 + 30 gives 42.5, shown as "42.50".
        Label15.Text = Format(Val(Label15.Text), "##,###.#0")
    End Sub


    Public Function MASA_KAPA(ByVal M_ID As Int64, ByVal FIS_NO As Int64) As Boolean
        MASA_KAPA = False

        Dim ONAY As New tahsilat
        Dim SQL As String = ""
        Dim VERI As New DataTable
        Dim NS As Int64 = 0
        ONAY.FIS_NO = FIS_NO

        SQL = ""
        SQL += " SELECT a_mid, a_sira, a_sid, a_mik, a_brf, a_tut, a_tarih, a_saat, a_userid, a_not"
        SQL += " FROM " & KUL.tfrm & "men_adisyon"
        SQL += " WHERE(a_mid = " & M_ID & ")"
        VERI = SQL_TABLO(SQL, "T", False, False, False)
        ' With no lines for M_ID, nothing is written, no dialog opens, and the function returns
        ' False.
        If VERI.Rows.Count > 0 Then
            SQL = ""
            SQL = "SELECT MAX(a_adid) AS ads"
            SQL += " FROM " & KUL.tfrm & "men_adskapat"
            VERI = SQL_TABLO(SQL, "T", False, False, False)
            If VERI.Rows.Count > 0 Then
                NS = NULN(VERI, 0, "ads")
                ' The new close number is MAX(a_adid) + 1, so a maximum of 41 gives 42. When the
                ' maximum reads as 0, for example on an empty table, the number is 1.
                If NS = 0 Then
                    NS = 1
                Else : NS = NS + 1
                End If
            End If

            ONAY.MAID = M_ID
            ONAY.ADID = NS
            ' An empty or zero Label2.Tag is replaced with "1" before it is passed to the dialog
            ' as CID.
            If Val(Label2.Tag) = 0 Then Label2.Tag = "1"
            ONAY.CID = Label2.Tag
            ONAY.Label5.Text = Label2.Text
            ONAY.SID = Val(Label6.Tag)

            SQL = ""
            ' Earlier copies for this M_ID are deleted first, so closing the same M_ID again does
            ' not duplicate its lines in men_adisyong.
            SQL = "DELETE "
            SQL += " FROM " & KUL.tfrm & "men_adisyong"
            SQL += " WHERE(a_mid = " & M_ID & ")"
            SQL_KOS(SQL, False)

            SQL = ""
            SQL = "INSERT INTO " & KUL.tfrm & "men_adisyong"
            SQL += " ("
            SQL += " a_mid, a_sira, a_sid, a_mik, a_brf, a_tut, a_tarih, a_saat, a_userid, a_not, "
            SQL += " a_cid, a_subeid, a_mutfakid, "
            SQL += " a_mtarih, a_msaat, a_muserid,"
            SQL += " a_ttarih, a_tsaat, a_tuserid,"
            SQL += " a_starih, a_ssaat, a_suserid,"
            SQL += " a_ktarih, a_ksaat, a_kuserid,"
            SQL += " a_durum, a_yer"
            SQL += " )"
            SQL += " SELECT a_mid, a_sira, a_sid, a_mik, a_brf, a_tut, a_tarih, a_saat, a_userid, a_not, "
            SQL += " a_cid, a_subeid, a_mutfakid, "
            SQL += " a_mtarih, a_msaat, a_muserid,"
            SQL += " a_ttarih, a_tsaat, a_tuserid,"
            SQL += " a_starih, a_ssaat, a_suserid,"
            SQL += " a_ktarih, a_ksaat, a_kuserid,"
            SQL += " a_durum, a_yer"
            SQL += " FROM " & KUL.tfrm & "men_adisyon"
            ' This copy filters only on a_mid, so every line stored under M_ID is archived,
            ' whatever its a_master_id.
            SQL += " WHERE(a_mid = " & M_ID & ")"
            SQL_KOS(SQL, False)


            SQL = ""
            SQL = "INSERT INTO " & KUL.tfrm & "men_adskapat"
            SQL += " (a_adid, a_adsira)"
            ' The close number is written with a_adsira 0 before the dialog opens, so it stays
            ' taken whatever the dialog returns.
            SQL += " VALUES(" & NS & ", 0)"
            SQL_KOS(SQL, False)

            ONAY.ShowDialog()
            ' The result comes from the dialog's SONUC after it closes. The dialog is disposed
            ' only after that value has been read.
            MASA_KAPA = ONAY.SONUC
            ONAY.Dispose()
            TabControl2.SelectedIndex = 0
        End If
    End Function


    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        ' TX picks the box to step. Only Tb_Porsiyon steps the portion; before either box has had
        ' the focus, TX is Nothing and the count is stepped.
        If TX IsNot Tb_Porsiyon Then
            Tb_Adet.Text = Val(Tb_Adet.Text) + 1
        Else
            Tb_Porsiyon.Text = Val(Tb_Porsiyon.Text) + 0.5
        End If
    End Sub


    Private Sub PictureBox2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox2.MouseDown
        If TX IsNot Tb_Porsiyon Then
            ' The count never goes below 1: 2 becomes 1, and 1 stays 1.
            If Val(Tb_Adet.Text) > 1 Then Tb_Adet.Text = Val(Tb_Adet.Text) - 1
        Else
            ' The portion steps by 0.5 and never goes below 0.5: 1.0 becomes 0.5, and 0.5 stays
            ' 0.5.
            If Val(Tb_Porsiyon.Text) > 0.5 Then Tb_Porsiyon.Text = Val(Tb_Porsiyon.Text) - 0.5
        End If
    End Sub


    Private Sub satisH_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
    End Sub

End Class
