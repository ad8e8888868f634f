' Handles moving a table's order lines between the open list (men_adisyong, keyed by MAID and
' a_sira) and the closed list (men_adskapat, keyed by ADID and a_adsira), and back again. A move
' can split a line by the quantity in TextBox1. DGV1 shows open lines and DGV2 shows closed ones.
' In both grids a row's a_sec cell holds -1 when selected and 0 when not, and the move buttons act
' only on -1 rows. After each move, both grids are reloaded through adisyon_yukle and
' odenecek_yukle with the bill label "ADID - ADBOL". The file also fills the bank combos, switches
' the customer, and computes the customer's point balance and the points earned on closed lines.
Imports eyaz.eyazdll4
Partial Public Class tahsilat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills ComboBox1 with bank names and ComboBox3 with bank ids in the same order, so the same
    ''' index points to the same bank in both. Both lists are cleared first, so calling this again
    ''' does not duplicate entries.
    ''' </summary>
    Sub banka_doldur()
        Dim TABLO As New DataTable
        Dim I As Integer = 0
        Dim YZS As String = ""
        YZS = ""
        YZS = "SELECT a_id, a_adi"
        YZS += " FROM " & KUL.tfrm & "banka"
        YZS += " ORDER BY a_id"
        TABLO = SQL_TABLO(YZS, "T", False, False, False)

        ComboBox1.Items.Clear()
        ComboBox3.Items.Clear()

        If TABLO.Rows.Count > 0 Then
            For I = 0 To TABLO.Rows.Count - 1
                ComboBox1.Items.Add(NULA(TABLO, I, "a_adi"))
                ComboBox3.Items.Add(NULN(TABLO, I, "a_id"))
            Next
        End If

        ' Selects the first bank when at least one bank row exists.
        If ComboBox1.Items.Count > 0 Then ComboBox1.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Hides the form instead of closing it, so the instance and its current state stay in memory.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Me.Visible = False
    End Sub

    ''' <summary>
    ''' Toggles the row's a_sec flag between -1 (selected) and 0 only when column 0 or column 4 is
    ''' clicked. Header clicks (RowIndex -1) are ignored, and any a_sec value other than -1 or 0 is
    ''' left unchanged.
    ''' </summary>
    Private Sub DGV1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellClick
        If e.RowIndex < 0 OrElse DGV1.CurrentCell Is Nothing Then Exit Sub
        If DGV1.CurrentCell.ColumnIndex = 4 Or DGV1.CurrentCell.ColumnIndex = 0 Then
            If DGV1.Item("a_sec", DGV1.CurrentCell.RowIndex).Value = -1 Then
                DGV1.Item("a_sec", DGV1.CurrentCell.RowIndex).Value = 0
            ElseIf DGV1.Item("a_sec", DGV1.CurrentCell.RowIndex).Value = 0 Then
                DGV1.Item("a_sec", DGV1.CurrentCell.RowIndex).Value = -1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Marks every DGV1 row as selected by setting a_sec to -1, the value Button1 checks for.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim I As Integer = 0
        For I = 0 To DGV1.RowCount - 1
            DGV1.Item("a_sec", I).Selected = True
            DGV1.Item("a_sec", I).Value = -1
        Next
    End Sub

    ''' <summary>
    ''' Clears the selection on every DGV1 row by setting a_sec to 0.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Dim I As Integer = 0
        For I = 0 To DGV1.RowCount - 1
            DGV1.Item("a_sec", I).Selected = False
            DGV1.Item("a_sec", I).Value = 0
        Next
    End Sub

    ''' <summary>
    ''' Raises the quantity in TextBox1 by one; Val reads non-numeric text as 0, so such text
    ''' becomes 1.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        TextBox1.Text = Val(TextBox1.Text) + 1
    End Sub

    ''' <summary>
    ''' Lowers the quantity by one but never below 1.
    ''' </summary>
    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        If Val(TextBox1.Text) > 1 Then
            TextBox1.Text = Val(TextBox1.Text) - 1
        End If
    End Sub

    ''' <summary>
    ''' Moves each selected DGV1 line into men_adskapat as a closed row, then removes or reduces it
    ''' in men_adisyong. When every row is selected (KOMPLE), full quantities move; otherwise the
    ''' single TextBox1 quantity applies to each selected row.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim YZS As String = ""
        Dim TABLO As New DataTable
        Dim I As Integer = 0
        Dim SIRA As Integer = 0
        Dim MIK2 As Double = 0
        Dim BOL As Boolean = False
        Dim MIK4 As Double = 0
        Dim KOMPLE As Boolean = True

        ' KOMPLE stays True only if no row has a_sec = 0; a single unselected row puts every move
        ' into partial mode.
        For I = 0 To DGV1.RowCount - 1
            If DGV1.Item("a_sec", I).Value = 0 Then KOMPLE = False
        Next

        For I = 0 To DGV1.RowCount - 1
            If DGV1.Item("a_sec", I).Value = -1 Then
                YZS = ""
                ' The next a_adsira for this bill is the maximum plus one, or 1 when the maximum
                ' comes back as 0; for example, existing 1 to 3 gives 4. It is recomputed per row,
                ' so each inserted row gets its own number.
                YZS = "Select MAX(a_adsira) AS sira"
                YZS += " FROM " & KUL.tfrm & "men_adskapat"
                YZS += " WHERE(a_adid = " & ADID & ")"
                TABLO = SQL_TABLO(YZS, "T", False, False, False)
                If TABLO.Rows.Count > 0 Then
                    ADSIRA = NULN(TABLO, 0, "sira")
                    If ADSIRA = 0 Then
                        ADSIRA = 1
                    Else
                        ADSIRA = ADSIRA + 1
                    End If
                End If

                SIRA = DGV1.Item("a_sira", I).Value
                MIK2 = DGV1.Item("a_mik", I).Value

                ' In partial mode, a typed quantity above the line's quantity takes DGV1 column
                ' 5's value instead, while a smaller one splits the line. Example: line quantity 5
                ' and typed 2 give MIK2 = 2 moved and MIK4 = 3 kept.
                If KOMPLE = False Then
                    If Val(TextBox1.Text) <> MIK2 Then
                        If Val(TextBox1.Text) > MIK2 Then
                            MIK2 = DGV1(5, I).Value
                        Else
                            BOL = True
                            MIK4 = MIK2 - Val(TextBox1.Text)
                            MIK2 = Val(TextBox1.Text)
                        End If
                    End If
                End If

                YZS = ""
                YZS = "INSERT INTO " & KUL.tfrm & "men_adskapat"
                YZS += " (a_adid, a_adsira, a_adno, a_cid, a_mid, a_sira, a_sid, a_mik, a_brf, a_tut, a_tarih, a_saat, a_userid, a_not, "
                YZS += " a_subeid, a_mutfakid, "
                YZS += " a_mtarih, a_msaat, a_muserid,"
                YZS += " a_ttarih, a_tsaat, a_tuserid,"
                YZS += " a_starih, a_ssaat, a_suserid,"
                YZS += " a_ktarih, a_ksaat, a_kuserid,"
                YZS += " a_durum, a_yer"
                YZS += " )"
                ' Copies the open line's columns but overrides the bill id, the sequence, the bill
                ' label "ADID - ADBOL" and the customer CID. It also sets the moved quantity, a
                ' total of unit price a_brf times that quantity, the current closing date, time
                ' and user, and status '4-Kapanan'.
                YZS += " SELECT " & ADID & " AS adid, " & ADSIRA & " AS adsira, '" & ADID & " - " & ADBOL & "' AS adno, " & CID & " AS cid, a_mid, a_sira AS sira, a_sid, " & MIK2 & " AS MIK, a_brf, a_brf * " & MIK2 & " AS TUT, a_tarih, a_saat, a_userid, a_not, "
                YZS += " a_subeid, a_mutfakid, "
                YZS += " a_mtarih, a_msaat, a_muserid,"
                YZS += " a_ttarih, a_tsaat, a_tuserid,"
                YZS += " a_starih, a_ssaat, a_suserid,"
                YZS += " '" & TTAR.TR2UK(TTAR.TARIH()) & "' As a_ktarih, '" & TTAR.TR2UK(TTAR.TARIH()) & " " & TTAR.SAT & "' As a_ksaat, " & Val(KUL.KOD) & " As a_kuserid,"
                YZS += " '4-Kapanan' As a_durum, a_yer"
                YZS += " FROM " & KUL.tfrm & "men_adisyong"
                YZS += " WHERE(a_mid = " & MAID & ") AND (a_sira = " & SIRA & ")"
                ' The open line changes only after the insert succeeds. A split leaves the
                ' remainder MIK4 on the open line and resets BOL and MIK4 for the next row;
                ' otherwise the open line is deleted.
                If SQL_KOS(YZS) Then
                    If BOL = True Then
                        YZS = ""
                        YZS = "Update " & KUL.tfrm & "men_adisyong"
                        YZS += " SET a_mik = " & MIK4 & ", a_tut = a_brf * " & MIK4 & ""
                        YZS += " WHERE (a_mid = " & MAID & ") AND (a_sira = " & SIRA & ")"
                        SQL_KOS(YZS)
                        BOL = False
                        MIK4 = 0
                    Else
                        YZS = ""
                        YZS = "DELETE FROM " & KUL.tfrm & "men_adisyong"
                        YZS += " WHERE(a_mid = " & MAID & ") AND (a_sira = " & SIRA & ")"
                        SQL_KOS(YZS)
                    End If
                End If
            End If
        Next
        ' Resets the quantity to 1 and reloads both grids so they show the moved rows.
        TextBox1.Text = 1
        adisyon_yukle()
        odenecek_yukle(ADID & " - " & ADBOL)
    End Sub


    ''' <summary>
    ''' Marks every DGV2 row as selected by setting a_sec to -1.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Dim I As Integer = 0
        For I = 0 To DGV2.RowCount - 1
            DGV2.Item("a_sec", I).Selected = True
            DGV2.Item("a_sec", I).Value = -1
        Next
    End Sub

    ''' <summary>
    ''' Clears the selection on every DGV2 row by setting a_sec to 0.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Dim I As Integer = 0
        For I = 0 To DGV2.RowCount - 1
            DGV2.Item("a_sec", I).Selected = False
            DGV2.Item("a_sec", I).Value = 0
        Next
    End Sub

    ''' <summary>
    ''' Same toggle as on DGV1, but triggered by column 0 or column 7.
    ''' </summary>
    Private Sub DGV2_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV2.CellClick
        If e.RowIndex < 0 OrElse DGV2.CurrentCell Is Nothing Then Exit Sub
        If DGV2.CurrentCell.ColumnIndex = 7 Or DGV2.CurrentCell.ColumnIndex = 0 Then
            If DGV2.Item("a_sec", DGV2.CurrentCell.RowIndex).Value = -1 Then
                DGV2.Item("a_sec", DGV2.CurrentCell.RowIndex).Value = 0
            ElseIf DGV2.Item("a_sec", DGV2.CurrentCell.RowIndex).Value = 0 Then
                DGV2.Item("a_sec", DGV2.CurrentCell.RowIndex).Value = -1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns each selected DGV2 row to the open list. SIRA is the closed row's a_adsira and SIRA2
    ''' is the open-line a_sira it came from.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim YZS As String = ""
        Dim TABLO As New DataTable
        Dim I As Integer = 0
        Dim SIRA As Long = 0
        Dim SIRA2 As Long = 0
        Dim MIK2 As Double = 0
        Dim MIK4 As Double = 0
        Dim SID As Double = 0
        For I = 0 To DGV2.RowCount - 1
            If DGV2.Item("a_sec", I).Value = -1 Then
                SIRA = DGV2.Item("a_adsira", I).Value
                SIRA2 = DGV2.Item("a_sira", I).Value
                MIK2 = DGV2.Item("a_mik", I).Value

                YZS = ""
                YZS = "SELECT a_mid, a_sira, a_mik, a_brf"
                YZS += " FROM " & KUL.tfrm & "men_adisyong"
                YZS += " WHERE (a_mid = " & MAID & ") AND (a_sira = " & SIRA2 & ")"
                TABLO = SQL_TABLO(YZS, "T", False, False, False)
                ' If the open line still exists (left by a split), the quantities are merged. For
                ' example, open 3 plus returned 2 at price 10 gives a_mik 5 and a_tut 50. The
                ' closed row is deleted only if the update succeeds.
                If TABLO.Rows.Count > 0 Then
                    MIK4 = NULD(TABLO, 0, "a_mik")
                    SID = NULD(TABLO, 0, "a_brf")

                    YZS = ""
                    YZS = "Update " & KUL.tfrm & "men_adisyong"
                    YZS += " SET a_mik = " & MIK4 + MIK2 & ", a_tut = " & (MIK2 + MIK4) * SID & ""
                    YZS += " WHERE (a_mid = " & MAID & ") AND (a_sira = " & SIRA2 & ")"
                    If SQL_KOS(YZS) Then
                        YZS = ""
                        YZS = "DELETE FROM " & KUL.tfrm & "men_adskapat"
                        YZS += " WHERE(a_adid = " & ADID & ") AND (a_adsira = " & SIRA & ")"
                        SQL_KOS(YZS)
                    End If
                Else
                    ' Otherwise the closed row is copied back into men_adisyong under its original
                    ' a_sira, with the other listed columns taken as stored in men_adskapat. It is
                    ' then deleted only if the insert succeeds.
                    YZS = ""
                    YZS = "INSERT INTO " & KUL.tfrm & "men_adisyong"
                    YZS += " (a_mid, a_sira, a_sid, a_mik, a_brf, a_tut, a_tarih, a_saat, a_userid, a_not, "
                    YZS += " a_cid, a_subeid, a_mutfakid, "
                    YZS += " a_mtarih, a_msaat, a_muserid,"
                    YZS += " a_ttarih, a_tsaat, a_tuserid,"
                    YZS += " a_starih, a_ssaat, a_suserid,"
                    YZS += " a_ktarih, a_ksaat, a_kuserid,"
                    YZS += " a_durum, a_yer"
                    YZS += " )"
                    YZS += " SELECT a_mid, " & SIRA2 & " AS sira, a_sid, a_mik, a_brf, a_tut, a_tarih, a_saat, a_userid, a_not, "
                    YZS += " a_cid, a_subeid, a_mutfakid, "
                    YZS += " a_mtarih, a_msaat, a_muserid,"
                    YZS += " a_ttarih, a_tsaat, a_tuserid,"
                    YZS += " a_starih, a_ssaat, a_suserid,"
                    YZS += " a_ktarih, a_ksaat, a_kuserid,"
                    YZS += " a_durum, a_yer"
                    YZS += " FROM " & KUL.tfrm & "men_adskapat"
                    YZS += " WHERE(a_adid = " & ADID & ") AND (a_adsira = " & SIRA & ")"
                    If SQL_KOS(YZS) Then
                        YZS = ""
                        YZS = "DELETE FROM " & KUL.tfrm & "men_adskapat"
                        YZS += " WHERE(a_adid = " & ADID & ") AND (a_adsira = " & SIRA & ")"
                        SQL_KOS(YZS)
                    End If
                End If

            End If
        Next
        adisyon_yukle()
        odenecek_yukle(ADID & " - " & ADBOL)
    End Sub

    ''' <summary>
    ''' Works only while Button2's caption is not "Aç". It opens the musteri dialog modally, and a
    ''' nonzero Label1.Tag there means a customer was picked. That customer's id goes to CID, the
    ''' name to Label5 and the cari a_iskoran value to TNsayi1, and then Button3's click handler
    ''' runs. The dialog is disposed in every case.
    ''' </summary>
    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        Dim YZS As String = ""
        If Not Button2.Text = "Aç" Then
            Dim MUS As New musteri
            MUS.ShowDialog()
            If Not Val(MUS.Label1.Tag) = 0 Then
                Label5.Text = MUS.Label1.Text
                CID = MUS.Label1.Tag
                TNsayi1.TextBox1.Text = Val(VT_BILGI(KUL.tfrm & "cari", "a_id", "a_iskoran", CID))
                Button3.PerformClick()
            End If
            MUS.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' After confirmation, sets the customer to cari id 1. It writes that id to both the table
    ''' record (men_masa) and its order header rows (men_adisyon) so the two stay in step.
    ''' </summary>
    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click
        Dim YZS As String = ""
        If MKUTU("Cari Hesap Perakende Yapılsın mı?", "HE", "Bilgi") = XL_Hayir Then Exit Sub
        Label5.Text = VT_BILGI(KUL.tfrm & "cari", "a_id", "a_adi", 1)
        Label5.Tag = 1
        CID = 1

        YZS = ""
        YZS = "Update " & KUL.tfrm & "men_masa"
        YZS += " SET "
        YZS += " a_cariid  = " & Val(Label5.Tag) & " "
        YZS += " WHERE(a_id = " & MAID & ")"
        SQL_KOS(YZS)

        YZS = ""
        YZS = "Update " & KUL.tfrm & "men_adisyon"
        YZS += " SET "
        YZS += " a_cid  = " & Val(Label5.Tag) & " "
        YZS += " WHERE(a_mid = " & MAID & ")"
        SQL_KOS(YZS)
    End Sub


    ''' <summary>
    ''' Shows the point balance for customer CID in Label60: the sum of a_kpuan for a_tip 1 minus
    ''' the sums of a_hpuan for a_tip 2 and a_kpuan for a_tip 3. Example: 100, 30 and 20 give 50.
    ''' Each SUM query returns one row, so the Else branches only cover an empty result.
    ''' </summary>
    Sub PUAN_BUL(ByVal CID As Long)
        Dim YZS As String = ""
        Dim KPUAN As Double = 0
        Dim HPUAN As Double = 0
        Dim KPUAN2 As Double = 0
        Dim TABLO As New DataTable
        YZS = ""
        YZS += " SELECT SUM(a_kpuan) AS kpuan"
        YZS += " FROM " & KUL.tfrm & "puancari"
        YZS += " WHERE (a_cid = " & CID & ") AND (a_tip = 1)"
        TABLO = SQL_TABLO(YZS, "T", False, False, False)
        If TABLO.Rows.Count > 0 Then
            KPUAN = NULD(TABLO, 0, "kpuan")
        Else
            KPUAN = 0
        End If

        YZS = ""
        YZS += " SELECT SUM(a_hpuan) AS hpuan"
        YZS += " FROM " & KUL.tfrm & "puancari"
        YZS += " WHERE (a_cid = " & CID & ") AND (a_tip = 2)"
        TABLO = SQL_TABLO(YZS, "T", False, False, False)
        If TABLO.Rows.Count > 0 Then
            HPUAN = NULD(TABLO, 0, "hpuan")
        Else
            HPUAN = 0
        End If

        YZS = ""
        YZS += " SELECT SUM(a_kpuan) AS kpuan"
        YZS += " FROM " & KUL.tfrm & "puancari"
        YZS += " WHERE (a_cid = " & CID & ") AND (a_tip = 3)"
        TABLO = SQL_TABLO(YZS, "T", False, False, False)

        If TABLO.Rows.Count > 0 Then
            KPUAN2 = NULD(TABLO, 0, "kpuan")
        Else
            KPUAN2 = 0
        End If


        Label60.Text = KPUAN - (HPUAN + KPUAN2)
    End Sub


    ''' <summary>
    ''' Recomputes the points earned on the DGV2 lines into KPUAN, which is reset to 0 first so
    ''' repeated calls do not pile up.
    ''' </summary>
    Sub PUAN_DUZELT(ByVal FTIP As String)
        Dim YZS As String = ""
        Dim TABLO As New DataTable
        Dim PUAN As Double = 0
        Dim KUR As Double = 0
        Dim SONUC As Double = 0
        Dim I As Integer = 0
        Dim CMB As New ComboBox

        KPUAN = 0

        For I = 0 To DGV2.Rows.Count - 1
            YZS = ""
            YZS = "SELECT a_odetur, a_stokid, a_puan"
            YZS += " FROM " & KUL.tfrm & "puan"
            ' The rate is looked up by FTIP, stock id a_sid and payment type. The payment type is
            ' 0 when FTIP is "Açık" and otherwise the number in ComboBox2. Quotes in FTIP are
            ' doubled for the SQL literal.
            If FTIP = "Açık" Then
                YZS += " WHERE (a_fattip = '" & Replace(FTIP, "'", "''") & "') AND (a_odetur = 0) AND (a_stokid = " & Val(DGV2.Item("a_sid", I).Value) & ")"
            Else
                YZS += " WHERE (a_fattip = '" & Replace(FTIP, "'", "''") & "') AND (a_odetur = " & Val(ComboBox2.Text) & ") AND (a_stokid = " & Val(DGV2.Item("a_sid", I).Value) & ")"

            End If
            TABLO = SQL_TABLO(YZS, "T", False, False, False)

            If TABLO.Rows.Count > 0 Then
                PUAN = NULD(TABLO, 0, "a_puan")
            Else
                PUAN = 0
            End If

            ' A found rate is a percentage of the row total: a_tut 200 at rate 5 adds 10 points. A
            ' missing or zero rate adds nothing.
            If PUAN = 0 Then
                KUR = 0
            Else
                KUR = (Val(DGV2.Item("a_tut", I).Value) * PUAN) / 100
                KPUAN += KUR
            End If
        Next

        ' Label59 shows the points just earned, Label58 the Label60 balance plus those points, and
        ' Label57 that sum times PYTL and PPUAN. Label values pass through V_SIL before Val.
        Label62.Text = "Şimdi Kazanılan"
        Label59.Text = KPUAN
        Label58.Text = Val(V_SIL(Label60.Text)) + Val(V_SIL(Label59.Text))
        Label57.Text = (Val(V_SIL(Label58.Text)) * PYTL) * PPUAN

    End Sub

End Class
