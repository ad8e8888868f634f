' Handles the touch-screen edits to an order line on the satisH form and the on-screen keypad for
' its quantity and portion boxes. Clicking a grid row opens an Islem dialog, and its SON result
' picks one of three actions: cancel the line fully or in part, change its quantity, or edit its
' note. Each action writes to the men_adisyon table, and cancellations are also logged in
' men_silinen. Every action that is confirmed and saved ends by calling Masa_Adisyon, which
' reloads the table's order. The focus and mouse handlers record in TX which of the two text boxes
' the user last entered.
Imports eyaz.eyazdll4
Imports System.Data.SqlClient

Partial Public Class satisH
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so that the Handles clauses on the Tb_Adet handlers below can attach to
    ''' it.
    ''' </summary>
    Friend WithEvents Tb_Adet As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label

    ''' <summary>
    ''' Holds the last of Tb_Adet or Tb_Porsiyon to get focus. Only the GotFocus handlers set it.
    ''' </summary>
    Private TX As TextBox

#Region "GRID"


    ''' <summary>
    ''' Runs on a row click and shows a chain of modal dialogs. Islem's SON value picks the branch,
    ''' and each branch saves only when its own dialog returns "ONAY" or closes normally. Rows are
    ''' keyed by a_mid plus a_sira in every UPDATE and DELETE.
    ''' </summary>
    Private Sub XGrid1_XGrid_RowCellClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles XGrid1.XGrid_RowCellClick

        Dim DURUM_ As Boolean
        Dim USER_ID_ As Integer
        Dim IPTAL_ID_ As Integer

        Dim DT As New DataTable
        Dim SQL As String = ""
        Dim ORETIM_ As Integer = 0
        Dim SID As Long = 0
        Dim URUN As String = ""
        Dim MIK As Double = 0
        Dim SILINECEK_MIK As Double = 0
        Dim BRF As Double = 0
        Dim MID_ As Long
        Dim SIRA_ As Long
        Dim NOT_ As String = ""
        Dim GNO As Long = 0
        Dim SABIT_MASA_ADISYON_NO As Integer = 0

        Dim ADET_ As Double
        Dim PORSIYON_ As Double


        ' If reading the current row index fails, the handler returns before any dialog opens.
        Try
            ORETIM_ = XGrid1.CurrentCell.RowIndex
        Catch ex As Exception
            Exit Sub
        End Try

        ' A failure reading any of these columns also returns early, so no partial values reach
        ' the dialogs.
        Try
            SID = NULN(XGrid1, ORETIM_, "a_sid")
            URUN = NULA(XGrid1, ORETIM_, "a_adi")
            MIK = NULD(XGrid1, ORETIM_, "a_mik")
            SILINECEK_MIK = NULD(XGrid1, ORETIM_, "a_mik")
            BRF = NULD(XGrid1, ORETIM_, "a_brf")
            MID_ = NULN(XGrid1, ORETIM_, "a_mid")
            SIRA_ = NULN(XGrid1, ORETIM_, "a_sira")
            NOT_ = NULA(XGrid1, ORETIM_, "a_not")
            ADET_ = NULD(XGrid1, ORETIM_, "a_adet")
            PORSIYON_ = NULD(XGrid1, ORETIM_, "a_porsiyon")
        Catch ex As Exception
            Exit Sub
        End Try

        If ADET_ <= 0 Then ADET_ = 1
        ' Zero or negative portion values become 1, so the later a_adet = quantity / PORSIYON_
        ' never divides by zero.
        If PORSIYON_ <= 0 Then PORSIYON_ = 1

        Dim SON As String
        Dim F As New Islem
        F.SON = ""
        F.Label5.Text = URUN
        F.Label6.Text = CStr(MIK) & " / " & CStr(BRF)
        F.Label7.Text = NOT_
        ' A row whose a_yildiz is "*" enables all four Islem buttons. Other rows depend on the
        ' current user's rights.
        If NULA(XGrid1, ORETIM_, "a_yildiz") = "*" Then
            F.Button1.Enabled = True
            F.Button2.Enabled = True
            F.Button3.Enabled = True
            F.Button4.Enabled = True
        Else
            ' Reads the logged-in user's a_iptal flag. Button1 stays disabled only when it is
            ' exactly "Hayır", and Buttons 2 and 3 are always off for these rows.
            SQL = "SELECT a_userid, a_iptal"
            SQL += " FROM " & KUL.tfrm & "men_yetki_user"
            SQL += " WHERE(a_userid = " & Val(KUL.KOD) & ")"
            DT = SQL_TABLO(SQL, "T", False, False, False)

            If NULA(DT, 0, "a_iptal") = "Hayır" Then
                F.Button1.Enabled = False
            Else
                F.Button1.Enabled = True
            End If
            F.Button2.Enabled = False
            F.Button3.Enabled = False
            F.Button4.Enabled = True
        End If
        F.ShowDialog()
        SON = F.SON

        If SON = "SİL" Then
            ' Rows without the "*" mark go through quantity entry, a cancel reason and logging.
            ' Starred rows take the Else branch.
            If NULA(XGrid1, ORETIM_, "a_yildiz") <> "*" Then
                Dim F_ As New Miktar
                F_.TextBox1.Text = MIK
                F_.Text = "Ürün Miktarını Sil."

                F_.ShowDialog()
                ' The entered amount is read before the ONAY check, but it is only used when the
                ' user confirms.
                SILINECEK_MIK = Val(F_.TextBox1.Text)
                If F_.SON = "ONAY" Then
                    ' Asking to remove more than the line holds ends the handler with nothing
                    ' written. For example, removing 4 from a line of 3 is rejected.
                    If SILINECEK_MIK > MIK Then
                        MKUTU("Silinmek istenilen miktar varolandan büyük olamaz.", "T", "Uyarı")
                        Exit Sub
                    End If

                    Dim F__ As New Urun_Iptal
                    F__.ShowDialog()
                    ' Urun_Iptal returns whether the cancel was approved, plus the user and reason
                    ' ids stored as a_userid and a_sebepid.
                    DURUM_ = F__.DURUM
                    USER_ID_ = F__.USER_ID
                    IPTAL_ID_ = F__.IPTAL_ID
                    F__.Dispose()

                    If DURUM_ = True Then
                        ' GNO becomes a_id of the men_silinen row. The table's adisyon number is
                        ' read from men_masa using the id in SMASA.Tag.
                        GNO = Genel.Max_Bul(2)
                        SQL = ""
                        SQL = "SELECT a_id, a_durum, a_adsnosu"
                        SQL += " FROM " & KUL.tfrm & "men_masa"
                        SQL += " WHERE(a_id = " & Val(SMASA.Tag) & ")"
                        DT = SQL_TABLO(SQL, "VERI", False, False, False)
                        SABIT_MASA_ADISYON_NO = NULN(DT, 0, "a_adsnosu")
                    Else
                        Exit Sub
                    End If

                    ' At most one of these two branches runs, because an amount larger than MIK
                    ' was already rejected. A full removal copies the grid's own a_mik, a_brf and
                    ' a_tut into the log.
                    If SILINECEK_MIK = MIK Then
                        SQL = "INSERT INTO " & KUL.tfrm & "men_silinen (a_id, a_sirax, a_adno, a_cid, a_mid, a_sira, a_sid, a_mik, a_brf, a_tut, a_not, a_tarih, a_saat, a_userid, a_sebepid)"
                        SQL += " VALUES "
                        SQL += " ( "
                        SQL += " " & CStr(GNO) & ", "  'a_id
                        SQL += " " & CStr(ORETIM_) & ", "  'a_sirax
                        SQL += " '" & CStr(SABIT_MASA_ADISYON_NO) & "', "  'a_adno
                        SQL += " " & CStr(Val(Label2.Tag)) & ", "  'a_cid
                        SQL += " " & CStr(Val(SMASA.Tag)) & ", "  'a_mid
                        SQL += " " & CStr(NULN(XGrid1, ORETIM_, "a_sira")) & ", "  'a_sira
                        SQL += " " & CStr(NULN(XGrid1, ORETIM_, "a_sid")) & ", "  'a_sid
                        SQL += " " & CStr(NULD(XGrid1, ORETIM_, "a_mik")) & ", "  'a_mik
                        SQL += " " & CStr(NULD(XGrid1, ORETIM_, "a_brf")) & ", "  'a_brf
                        SQL += " " & CStr(NULD(XGrid1, ORETIM_, "a_tut")) & ", "  'a_tut
                        SQL += " '" & Replace(NULA(XGrid1, ORETIM_, "a_not"), "'", "''") & "', "  'a_not
                        SQL += " '" & TTAR.TR2UK(TTAR.TARIH()) & "', "  'a_tarih
                        SQL += " '" & TTAR.TR2UK(TTAR.TARIH()) & " " & Now.ToShortTimeString & "', "  'a_saat
                        SQL += " " & CStr(USER_ID_) & ", "  'a_userid
                        SQL += " " & CStr(IPTAL_ID_) & " "  'a_sebepid
                        SQL += " ) "

                        ' The kitchen cancel print and the row delete both run only when the log
                        ' insert succeeds, so a failed insert leaves the order line as it was.
                        If SQL_KOS(SQL, False) = True Then
                            Genel.Mutfak_Yazdir_Iptal(MID_, SID, URUN, SILINECEK_MIK)
                            SQL = ""
                            SQL = "DELETE FROM " & KUL.tfrm & "men_adisyon"
                            SQL &= " WHERE (a_mid = " & MID_ & ") AND (a_sira = " & SIRA_ & ")"
                            SQL_KOS(SQL, False)
                        End If
                    End If

                    ' A partial removal logs only the removed part, with a_tut = removed × BRF.
                    ' For example, MIK 3, removing 1 at BRF 20 logs 1 and 20.
                    If SILINECEK_MIK < MIK Then
                        SQL = "INSERT INTO " & KUL.tfrm & "men_silinen (a_id, a_sirax, a_adno, a_cid, a_mid, a_sira, a_sid, a_mik, a_brf, a_tut, a_not, a_tarih, a_saat, a_userid, a_sebepid)"
                        SQL += " VALUES "
                        SQL += " ( "
                        SQL += " " & CStr(GNO) & ", "  'a_id
                        SQL += " " & CStr(ORETIM_) & ", "  'a_sirax
                        SQL += " '" & CStr(SABIT_MASA_ADISYON_NO) & "', "  'a_adno
                        SQL += " " & CStr(Val(Label2.Tag)) & ", "  'a_cid
                        SQL += " " & CStr(Val(SMASA.Tag)) & ", "  'a_mid
                        SQL += " " & CStr(NULN(XGrid1, ORETIM_, "a_sira")) & ", "  'a_sira
                        SQL += " " & CStr(NULN(XGrid1, ORETIM_, "a_sid")) & ", "  'a_sid
                        SQL += " " & CStr(SILINECEK_MIK) & ", "  'a_mik
                        SQL += " " & CStr(BRF) & ", "  'a_brf
                        SQL += " " & CStr(SILINECEK_MIK * BRF) & ", "  'a_tut
                        SQL += " '" & Replace(NULA(XGrid1, ORETIM_, "a_not"), "'", "''") & "', "  'a_not
                        SQL += " '" & TTAR.TR2UK(TTAR.TARIH()) & "', "  'a_tarih
                        SQL += " '" & TTAR.TR2UK(TTAR.TARIH()) & " " & Now.ToShortTimeString & "', "  'a_saat
                        SQL += " " & CStr(USER_ID_) & ", "  'a_userid
                        SQL += " " & CStr(IPTAL_ID_) & " "  'a_sebepid
                        SQL += " ) "
                        If SQL_KOS(SQL, False) = True Then

                            Genel.Mutfak_Yazdir_Iptal(MID_, SID, URUN, SILINECEK_MIK)

                            ' The remaining line is recomputed from what is left. In the example
                            ' above, 2 remains, a_tut = 40, and with PORSIYON_ 0.5, a_adet = 2 /
                            ' 0.5 = 4.
                            SQL = "UPDATE " & KUL.tfrm & "men_adisyon "
                            SQL += " SET "
                            SQL += " a_mik = " & CStr(MIK - SILINECEK_MIK) & ", "
                            SQL += " a_adet = " & CStr((MIK - SILINECEK_MIK) / PORSIYON_) & ", "
                            SQL += " a_tut = " & CStr((MIK - SILINECEK_MIK) * BRF) & " "
                            SQL += " WHERE "
                            SQL += " a_mid  = " & CStr(MID_) & " AND "
                            SQL += " a_sira = " & CStr(SIRA_) & " "
                            SQL_KOS(SQL, False)
                        End If

                    End If

                    ' Reloads the order after a confirmed cancel, whichever branch wrote the data.
                    Masa_Adisyon(MID_, CLng(Val(L_ANOSU.Text)))

                End If
                If F_.SON = "ÇIKIŞ" Then
                End If
                F_.Dispose()
            Else
                ' Starred rows are deleted at once, with no quantity prompt, no men_silinen entry
                ' and no kitchen print.
                SQL = ""
                SQL = "DELETE FROM " & KUL.tfrm & "men_adisyon"
                SQL &= " WHERE (a_mid = " & MID_ & ") AND (a_sira = " & SIRA_ & ")"
                SQL_KOS(SQL, False)
                Masa_Adisyon(MID_, CLng(Val(L_ANOSU.Text)))
            End If

        ElseIf SON = "MİKTAR" Then
            Dim F_ As New Miktar
            F_.TextBox1.Text = MIK
            F_.Text = "Ürün Miktarını Değiştir."

            F_.ShowDialog()
            ' MIK is overwritten from the dialog in every case, but it is written back only on
            ' "ONAY".
            MIK = Val(F_.TextBox1.Text)
            If F_.SON = "ONAY" Then


                ' a_adet and a_tut follow the new quantity. For example, MIK 1.5, PORSIYON_ 0.5
                ' and BRF 10 give a_adet 3 and a_tut 15.
                SQL = "UPDATE " & KUL.tfrm & "men_adisyon "
                SQL += " SET "
                SQL += " a_mik = " & CStr(MIK) & ", "
                SQL += " a_adet = " & CStr(MIK / PORSIYON_) & ", "
                SQL += " a_tut = " & CStr(MIK * BRF) & " "
                SQL += " WHERE "
                SQL += " a_mid  = " & CStr(MID_) & " AND "
                SQL += " a_sira = " & CStr(SIRA_) & " "
                SQL_KOS(SQL, False)

                Masa_Adisyon(MID_, CLng(Val(L_ANOSU.Text)))

            End If
            If F_.SON = "ÇIKIŞ" Then
            End If
            F_.Dispose()
        ElseIf SON = "ÖZELLİK" Then

            ' If the product has no men_urundetay rows, the Ozellik dialog shows its keypad so a
            ' note can be typed freely.
            SQL = ""
            SQL = "SELECT a_sid, a_not"
            SQL += " FROM " & KUL.tfrm & "men_urundetay"
            SQL += " WHERE(a_sid = " & SID & ")"
            DT = SQL_TABLO(SQL, "DET", False, False, False)


            Dim F_ As New Ozellik
            If DT.Rows.Count = 0 Then
                F_.ButList1.But_Keypad1.Visible = True
            End If
            F_.Label1.Text = URUN
            F_.Label1.Tag = SID
            F_.ButList1.TextBox1.Text = NOT_
            F_.ShowDialog()
            NOT_ = F_.ButList1.TextBox1.Text
            F_.Dispose()

            ' The edited note is always saved after the dialog closes, with single quotes doubled
            ' so the SQL string literal stays intact.
            SQL = "UPDATE " & KUL.tfrm & "men_adisyon "
            SQL += " SET "
            SQL += " a_not = '" & Replace(NOT_, "'", "''") & "'"
            SQL += " WHERE "
            SQL += " a_mid  = " & CStr(MID_) & " AND "
            SQL += " a_sira = " & CStr(SIRA_) & " "
            SQL_KOS(SQL, False)

            Masa_Adisyon(MID_, CLng(Val(L_ANOSU.Text)))

        ElseIf SON = "ÇIK" Then

        End If

        ' Only the paths that reach the end of the handler dispose the Islem dialog here.
        F.Dispose()

    End Sub

