Imports eyaz.eyazdll4

Partial Public Class tahsilat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' For each row of DGV2, looks up a uagacmas record for the row's a_sid cari that is linked
    ''' through uagacsube to the branch whose code is SID and has a_otouret = 1. When one is found,
    ''' the row's a_mik quantity is passed to STOK_ISLE for the user's depot, and one uretimgc row
    ''' is inserted. Rows with no match are skipped.
    ''' </summary>
    Public Sub uretim_emri()
        Dim SORGU As String = ""

        Dim depoid As Int64 = 0
        Dim cariid As Int64
        Dim kasaid As Int64
        Dim bankaid As Int64
        Dim xgc As Int64

        Dim varkod As String
        Dim TUR As Int64 = 64

        Dim dt_1 As DataTable
        Dim dt_2 As DataTable

        cariid = 0
        kasaid = 0
        bankaid = 0

        xgc = 0


        Dim yerid As Int64 = 0

        Dim SAY As Integer = 0

        dt_1 = New DataTable
        dt_2 = New DataTable

        depoid = KUL.ID_DEPO
        TUR = 64

        ' Read once before the loop, so every uretimgc row inserted in one call carries the same
        ' a_gc value.
        varkod = Trim(VT_BILGI(KUL.tper & "maxid", "a_id", "a_gc", TUR))

        For i = 0 To DGV2.Rows.Count - 1

            SORGU = ""
            SORGU = "SELECT UM.a_cari_id, UM.a_id, UM.a_kod, USB.a_otouret"
            SORGU += " FROM "
            SORGU += " " & KUL.tper & "uagacmas AS UM INNER JOIN"
            SORGU += " " & KUL.tper & "uagacsube AS USB ON UM.a_tur = USB.a_tur AND UM.a_id = USB.a_id INNER JOIN"
            SORGU += " " & KUL.tfrm & "sube AS SU ON USB.a_subeid = SU.a_id"
            ' Val turns an empty or non-numeric a_sid into 0, which then matches a_cari_id = 0.
            ' Str puts a leading space before positive numbers, and Trim removes it so the value
            ' can be compared with the a_kod text.
            SORGU += " WHERE (UM.a_cari_id = " & Val(DGV2.Item("a_sid", i).Value) & ") AND (SU.a_kod = '" & Trim(Str(SID)) & "') AND (USB.a_otouret = 1)"

            dt_1 = SQL_TABLO(SORGU, "UA", False, False, False)

            If dt_1.Rows.Count <> 0 Then

                kasaid = 0
                bankaid = 0
                ' Only the first matching row is used. Its a_id, not a_cari_id, becomes cariid,
                ' which is then written as both a_cari_id and a_ref_id.
                cariid = NULN(dt_1, 0, "a_id")
                ' kasaid and bankaid are reset on each row so values from an earlier row do not
                ' reach this call or the insert below.
                STOK_ISLE(kasaid, bankaid, depoid, NULA(dt_1, 0, "a_kod"), Val(DGV2.Item("a_mik", i).Value))
                ' Fetched after STOK_ISLE runs. It is used as a_id and in both document numbers,
                ' so xgc 57 gives 'ÜRT-57' for a_islemno and a_belgeno.
                xgc = TSAY.MAX_FIS_URETGC(64, 1)

                SORGU = ""
                ' Built as INSERT … SELECT of literals. Dates pass through TTAR.TR2UK, a_mebla is
                ' the row quantity, a_yer is the fixed 'URETIM' and a_yerid stays 0.
                SORGU = "INSERT INTO " & KUL.tper & "uretimgc ( a_tur, a_id, a_gc, a_cari_id, a_kasa_id, a_banka_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_ack, a_mebla, a_yer, a_yerid, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime )"
                SORGU += " SELECT "
                SORGU += " " & TUR & " AS a_tur, "
                SORGU += " " & xgc & " AS a_id, "
                SORGU += " '" & varkod & "' AS a_gc, "
                SORGU += " " & cariid & " AS a_cari_id, "
                SORGU += " " & kasaid & " AS a_kasa_id, "
                SORGU += " " & bankaid & " AS a_banka_id, "
                SORGU += " '" & "ÜRT-" & xgc & "' AS a_islemno, "
                SORGU += " '" & "ÜRT-" & xgc & "' AS a_belgeno, "
                SORGU += "  " & cariid & "  AS a_ref_id, "
                SORGU += " '" & TTAR.TR2UK(TTAR.TARIH()) & "' AS a_tarih, "
                SORGU += " '' AS a_ack, "
                SORGU += " " & Val(DGV2.Item("a_mik", i).Value) & " AS a_mebla, "
                SORGU += " 'URETIM' AS a_yer, "
                SORGU += " " & yerid & " AS a_yerid, "
                SORGU += " '" & KUL.KOD & "' AS a_cuser, "
                SORGU += " '" & TTAR.TR2UK(DateTime.Now.ToShortDateString).ToString & "' AS a_cdate, "
                SORGU += " '" & DateTime.Now.ToShortTimeString & "' AS a_ctime, "
                SORGU += " '" & KUL.KOD & "' AS a_muser, "
                SORGU += " '" & TTAR.TR2UK(DateTime.Now.ToShortDateString).ToString & "' AS a_mdate, "
                SORGU += " '" & DateTime.Now.ToShortTimeString & "' AS a_mtime;"

                ' The result is not acted on, so a failed insert does not stop the loop or undo
                ' the STOK_ISLE call for that row.
                If SQL_KOS(SORGU, False) Then

                End If

            End If
        Next

    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' CheckedChanged fires on both the button losing and the button gaining the check, so work
    ''' runs only for the checked one. It enables the first field, clears and disables the second,
    ''' then reruns Button3_Click.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked = True Then
            TNsayi1.TextBox1.Enabled = True
            TNsayi2.TextBox1.Enabled = False
            TNsayi2.TextBox1.Text = ""
            Call Button3_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Mirror of RadioButton1: the second field becomes the active input and the first is cleared.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked = True Then
            TNsayi1.TextBox1.Enabled = False
            TNsayi1.TextBox1.Text = ""
            TNsayi2.TextBox1.Enabled = True
            Call Button3_Click(sender, e)
        End If
    End Sub

    Private Sub TNsayi1_xEYAZ_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TNsayi1.xEYAZ_GotFocus
        UserControl11.Visible = True
    End Sub

    Private Sub TNsayi1_xEYAZ_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TNsayi1.xEYAZ_KeyPress
        ' Values above 100 are capped at 100. Enter (character 13) is marked handled and triggers
        ' Button3_Click.
        If Val(TNsayi1.TextBox1.Text) > 100 Then TNsayi1.TextBox1.Text = 100
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            Call Button3_Click(sender, e)
        End If
    End Sub

    Private Sub TNsayi1_xEYAZ_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TNsayi1.xEYAZ_LostFocus
        ' Leaving the field repeats the cap, hides UserControl11 and recalculates through
        ' Button3_Click.
        If Val(TNsayi1.TextBox1.Text) > 100 Then TNsayi1.TextBox1.Text = 100
        UserControl11.Visible = False
        Call Button3_Click(sender, e)
    End Sub

    Private Sub TNsayi2_xEYAZ_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TNsayi2.xEYAZ_GotFocus
        UserControl11.Visible = True
    End Sub

    Private Sub TNsayi2_xEYAZ_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TNsayi2.xEYAZ_KeyPress
        ' Capped at the numeric value of Label1.Tag rather than 100. For example, Tag "250" with
        ' text "300" sets the text to "250".
        If Val(TNsayi2.TextBox1.Text) > Val(Label1.Tag) Then TNsayi2.TextBox1.Text = Label1.Tag
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            Call Button3_Click(sender, e)
        End If
    End Sub

    Private Sub TNsayi2_xEYAZ_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TNsayi2.xEYAZ_LostFocus
        ' Same cap as on key press, then UserControl11 is hidden and Button3_Click runs again.
        If Val(TNsayi2.TextBox1.Text) > Val(Label1.Tag) Then TNsayi2.TextBox1.Text = Label1.Tag
        UserControl11.Visible = False
        Call Button3_Click(sender, e)
    End Sub

    Private Sub TNsayi1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TNsayi1.Load

    End Sub

    Private Sub TNsayi2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TNsayi2.Load

    End Sub

    ''' <summary>
    ''' Toggles UserControl11, which the number fields also show on focus and hide on leaving.
    ''' </summary>
    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        If UserControl11.Visible = True Then
            UserControl11.Visible = False
        ElseIf UserControl11.Visible = False Then
            UserControl11.Visible = True
        End If
    End Sub

End Class
