' Shows who created and who last changed a database record, and when. Kart_Bilgi and Hareket_Bilgi
' each build one SELECT on the table named by xtbl, joined twice to tbl_user: once for the
' creating user and once for the modifying user. They run it through SQL_TABLO and copy the first
' row into eight text boxes, C-prefixed for creation and M-prefixed for modification.
' Hareket_Bilgi also filters on a_tur.
Imports eyaz.eyazdll4

Public Class A_INFO

    Sub Kart_Bilgi(ByVal xtbl As String, ByVal id As Long)
        Dim SORGU As String = ""
        Dim TBLX As New DataTable
        ' Clearing the boxes first means a lookup that finds no row shows blanks instead of data
        ' left over from an earlier record.
        CKOD.Text = "" : CAD.Text = "" : CTAR.Text = "" : CSAAT.Text = ""
        MKOD.Text = "" : MAD.Text = "" : MTAR.Text = "" : MSAAT.Text = ""

        Sorgu = "SELECT  " & xtbl & ".a_id, " & xtbl & ".a_cuser, " & xtbl & ".a_cdate, " & xtbl & ".a_ctime, " & xtbl & ".a_muser, " & xtbl & ".a_mdate, "
        Sorgu = Sorgu + " " & xtbl & ".a_mtime, tbl_user.a_kod AS ca_kod, tbl_user.a_adi AS ca_ad, tbl_user_1.a_kod AS ma_kod, tbl_user_1.a_adi AS ma_ad"
        ' The table name is joined into the SQL text as is, so xtbl must be a real table that has
        ' the a_id, a_cuser, a_cdate, a_ctime, a_muser, a_mdate and a_mtime columns.
        Sorgu = Sorgu + " FROM  " & xtbl & " INNER JOIN"
        Sorgu = Sorgu + " tbl_user ON " & xtbl & ".a_cuser = tbl_user.a_id INNER JOIN"
        ' The second join needs the alias tbl_user_1 so the modifier's code and name can be
        ' selected apart from the creator's. With INNER JOIN, a record whose a_cuser or a_muser
        ' has no tbl_user row returns nothing, and every box stays empty.
        Sorgu = Sorgu + " tbl_user tbl_user_1 ON " & xtbl & ".a_muser = tbl_user_1.a_id"

        Sorgu = Sorgu + " WHERE(" & xtbl & ".a_id = " & id & ")"
        TBLX = SQL_TABLO(Sorgu, "T", False, False, False)
        If TBLX.Rows.Count <> 0 Then
            CKOD.Text = Trim(NULA(TBLX, 0, "ca_kod"))
            CAD.Text = Trim(NULA(TBLX, 0, "ca_ad"))
            CTAR.Text = TTAR.KTAR(Trim(NULA(TBLX, 0, "a_cdate")))
            ' Mid keeps characters 11 through 20 of the stored time text. A 19-character value
            ' gives positions 11 to 19, and a value shorter than 11 characters gives an empty
            ' string.
            CSAAT.Text = Mid(NULA(TBLX, 0, "a_ctime"), 11, 10)

            MKOD.Text = Trim(NULA(TBLX, 0, "ma_kod"))
            MAD.Text = Trim(NULA(TBLX, 0, "ma_ad"))
            MTAR.Text = TTAR.KTAR(Trim(NULA(TBLX, 0, "a_mdate")))
            MSAAT.Text = Mid(Trim(NULA(TBLX, 0, "a_mtime")), 11, 10)
        End If
    End Sub

    Sub Hareket_Bilgi(ByVal xtbl As String, ByVal tur As Long, ByVal id As Long)
        Dim SORGU As String = ""
        Dim TBLX As New DataTable
        CKOD.Text = "" : CAD.Text = "" : CTAR.Text = "" : CSAAT.Text = ""
        MKOD.Text = "" : MAD.Text = "" : MTAR.Text = "" : MSAAT.Text = ""

        Sorgu = "SELECT  " & xtbl & ".a_tur, " & xtbl & ".a_id, " & xtbl & ".a_cuser, " & xtbl & ".a_cdate, " & xtbl & ".a_ctime, " & xtbl & ".a_muser, " & xtbl & ".a_mdate, "
        Sorgu = Sorgu + " " & xtbl & ".a_mtime, tbl_user.a_kod AS ca_kod, tbl_user.a_adi AS ca_ad, tbl_user_1.a_kod AS ma_kod, tbl_user_1.a_adi AS ma_ad"
        Sorgu = Sorgu + " FROM  " & xtbl & " INNER JOIN"
        Sorgu = Sorgu + " tbl_user ON " & xtbl & ".a_cuser = tbl_user.a_id INNER JOIN"
        Sorgu = Sorgu + " tbl_user tbl_user_1 ON " & xtbl & ".a_muser = tbl_user_1.a_id"

        ' The record must match both the a_tur type and the a_id, so the same id under another
        ' type is not shown.
        Sorgu = Sorgu + " WHERE (" & xtbl & ".a_tur = " & tur & ") And (" & xtbl & ".a_id = " & id & ")"
        TBLX = SQL_TABLO(Sorgu, "T", False, False, False)
        If TBLX.Rows.Count <> 0 Then
            CKOD.Text = NULA(TBLX, 0, "ca_kod")
            CAD.Text = NULA(TBLX, 0, "ca_ad")
            CTAR.Text = TTAR.KTAR(NULA(TBLX, 0, "a_cdate"))
            CSAAT.Text = Mid(NULA(TBLX, 0, "a_ctime").ToString, 11, 10)

            MKOD.Text = NULA(TBLX, 0, "ma_kod")
            MAD.Text = NULA(TBLX, 0, "ma_ad")
            MTAR.Text = TTAR.KTAR(NULA(TBLX, 0, "a_mdate"))
            MSAAT.Text = Mid(NULA(TBLX, 0, "a_mtime"), 11, 10)
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Disposing closes the form and frees its controls. It must not be reused after this.
        Me.Dispose()
    End Sub

    Private Sub A_INFO_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