#End Region

    ''' <summary>
    ''' Records this box as the one the keypad belongs to.
    ''' </summary>
    Private Sub Tb_Adet_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Adet.GotFocus
        TX = Tb_Adet
    End Sub

    ''' <summary>
    ''' Hides the keypad as soon as either box loses focus.
    ''' </summary>
    Private Sub Tb_Adet_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Adet.LostFocus
        Keypad2.Visible = False
    End Sub

    Private Sub Tb_Adet_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Tb_Adet.MouseDown
        Tb_Adet.SelectAll()
        Keypad2.Visible = True
    End Sub

    ''' <summary>
    ''' Selecting again on MouseUp keeps the whole text selected after the click, so a keypad entry
    ''' replaces the old value.
    ''' </summary>
    Private Sub Tb_Adet_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Tb_Adet.MouseUp
        Tb_Adet.SelectAll()
        Keypad2.Visible = True
    End Sub
    ''' <summary>
    ''' Does the same as the Tb_Adet handlers, but for the portion box.
    ''' </summary>
    Private Sub Tb_Porsiyon_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Porsiyon.GotFocus
        TX = Tb_Porsiyon
    End Sub

    Private Sub Tb_Porsiyon_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Porsiyon.LostFocus
        Keypad2.Visible = False
    End Sub

    Private Sub Tb_Porsiyon_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Tb_Porsiyon.MouseDown
        Tb_Porsiyon.SelectAll()
        Keypad2.Visible = True
    End Sub

    Private Sub Tb_Porsiyon_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Tb_Porsiyon.MouseUp
        Tb_Porsiyon.SelectAll()
        Keypad2.Visible = True
    End Sub


    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

    End Sub

End Class

Module callid
    ''' <summary>
    ''' Because module members are shared, one Dinleyici instance is created when the module is
    ''' first used and the whole project can reach it.
    ''' </summary>
    Public TEL_YAKALA As New Dinleyici

End Module
