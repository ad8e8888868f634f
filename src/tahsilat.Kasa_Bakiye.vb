' Records a cash collection against an invoice and keeps the running balances of cash box, bank
' and current-account rows in step. It also holds a text-based rounding helper and the form
' handlers for payment type and discount. KASAYA_TAHSIL with kesin = 1 inserts a nakitgc row, then
' a matching TERS_ISLEM record, then raises the account and cash-box balances through
' cari_guncelle and kasa_guncelle, and finally appends a faturakapat row. With kesin = 0 it only
' lowers those two balances. The three *_guncelle methods share one rule: read the A and B totals,
' change one of them by the tur code, then store the net as a magnitude plus the letter of the
' larger side.
Imports eyaz.eyazdll4

Partial Public Class tahsilat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' kesin selects the path: 1 writes all rows and raises balances, 0 only lowers balances, and
    ''' any other value does nothing. The current account id comes from the CID field rather than a
    ''' parameter.
    ''' </summary>
    Public Sub KASAYA_TAHSIL(ByVal kesin As Integer, ByVal KSID As String, ByVal TUTAR As Double, ByVal FATID As Long)
        Dim DT5 As New DataTable
        Dim S As String
        Dim SIRA As Long = 0
        Dim MAXID As Long
        Dim CARIID As Long = CID
        ' Val reads only the leading number of KSID, so "12abc" gives 12 and an empty or
        ' non-numeric string gives 0.
        Dim KASAID As Long = Val(KSID)
        Const YERTUR As Integer = 10
        Dim ISLEMTUR As Long = 29
        Dim ekle As Boolean

        If kesin = 1 Then
            ' MAXID is fetched once and reused as a_id, in both "KT-" numbers, in the TERS_ISLEM
            ' record and as a_eid of the closing row, which is what ties these rows together.
            MAXID = TSAY.MAX_FIS_KASA(ISLEMTUR, 1)
            S = ""
            S = "INSERT INTO " & KUL.tper & "nakitgc ( a_tur, a_id, a_gc, a_kasa_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_ack, a_mebla, a_yer, a_yerid, a_yertur, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime )"
            S = S & " SELECT "
            S = S & " " & ISLEMTUR & " AS a_tur, "
            S = S & " " & MAXID & " AS a_id, "
            S = S & " 'G' AS a_gc, "
            S = S & " " & KASAID & " AS a_kasa_id, "
            S = S & " 'KT-" & MAXID & "' AS a_islemno, "
            S = S & " 'KT-" & MAXID & "' AS a_belgeno, "
            S = S & "  " & CARIID & "  AS a_ref_id, "
            ' The transaction date comes from TTAR.TARIH through TR2UK, while the creation and
            ' modification fields below use the current clock.
            S = S & " '" & TTAR.TR2UK(TTAR.TARIH).ToString & "' AS a_tarih, "
            S = S & " '" & ADID & "-" & ADBOL & " Fatura karşılığı alınan' AS a_ack, "
            ' The amount always goes through Val(V_SIL(TUTAR)), so the inserted row, the mirrored
            ' record, both balance changes and the closing row all carry the same figure.
            S = S & " " & Val(V_SIL(TUTAR)) & " AS a_mebla, "
            S = S & " 'FATURA' AS a_yer, "
            S = S & " " & FATID & " AS a_yerid, "
            S = S & " 10 AS a_yertur, "
            S = S & " " & Val(KUL.KOD) & " AS a_cuser, "
            S = S & " '" & TTAR.TR2UK(System.DateTime.Now.ToShortDateString).ToString & "' AS a_cdate, "
            S = S & " '" & System.DateTime.Now.ToShortTimeString & "' AS a_ctime, "
            S = S & "  " & Val(KUL.KOD) & " AS a_muser, "
            S = S & " '" & TTAR.TR2UK(System.DateTime.Now.ToShortDateString).ToString & "' AS a_mdate, "
            S = S & " '" & System.DateTime.Now.ToShortTimeString & "' AS a_mtime;"
            ' The mirrored record, the balance changes and the closing row are attempted only when
            ' this first insert reports success.
            ekle = SQL_KOS(S)
            If ekle = True Then
                ' The TERS_ISLEM record repeats the same numbers, description, amount and invoice
                ' link, and is added under the same ISLEMTUR.
                Dim TERSISLEM As New TERS_ISLEM
                TERSISLEM.T03_T_ID = CARIID
                TERSISLEM.T04_ISLEM_NO = "KT-" & MAXID
                TERSISLEM.T05_BELGE_NO = "KT-" & MAXID
                TERSISLEM.T06_REF_ID = CARIID
                TERSISLEM.T07_TARIH = TTAR.TARIH
                TERSISLEM.T08_ACK = ADID & "-" & ADBOL & " Fatura karşılığı alınan"
                TERSISLEM.T09_MEBLA = Val(V_SIL(TUTAR))
                TERSISLEM.T10_YER = "FATURA"
                TERSISLEM.T11_YER_ID = FATID
                TERSISLEM.T12_YER_TUR = YERTUR
                ekle = TERSISLEM.EKLE(ISLEMTUR)
                ' Balances move only when both inserts succeeded: the account's A side and the
                ' cash box's B side each rise by the amount. The closing row below depends only on
                ' the first insert, not on this result.
                If ekle = True Then
                    cari_guncelle(CARIID, Val(V_SIL(TUTAR)), "A+")
                    kasa_guncelle(KASAID, Val(V_SIL(TUTAR)), "B+")
                End If

                S = ""
                ' The next sequence number for this invoice's closing rows is one past the current
                ' maximum, e.g. existing rows 1 and 2 give SIRA = 3.
                S = "SELECT MAX(a_sira) AS EB"
                S = S & " FROM " & KUL.tper & "faturakapat"
                S = S & " WHERE(a_ftur = " & YERTUR & ") AND (a_fid = " & FATID & ")"
                DT5 = SQL_TABLO(S, "T")
                SIRA = NULN(DT5, 0, "EB") + 1
                ' In the closing row, a_refid carries the cash box id, a_etur the transaction type
                ' and a_eid the MAXID of the new cash row; a_cstur is empty and both master and
                ' device ids are 0.
                S = "INSERT INTO " & KUL.tper & "faturakapat (a_ftur, a_fid, a_sira, a_evrak, a_refid, a_etur, a_eid, a_cstur, a_masterid, a_cihazid, a_tarih, a_ack, a_tutar)"
                S = S & " VALUES "
                S = S & " ( "
                S = S & " " & YERTUR & ", "
                S = S & " " & FATID & ", "
                S = S & " " & SIRA & ", "
                S = S & " 'Kasa Tahsil', "
                S = S & " " & KASAID & ", "
                S = S & " " & ISLEMTUR & ", "
                S = S & " " & MAXID & ", "
                S = S & " '', "
                S = S & " " & 0 & ", "
                S = S & " " & 0 & ", "
                S = S & " '" & TTAR.TR2UK(TTAR.TARIH) & "' , "
                S = S & " 'Kasa Tahsilat Fatura İçin', "
                S = S & " " & Val(V_SIL(TUTAR)) & " "
                S = S & " ) "
                SQL_KOS(S)
            End If
        End If
        ' Reversal here only subtracts the amount from the same two sides; no nakitgc, TERS_ISLEM
        ' or faturakapat row is removed.
        If kesin = 0 Then
            cari_guncelle(CARIID, Val(V_SIL(TUTAR)), "A-")
            kasa_guncelle(KASAID, Val(V_SIL(TUTAR)), "B-")
        End If
    End Sub
    ''' <summary>
    ''' banka_guncelle reads the bank row by id from the KUL.tfrm-prefixed table. If no row matches,
    ''' nothing is written.
    ''' </summary>
    Public Sub banka_guncelle(ByVal id As Long, ByVal mebla As Double, ByVal tur As String)
        Dim alfa, beta, yeni As Double
        Dim DT As DataTable
        Dim bakiye_tur As String = ""
        Dim sonuc As Boolean = False
        DT = New DataTable
        Dim S As String = ""
        S = "SELECT a_id, a_kod, a_bbakiye, a_abakiye, a_bakiye, a_bakiyetur "
        S = S & " FROM " & KUL.tfrm & "banka"
        S = S & " Where a_id = " & id & ";"
        DT = SQL_TABLO(S, "T")
        If DT.Rows.Count > 0 Then
            beta = Val(NULD(DT, 0, "a_bbakiye"))
            alfa = Val(NULD(DT, 0, "a_abakiye"))
            ' Each of the four codes touches one side only; an unknown code leaves both totals
            ' unchanged but the row is still rewritten from them.
            If tur = "A+" Then
                alfa += mebla
            End If
            If tur = "A-" Then
                alfa -= mebla
            End If
            If tur = "B+" Then
                beta += mebla
            End If
            If tur = "B-" Then
                beta -= mebla
            End If
            ' The net is B minus A, stored as a positive magnitude with the side letter: A = 150,
            ' B = 100 gives -50, stored as 50 with "A"; equal totals store 0 with an empty letter.
            yeni = beta - alfa
            If yeni < 0 Then
                bakiye_tur = "A"
                yeni = yeni * -1
            Else
                If yeni > 0 Then
                    bakiye_tur = "B"
                    yeni = yeni * 1
                End If
                If yeni = 0 Then
                    bakiye_tur = ""
                    yeni = 0
                End If
            End If
            S = ""
            S = "UPDATE " & KUL.tfrm & "banka SET "
            S = S & "  a_abakiye = " & alfa & ","
            S = S & "  a_bbakiye = " & beta & ","
            S = S & "  a_bakiye = " & yeni & ","
            S = S & "  a_bakiyetur = '" & bakiye_tur & "'"
            S = S & " WHERE a_id=" & id & ";"
            sonuc = SQL_KOS(S)
            If sonuc = True Then
                sonuc = True
            Else
                sonuc = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' kasa_guncelle applies the same A/B rule to the cash box table; KASAYA_TAHSIL moves only the
    ''' B side here.
    ''' </summary>
    Public Sub kasa_guncelle(ByVal id As Long, ByVal mebla As Double, ByVal tur As String)
        Dim alfa, beta, yeni As Double
        Dim DT As DataTable
        Dim bakiye_tur As String = ""
        Dim sonuc As Boolean = False
        Dim S As String
        DT = New DataTable
        S = ""
        S = "Select a_id, a_abakiye, a_bbakiye, a_bakiye, a_bakiyetur"
        S = S & " From " & KUL.tfrm & "kasa"
        S = S & " Where a_id = " & id & ""
        DT = SQL_TABLO(S, "T")
        If DT.Rows.Count > 0 Then
            beta = Val(NULD(DT, 0, "a_bbakiye"))
            alfa = Val(NULD(DT, 0, "a_abakiye"))
            If tur = "A+" Then
                alfa += mebla
            End If
            If tur = "A-" Then
                alfa -= mebla
            End If
            If tur = "B+" Then
                beta += mebla
            End If
            If tur = "B-" Then
                beta -= mebla
            End If
            ' Example: A = 0 and B = 200 after a "B+" of 200 give yeni = 200, stored with "B".
            yeni = beta - alfa
            If yeni < 0 Then
                bakiye_tur = "A"
                yeni = yeni * -1
            Else
                If yeni > 0 Then
                    bakiye_tur = "B"
                    yeni = yeni * 1
                End If
                If yeni = 0 Then
                    bakiye_tur = ""
                    yeni = 0
                End If
            End If
            S = ""
            S = "UPDATE " & KUL.tfrm & "kasa SET "
            S = S & " a_bbakiye = " & beta & ","
            S = S & " a_abakiye = " & alfa & ","
            S = S & " a_bakiye = " & yeni & ","
            S = S & "  a_bakiyetur = '" & bakiye_tur & "'"
            S = S & " WHERE a_id=" & id & ";"
            sonuc = SQL_KOS(S)
            If sonuc = True Then
                sonuc = True
            Else
                sonuc = False
            End If
        End If

    End Sub
    ''' <summary>
    ''' cari_guncelle applies the same A/B rule to the current account table; KASAYA_TAHSIL moves
    ''' only the A side here.
    ''' </summary>
    Public Sub cari_guncelle(ByVal id As Long, ByVal mebla As Double, ByVal tur As String)
        Dim alfa, beta, yeni As Double
        Dim DT As DataTable
        Dim bakiye_tur As String = ""
        Dim sonuc As Boolean = False
        DT = New DataTable
        Dim S As String = ""
        S = "Select a_id, a_abakiye, a_bbakiye, a_bakiye, a_bakiyetur"
        S = S & " From " & KUL.tfrm & "cari"
        S = S & " Where a_id = " & id & ""
        DT = SQL_TABLO(S, "T")
        If DT.Rows.Count > 0 Then
            beta = Val(NULD(DT, 0, "a_bbakiye"))
            alfa = Val(NULD(DT, 0, "a_abakiye"))
            If tur = "A+" Then
                alfa += mebla
            End If
            If tur = "A-" Then
                alfa -= mebla
            End If
            If tur = "B+" Then
                beta += mebla
            End If
            If tur = "B-" Then
                beta -= mebla
            End If
            ' Example: A = 300 after an "A+" of 300 with B = 100 gives -200, stored as 200 with
            ' "A".
            yeni = beta - alfa
            If yeni < 0 Then
                bakiye_tur = "A"
                yeni = yeni * -1
            Else
                If yeni > 0 Then
                    bakiye_tur = "B"
                    yeni = yeni * 1
                End If
                If yeni = 0 Then
                    bakiye_tur = ""
                    yeni = 0
                End If
            End If
            S = ""
            S = "UPDATE " & KUL.tfrm & "cari SET "
            S = S & " a_bbakiye = " & beta & ","
            S = S & " a_abakiye = " & alfa & ","
            S = S & " a_bakiye = " & yeni & ","
            S = S & " a_bakiyetur = '" & bakiye_tur & "'"
            S = S & " WHERE a_id=" & id & ";"
            sonuc = SQL_KOS(S)
            If sonuc = True Then
                sonuc = True
            Else
                sonuc = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' kurus rounds giren half-up to basamak decimal places by cutting its text form. basamak is
    ''' capped at 8, and zero or negative returns the input unchanged.
    ''' </summary>
    Public Function kurus(ByVal giren As Double, ByVal basamak As Integer) As Double
        Dim n As Double
        Dim t As String
        Dim isaret As Boolean = False
        Dim N0 As Integer
        Dim N1 As String
        Dim N2 As String
        Dim N3 As String
        If basamak > 8 Then
            basamak = 8
        End If
        If basamak <= 0 Then
            kurus = giren
            GoTo cik
        End If
        ' Rounding works on the magnitude and the sign is restored at the end, so -1.235 to 2
        ' places becomes -1.24.
        If giren < 0 Then
            isaret = True
            giren = giren * -1
        End If
        ' Str always writes a period as the decimal separator. A form containing "E-" means a very
        ' small number in exponent notation, and the result is then 0.
        N1 = Trim(Str(giren))
        If InStr(N1, "E-") <> 0 Then
            kurus = 0
            GoTo cik
        End If
        N0 = InStr(N1, ".")
        ' With no decimal point the value is whole and is returned unchanged, sign included.
        If N0 = 0 Then
            If isaret = True Then
                kurus = giren * -1
            Else
                kurus = giren
            End If
            GoTo cik
        End If
        N2 = Trim(Mid(N1, 1, N0 - 1))
        N3 = Trim(Mid(N1, N0 + 1, Len(N1)))
        ' Padding with eight zeros guarantees basamak + 1 fraction digits: 2.5 to 2 places gives
        ' "500", the third digit 0 is below 5, so the result is 2.50.
        N3 = N3 & "00000000"
        N3 = Trim(Mid(N3, 1, basamak + 1))
        ' The digit after the kept places decides: 1.235 to 2 places has "235", the 5 rounds up,
        ' so 0.23 plus 0.01 gives 0.24 and the result is 1.24.
        If Val(Mid(N3, basamak + 1, 1)) >= 5 Then
            N3 = Trim(Mid(N3, 1, basamak))
            n = "0." & N3
            t = New String("0", basamak - 1)
            t = "0." & t & "1"
            n = n + Val(t)
            kurus = Val(N2) + n
        Else
            N3 = Trim(Mid(N3, 1, basamak))
            kurus = Val(N2 & "." & N3)
        End If
        If isaret = True Then
            kurus = kurus * -1
        End If
cik:
    End Function
    ''' <summary>
    ''' ComboBox2 follows the payment type by index. "NAKİT" loads cash boxes and any other type
    ''' loads banks, and the user's default id in ComboBox3 selects the matching entry in ComboBox1.
    ''' </summary>
    Private Sub ComboBox9_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox9.SelectedIndexChanged
        ComboBox2.SelectedIndex = ComboBox9.SelectedIndex
        ComboBox1.Enabled = True
        GroupBox4.Visible = False
        If ComboBox9.Text = "NAKİT" Then
            Label47.Text = "Kasa"
            kasa_doldur()
            ComboBox3.Text = KUL.ID_KASA
            ComboBox1.SelectedIndex = ComboBox3.SelectedIndex
        Else
            Label47.Text = "Banka"
            banka_doldur()
            ComboBox3.Text = KUL.ID_BANKA
            ComboBox1.SelectedIndex = ComboBox3.SelectedIndex
        End If
        ' Only the card instalment type shows the instalment count box; every other type hides and
        ' clears it.
        If ComboBox9.Text = "KREDİ KARTI TAKSİT" Then
            Label46.Visible = True
            Label46.Text = "Taksit Sayısı"
            TextBox23.Visible = True
            TextBox23.Text = ""
        Else
            Label46.Visible = False
            Label46.Text = "Taksit Sayısı"
            TextBox23.Text = ""
            TextBox23.Visible = False
            TextBox23.Text = ""
        End If
        ' Points payment applies only when PUAN is set. It overrides the earlier label, disables
        ' the account list and shows GroupBox4 at a fixed size and position.
        If PUAN = True Then
            If ComboBox9.Text = "PUAN İLE ÖDEME" Then
                Label47.Text = ""
                ComboBox1.Enabled = False
                Label46.Visible = True
                TextBox23.Visible = True
                Label46.Text = "Harcanan Puan YTL"
                GroupBox4.Height = 149
                GroupBox4.Width = 450
                GroupBox4.Top = 0
                GroupBox4.Left = 113
                GroupBox4.Visible = True
                TextBox25.Visible = True
                Label15.Visible = True
                TextBox23.Text = 0
                TextBox25.Text = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' ComboBox3 is kept at the same index as ComboBox1, so both lists must be filled in the same
    ''' order.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ComboBox3.SelectedIndex = ComboBox1.SelectedIndex
    End Sub
    ''' <summary>
    ''' Label1.Tag holds the total, TNsayi1 a discount percentage and TNsayi2 a discount amount. A
    ''' total of 200 at 10 percent gives a discount of 20 and a net of 180.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If TNsayi1.TextBox1.Text <> "" Then
            Label10.Tag = (Label1.Tag * Val(TNsayi1.TextBox1.Text)) / 100
            Label8.Tag = Label1.Tag - Label10.Tag
            Label10.Text = Format(Label10.Tag, "##,###.#0")
            Label8.Text = Format(Label8.Tag, "##,###.#0")
        Else
            ' With the percentage box empty, Val("") is 0, so an existing discount is reset to 0
            ' and the net returns to the total.
            If Label10.Tag <> 0 Then
                Label10.Tag = (Label1.Tag * Val(TNsayi1.TextBox1.Text)) / 100
                Label8.Tag = Label1.Tag - Label10.Tag
                Label10.Text = Format(Label10.Tag, "##,###.#0")
                Label8.Text = Format(Label8.Tag, "##,###.#0")
            End If
        End If
        ' An entered amount is applied after the percentage, so it wins when both are filled: 30
        ' off 200 writes 15 back as the percentage and leaves a net of 170.
        If TNsayi2.TextBox1.Text <> "" Then
            Label10.Tag = Val(TNsayi2.TextBox1.Text)
            Label10.Text = Format(Label10.Tag, "##,###.#0")
            TNsayi1.TextBox1.Text = (Val(TNsayi2.TextBox1.Text) * 100) / Label1.Tag
            Label8.Tag = Label1.Tag - Label10.Tag
            Label8.Text = Format(Label8.Tag, "##,###.#0")
            If Label10.Tag <> 0 Then
                Label10.Tag = Val(TNsayi2.TextBox1.Text)
                Label10.Text = Format(Label10.Tag, "##,###.#0")
                TNsayi1.TextBox1.Text = (Val(TNsayi2.TextBox1.Text) * 100) / Label1.Tag
                Label8.Tag = Label1.Tag - Label10.Tag
                Label8.Text = Format(Label8.Tag, "##,###.#0")
            End If
        End If
        ' UserControl11 is hidden once the discount figures are applied.
        UserControl11.Visible = False
    End Sub
End Class
