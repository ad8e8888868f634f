'STOK LISTESI
Imports System.Windows.Forms
Imports eyaz.eyazdll4
''' <summary>
''' Stock list form: it searches stock records through up to three criterion rows or through a
''' four-level category tree, shows the result in DGV1 and hands the chosen row back to whoever
''' opened it. The opener sets the public fields before showing the form: CAGIRAN, METINKUTU and
''' CTUR choose where the chosen code goes, ARA_TUR and ARA_DEG choose the first search, and STU
''' adds a type filter. After a pick or a cancel the opener reads KOD, ADI, ID, BARKOD, TUR and Tag.
''' </summary>
Public Class STOK_Y_0
    ''' <summary>
    ''' Stock table name built from the KUL.tfrm prefix. It is passed as the second argument to
    ''' SQL_TABLO when the grid is filled. Every query in this form puts the same prefix in front of
    ''' stok, yayinevi, yazar and the stoktur tables.
    ''' </summary>
    Public TABLO As String = eyaz.KUL.tfrm & "stok"
    ''' <summary>
    ''' KOD, ADI, ID, BARKOD and TUR are filled by sec from the current grid row, and every close
    ''' path sets them back to "". A caller that finds KOD empty after the form is gone can treat
    ''' that as "nothing chosen".
    ''' </summary>
    Public KOD As String
    Public ADI As String
    Public ID As String
    Public BARKOD As String
    Public TUR As String
    ''' <summary>
    ''' Read only by sec. The exact value "STOK" makes sec push the code into CAGIRAN.TEXTBOX1 and
    ''' run CAGIRAN.B_BUL_Click. Any other value, including the default "", sends the code to
    ''' METINKUTU instead.
    ''' </summary>
    Public CTUR As String = ""
    ''' <summary>
    ''' Declared as Object, so sec reaches TEXTBOX1, B_BUL_Click and Focus on it by late binding. If
    ''' the opener does not replace this placeholder, those calls raise an exception, sec catches it
    ''' and shows its warning.
    ''' </summary>
    Public CAGIRAN As Object = New Object
    ''' <summary>
    ''' Late-bound target text box used by sec whenever CTUR is not "STOK". It gets the chosen stock
    ''' code and then the focus.
    ''' </summary>
    Public METINKUTU As Object = New Object
    ''' <summary>
    ''' ARA_TUR must match "F3", "F3, SHİFT" or "F3, CONTROL" exactly, dotted capital İ included,
    ''' for Load and Activated to act on it. ARA_DEG is the search text that the two shifted
    ''' variants put into TextBox1.
    ''' </summary>
    Public ARA_TUR As String = ""
    Public ARA_DEG As String = ""
    ''' <summary>
    ''' When STU is exactly "MALZEME", STOK_ARA adds a_tur = 'MALZEME' to every search it runs.
    ''' Other values add nothing.
    ''' </summary>
    Public STU As String
    Public S_KOD As Long = -1
    Public S_ADI As Long = -1
    Public S_ID As Long = -1
    Public S_BARKOD As Long = -1
    Public S_TUR As Long = -1
    ''' <summary>
    ''' Paints every row whose a_kalan is below zero with a red background and white text in all 28
    ''' grid columns. Each column name used here must exist in DGV1, and the Kolon_Ekle calls create
    ''' exactly these names. It runs after each grid fill and again from DGV1_Sorted so that the
    ''' colouring follows the row order shown.
    ''' </summary>
    Sub Renklendir()
        Dim SIRA As Int32 = 0
        Dim RENK As Drawing.Color = Color.Red
        Dim YAZI_RENK As Drawing.Color = Color.White
        ' FARE is called with 1 before the loop and with 0 after it. STOK_ARA and TV1_AfterSelect
        ' bracket their own work with the same pair.
        FARE(Me, 1)
        ' On an empty grid Rows.Count - 1 is -1, so the loop body never runs and nothing is
        ' painted.
        For SIRA = 0 To DGV1.Rows.Count - 1
            ' The test is strictly below zero. A row with a_kalan of -3 is painted, while a row
            ' with 0 keeps its normal style. The value is read through NULN by column name, so
            ' a_kalan must be present in the grid.
            If NULN(DGV1, SIRA, "a_kalan") < 0 Then
                DGV1("a_kod", SIRA).Style.BackColor = RENK
                DGV1("a_adi", SIRA).Style.BackColor = RENK
                DGV1("a_tur", SIRA).Style.BackColor = RENK
                DGV1("a_id", SIRA).Style.BackColor = RENK
                DGV1("a_kalan", SIRA).Style.BackColor = RENK
                DGV1("a_barkod", SIRA).Style.BackColor = RENK
                DGV1("a_okod", SIRA).Style.BackColor = RENK
                DGV1("a_afiyat", SIRA).Style.BackColor = RENK
                DGV1("a_sfiyat", SIRA).Style.BackColor = RENK
                DGV1("a_grup1", SIRA).Style.BackColor = RENK
                DGV1("a_grup2", SIRA).Style.BackColor = RENK
                DGV1("a_grup3", SIRA).Style.BackColor = RENK
                DGV1("yazar_adi", SIRA).Style.BackColor = RENK
                DGV1("yayin_adi", SIRA).Style.BackColor = RENK
                DGV1("a_aadi", SIRA).Style.BackColor = RENK
                DGV1("a_marka", SIRA).Style.BackColor = RENK
                DGV1("a_model", SIRA).Style.BackColor = RENK
                DGV1("a_raf", SIRA).Style.BackColor = RENK
                DGV1("a_grup4", SIRA).Style.BackColor = RENK
                DGV1("a_grup5", SIRA).Style.BackColor = RENK
                DGV1("a_grup6", SIRA).Style.BackColor = RENK
                DGV1("a_birim", SIRA).Style.BackColor = RENK
                DGV1("a_ofiyat1", SIRA).Style.BackColor = RENK
                DGV1("a_ofiyat2", SIRA).Style.BackColor = RENK
                DGV1("a_ofiyat3", SIRA).Style.BackColor = RENK
                DGV1("a_ofiyat4", SIRA).Style.BackColor = RENK
                DGV1("a_ofiyat5", SIRA).Style.BackColor = RENK
                DGV1("a_ofiyat6", SIRA).Style.BackColor = RENK
                ' The same 28 cells get white text so that it stays readable on the red
                ' background. Both colours come from the locals set at the top of the method.
                DGV1("a_kod", SIRA).Style.ForeColor = YAZI_RENK
                DGV1("a_adi", SIRA).Style.ForeColor = YAZI_RENK
                DGV1("a_tur", SIRA).Style.ForeColor = YAZI_RENK
                DGV1("a_id", SIRA).Style.ForeColor = YAZI_RENK
                DGV1("a_kalan", SIRA).Style.ForeColor = YAZI_RENK
                DGV1("a_barkod", SIRA).Style.ForeColor = YAZI_RENK
                DGV1("a_okod", SIRA).Style.ForeColor = YAZI_RENK
                DGV1("a_afiyat", SIRA).Style.ForeColor = YAZI_RENK
                DGV1("a_sfiyat", SIRA).Style.ForeColor = YAZI_RENK
                DGV1("a_grup1", SIRA).Style.ForeColor = YAZI_RENK
                DGV1("a_grup2", SIRA).Style.ForeColor = YAZI_RENK
                DGV1("a_grup3", SIRA).Style.ForeColor = YAZI_RENK
                DGV1("yazar_adi", SIRA).Style.ForeColor = YAZI_RENK
                DGV1("yayin_adi", SIRA).Style.ForeColor = YAZI_RENK
                DGV1("a_aadi", SIRA).Style.ForeColor = YAZI_RENK
                DGV1("a_marka", SIRA).Style.ForeColor = YAZI_RENK
                DGV1("a_model", SIRA).Style.ForeColor = YAZI_RENK
                DGV1("a_raf", SIRA).Style.ForeColor = YAZI_RENK
                DGV1("a_grup4", SIRA).Style.ForeColor = YAZI_RENK
                DGV1("a_grup5", SIRA).Style.ForeColor = YAZI_RENK
                DGV1("a_grup6", SIRA).Style.ForeColor = YAZI_RENK
                DGV1("a_birim", SIRA).Style.ForeColor = YAZI_RENK
                DGV1("a_ofiyat1", SIRA).Style.ForeColor = YAZI_RENK
                DGV1("a_ofiyat2", SIRA).Style.ForeColor = YAZI_RENK
                DGV1("a_ofiyat3", SIRA).Style.ForeColor = YAZI_RENK
                DGV1("a_ofiyat4", SIRA).Style.ForeColor = YAZI_RENK
                DGV1("a_ofiyat5", SIRA).Style.ForeColor = YAZI_RENK
                DGV1("a_ofiyat6", SIRA).Style.ForeColor = YAZI_RENK
            End If
        Next SIRA
        FARE(Me, 0)
    End Sub
    ''' <summary>
    ''' Builds and runs the search query. Criterion rows (ComboBox1, ComboBox4, TextBox1),
    ''' (ComboBox2, ComboBox3, TextBox2) and (ComboBox5, ComboBox6, TextBox3) each add one condition
    ''' when their field, operator and text are all filled. The first condition opens the WHERE
    ''' clause and later ones are joined by AND or OR. The column list comes from the user's saved
    ''' grid layout, or from a fixed list of 28 columns when none is saved. The result is bound to
    ''' DGV1, optionally coloured, and its row count goes into the title.
    ''' </summary>
    Sub STOK_ARA()
        ' SDEYER holds the SQL operator, BAS the wildcard placed before the value, ORT the
        ' wildcard placed after it, and SSART the WHERE clause built so far. P first holds the
        ' AND/OR connector and is later reused for the SQL text.
        Dim BAS, SDEYER, SSART As String
        BAS = "" : SDEYER = "" : SSART = "" : Dim P As String = "" : Dim ORT As String = "" : Dim YER As String = ""
        Dim I As Integer = 0
        Dim DT As New DataTable

        'enter ile arama yapılır 
        'Eşit seçilirse Eştitir, Büyüktür, Küçüktür,...

        If TextBox1.Text = "" And TextBox2.Text = "" And TextBox3.Text = "" Then
            If KUL.PRM_Tipi = "Uzak İnternet (ADSL) Kullanıcısı" Then
                If SORU("Uyarı", "Tüm stokları listelemek zaman alabilir. Devam edilsin mi ?", "HE") = XL_Hayir Then
                    TextBox1.Focus()
                    Exit Sub
                End If
            End If

        End If

        ' The connector placed between the second and third conditions. It comes from whichever
        ' radio button is checked.
        If RadioButton1.Checked Then P = " AND "
        If RadioButton2.Checked Then P = " OR "

        ' The first row counts only when a field and an operator are both chosen and TextBox1 is
        ' not blank after Trim. The text that goes into the SQL is the untrimmed TextBox1.Text.
        If Not ComboBox1.GetItemText(ComboBox1.SelectedItem).ToString = "" Then

            If Not ComboBox4.GetItemText(ComboBox4.SelectedItem).ToString = "" Then
                If Not Trim(TextBox1.Text) = "" Then

                    ' Turns the visible heading into a qualified column. "Yayın Evi" and "Yazar"
                    ' point to a_adi of the joined yayinevi and yazar tables, and every other
                    ' heading points to a stok column. The headings come from tbl_arasira through
                    ' form_ilkle. A heading not listed here leaves YER unchanged, which is "" for
                    ' this first row.
                    Select Case ComboBox1.GetItemText(ComboBox1.SelectedItem).ToString

                        Case "Kodu"
                            YER = eyaz.KUL.tfrm & "stok.a_kod"
                        Case "Adı"
                            YER = eyaz.KUL.tfrm & "stok.a_adi"
                        Case "Alternatif Adı"
                            YER = eyaz.KUL.tfrm & "stok.a_aadi"
                        Case "Türü"
                            YER = eyaz.KUL.tfrm & "stok.a_tur"
                        Case "Barkod"
                            YER = eyaz.KUL.tfrm & "stok.a_barkod"
                        Case "Özel Kod"
                            YER = eyaz.KUL.tfrm & "stok.a_okod"
                        Case "Grup1"
                            YER = eyaz.KUL.tfrm & "stok.a_grup1"
                        Case "Grup2"
                            YER = eyaz.KUL.tfrm & "stok.a_grup2"
                        Case "Grup3"
                            YER = eyaz.KUL.tfrm & "stok.a_grup3"
                        Case "Grup4"
                            YER = eyaz.KUL.tfrm & "stok.a_grup4"
                        Case "Grup5"
                            YER = eyaz.KUL.tfrm & "stok.a_grup5"
                        Case "Grup6"
                            YER = eyaz.KUL.tfrm & "stok.a_grup6"
                        Case "Yayın Evi"
                            YER = eyaz.KUL.tfrm & "yayinevi.a_adi"
                        Case "Yazar"
                            YER = eyaz.KUL.tfrm & "yazar.a_adi"
                        Case "Raf Yeri"
                            YER = eyaz.KUL.tfrm & "stok.a_raf"
                    End Select

                    ' Sets the operator and the wildcards. "Benzer" becomes LIKE with a trailing
                    ' %, plus a leading % when CheckBox1 is checked. Typing "kal" therefore gives
                    ' LIKE 'kal%' (starts with) or LIKE '%kal%' (contains). The other four
                    ' operators compare the quoted value exactly, with no wildcards.
                    Select Case ComboBox4.GetItemText(ComboBox4.SelectedItem).ToString

                        Case "Eşit"
                            SDEYER = "=" : ORT = "" : BAS = ""
                        Case "Benzer"
                            SDEYER = "Like" : ORT = "%"
                            If CheckBox1.Checked = True Then BAS = "%" Else BAS = ""
                        Case "Eşit Değil"
                            SDEYER = "<>" : ORT = "" : BAS = ""
                        Case "Büyük"
                            SDEYER = ">" : ORT = "" : BAS = ""
                        Case "Küçük"
                            SDEYER = "<" : ORT = "" : BAS = ""
                    End Select

                    ' Single quotes in the input are doubled so the literal stays closed: O'Neil
                    ' becomes 'O''Neil'. With field "Adı", operator "Benzer", CheckBox1 off and
                    ' text "kal", the result is " Where " + prefix + "stok.a_adi Like 'kal%'".
                    SSART = " Where " & YER & " " & SDEYER & " '" & BAS & TextBox1.Text.Replace("'", "''") & ORT & "'"

                End If
            End If
        End If

        ' The second row uses the same mapping. It overwrites YER, SDEYER, BAS and ORT when its
        ' choices match, so no value from the first row is carried over in that case.
        If Not ComboBox2.GetItemText(ComboBox2.SelectedItem).ToString = "" Then
            If Not ComboBox3.GetItemText(ComboBox3.SelectedItem).ToString = "" Then
                If Not (Trim(TextBox2.Text) = "") Then
                    Select Case ComboBox2.GetItemText(ComboBox2.SelectedItem).ToString
                        Case "Kodu"
                            YER = eyaz.KUL.tfrm & "stok.a_kod"
                        Case "Adı"
                            YER = eyaz.KUL.tfrm & "stok.a_adi"
                        Case "Alternatif Adı"
                            YER = eyaz.KUL.tfrm & "stok.a_aadi"
                        Case "Türü"
                            YER = eyaz.KUL.tfrm & "stok.a_tur"
                        Case "Barkod"
                            YER = eyaz.KUL.tfrm & "stok.a_barkod"
                        Case "Özel Kod"
                            YER = eyaz.KUL.tfrm & "stok.a_okod"
                        Case "Grup1"
                            YER = eyaz.KUL.tfrm & "stok.a_grup1"
                        Case "Grup2"
                            YER = eyaz.KUL.tfrm & "stok.a_grup2"
                        Case "Grup3"
                            YER = eyaz.KUL.tfrm & "stok.a_grup3"
                        Case "Grup4"
                            YER = eyaz.KUL.tfrm & "stok.a_grup4"
                        Case "Grup5"
                            YER = eyaz.KUL.tfrm & "stok.a_grup5"
                        Case "Grup6"
                            YER = eyaz.KUL.tfrm & "stok.a_grup6"
                        Case "Yayın Evi"
                            YER = eyaz.KUL.tfrm & "yayinevi.a_adi"
                        Case "Yazar"
                            YER = eyaz.KUL.tfrm & "yazar.a_adi"
                        Case "Raf Yeri"
                            YER = eyaz.KUL.tfrm & "stok.a_raf"
                    End Select
                    Select Case ComboBox3.GetItemText(ComboBox3.SelectedItem).ToString
                        Case "Eşit"
                            SDEYER = "=" : ORT = "" : BAS = ""
                        Case "Benzer"
                            SDEYER = "Like" : ORT = "%"
                            If CheckBox1.Checked = True Then BAS = "%" Else BAS = ""
                        Case "Eşit Değil"
                            SDEYER = "<>" : ORT = "" : BAS = ""
                        Case "Büyük"
                            SDEYER = ">" : ORT = "" : BAS = ""
                        Case "Küçük"
                            SDEYER = "<" : ORT = "" : BAS = ""
                    End Select
                    ' If the first row added nothing, this row opens the clause with " Where ".
                    ' Otherwise it is appended after the connector in P, for example " Where A AND
                    ' B".
                    If SSART = "" Then
                        SSART = " Where " & YER & " " & SDEYER & " '" & BAS & TextBox2.Text.Replace("'", "''") & ORT & "'"
                    Else
                        SSART = SSART & P & YER & " " & SDEYER & " '" & BAS & TextBox2.Text.Replace("'", "''") & ORT & "'"
                    End If
                End If
            End If
        End If

        ' Third row, handled the same way as the second and joined with the same connector. Two OR
        ' rows and one AND row cannot be mixed, because P applies to both joins.
        If Not ComboBox5.GetItemText(ComboBox5.SelectedItem).ToString = "" Then
            If Not ComboBox6.GetItemText(ComboBox6.SelectedItem).ToString = "" Then
                If Not (Trim(TextBox3.Text) = "") Then
                    Select Case ComboBox5.GetItemText(ComboBox5.SelectedItem).ToString
                        Case "Kodu"
                            YER = eyaz.KUL.tfrm & "stok.a_kod"
                        Case "Adı"
                            YER = eyaz.KUL.tfrm & "stok.a_adi"
                        Case "Alternatif Adı"
                            YER = eyaz.KUL.tfrm & "stok.a_aadi"
                        Case "Türü"
                            YER = eyaz.KUL.tfrm & "stok.a_tur"
                        Case "Barkod"
                            YER = eyaz.KUL.tfrm & "stok.a_barkod"
                        Case "Özel Kod"
                            YER = eyaz.KUL.tfrm & "stok.a_okod"
                        Case "Grup1"
                            YER = eyaz.KUL.tfrm & "stok.a_grup1"
                        Case "Grup2"
                            YER = eyaz.KUL.tfrm & "stok.a_grup2"
                        Case "Grup3"
                            YER = eyaz.KUL.tfrm & "stok.a_grup3"
                        Case "Grup4"
                            YER = eyaz.KUL.tfrm & "stok.a_grup4"
                        Case "Grup5"
                            YER = eyaz.KUL.tfrm & "stok.a_grup5"
                        Case "Grup6"
                            YER = eyaz.KUL.tfrm & "stok.a_grup6"
                        Case "Yayın Evi"
                            YER = eyaz.KUL.tfrm & "yayinevi.a_adi"
                        Case "Yazar"
                            YER = eyaz.KUL.tfrm & "yazar.a_adi"
                        Case "Raf Yeri"
                            YER = eyaz.KUL.tfrm & "stok.a_raf"
                    End Select
                    Select Case ComboBox6.GetItemText(ComboBox6.SelectedItem).ToString
                        Case "Eşit"
                            SDEYER = "=" : ORT = "" : BAS = ""
                        Case "Benzer"
                            SDEYER = "Like" : ORT = "%"
                            If CheckBox1.Checked = True Then BAS = "%" Else BAS = ""
                        Case "Eşit Değil"
                            SDEYER = "<>" : ORT = "" : BAS = ""
                        Case "Büyük"
                            SDEYER = ">" : ORT = "" : BAS = ""
                        Case "Küçük"
                            SDEYER = "<" : ORT = "" : BAS = ""
                    End Select
                    'SORGUYA EKLEME
                    If SSART = "" Then
                        SSART = " Where " & YER & " " & SDEYER & " '" & BAS & TextBox3.Text.Replace("'", "''") & ORT & "'"
                    Else
                        SSART = SSART & P & YER & " " & SDEYER & " '" & BAS & TextBox3.Text.Replace("'", "''") & ORT & "'"
                    End If
                End If
            End If
        End If

        ' Mid(SSART, 8) drops the seven characters of " Where " and keeps the existing condition.
        ' That condition is then wrapped in parentheses so the type filter applies to all of it.
        ' For example " Where A OR B" becomes " Where (A OR B) AND a_tur = 'MALZEME'". Without the
        ' parentheses, AND would bind only to B.
        If STU = "MALZEME" Then
            If SSART = "" Then
                SSART = " Where a_tur = 'MALZEME'"
            Else
                SSART = " Where (" & Mid(SSART, 8) & ") AND a_tur = 'MALZEME'"
            End If
        End If

        If STU = "" Then
            If Not SSART = "" Then
                SSART = SSART
            End If
        End If

        '###############################
        P = "" : P = "SELECT a_proje, a_form, a_dgvname, a_colname, a_userid, a_sira, a_genislik" : P &= " FROM tbl_DGV_COL_SET"
        ' Layout rows are looked up by the fixed project 'T-SET', this form's Name, the grid name
        ' 'DGV1' and the user id. Val turns KUL.KOD into a number, and a non-numeric code becomes
        ' 0.
        P &= " WHERE " : P &= " (a_proje = 'T-SET') AND " : P &= " (a_form = '" & Me.Name & "') AND " : P &= " (a_dgvname = 'DGV1') AND "
        P &= " (a_userid = " & (Val(eyaz.KUL.KOD)) & ")" : P &= " ORDER BY a_sira"
        ' Returns the saved column order, sorted by a_sira, for this user and this grid. An empty
        ' result means no layout is saved.
        DT = eyaz.SQL_TABLO(P)
        '###############################
        If Not DT.Rows.Count = 0 Then 'KAYITLI BİR GRID DÜZENİ VAR İSE
            ' When a layout exists, the SELECT list follows the saved a_colname order. A name not
            ' listed in the If chain adds nothing. Each listed name adds its column with a
            ' trailing comma, and the last comma is removed after the loop.
            P = "" : P = "SELECT   "
            For I = 0 To DT.Rows.Count - 1
                Dim KOLONADI As String = NULA(DT, I, "a_colname")

                If KOLONADI = "a_kod" Then
                    P = P & " " & eyaz.KUL.tfrm & "stok.a_kod,"
                ElseIf KOLONADI = "a_adi" Then
                    P = P & " " & eyaz.KUL.tfrm & "stok.a_adi,"
                ElseIf KOLONADI = "a_tur" Then
                    P = P & " " & eyaz.KUL.tfrm & "stok.a_tur,"
                ElseIf KOLONADI = "a_id" Then
                    P = P & " " & eyaz.KUL.tfrm & "stok.a_id,"
                ElseIf KOLONADI = "a_kalan" Then
                    P = P & " " & eyaz.KUL.tfrm & "stok.a_kalan,"
                ElseIf KOLONADI = "a_barkod" Then
                    P = P & " " & eyaz.KUL.tfrm & "stok.a_barkod,"
                ElseIf KOLONADI = "a_okod" Then
                    P = P & " " & eyaz.KUL.tfrm & "stok.a_okod,"
                ElseIf KOLONADI = "a_afiyat" Then
                    P = P & " " & eyaz.KUL.tfrm & "stok.a_afiyat,"
                ElseIf KOLONADI = "a_sfiyat" Then
                    P = P & " " & eyaz.KUL.tfrm & "stok.a_sfiyat,"
                ElseIf KOLONADI = "a_grup1" Then
                    P = P & " " & eyaz.KUL.tfrm & "stok.a_grup1,"
                ElseIf KOLONADI = "a_grup2" Then
                    P = P & " " & eyaz.KUL.tfrm & "stok.a_grup2,"
                ElseIf KOLONADI = "a_grup3" Then
                    P = P & " " & eyaz.KUL.tfrm & "stok.a_grup3,"
                ElseIf KOLONADI = "yazar_adi" Then
                    ' The author and publisher names are aliased to yazar_adi and yayin_adi. Both
                    ' joined tables have a column called a_adi, and these aliases are the names
                    ' the grid columns and Renklendir use.
                    P = P & " " & eyaz.KUL.tfrm & "yazar.a_adi AS yazar_adi,"
                ElseIf KOLONADI = "yayin_adi" Then 'YAYIN_ADI KOLONU 
                    P = P & " " & eyaz.KUL.tfrm & "yayinevi.a_adi AS yayin_adi,"
                ElseIf KOLONADI = "a_aadi" Then 'ALTERNATİF ADI KOLONU 
                    P = P & " " & eyaz.KUL.tfrm & "stok.a_aadi,"
                ElseIf KOLONADI = "a_marka" Then 'MARKA KOLONU 
                    P = P & " " & eyaz.KUL.tfrm & "stok.a_marka,"
                ElseIf KOLONADI = "a_model" Then 'MODEL KOLONU 
                    P = P & " " & eyaz.KUL.tfrm & "stok.a_model,"
                ElseIf KOLONADI = "a_raf" Then 'RAF YERİ KOLONU 
                    P = P & " " & eyaz.KUL.tfrm & "stok.a_raf,"
                ElseIf KOLONADI = "a_grup4" Then 'GRUP (4) KOLONU 
                    P = P & " " & eyaz.KUL.tfrm & "stok.a_grup4,"
                ElseIf KOLONADI = "a_grup5" Then 'GRUP (5) KOLONU 
                    P = P & " " & eyaz.KUL.tfrm & "stok.a_grup5,"
                ElseIf KOLONADI = "a_grup6" Then 'GRUP (6) KOLONU 
                    P = P & " " & eyaz.KUL.tfrm & "stok.a_grup6,"
                ElseIf KOLONADI = "a_birim" Then 'BİRİM KOLONU 
                    P = P & " " & eyaz.KUL.tfrm & "stok.a_birim,"
                ElseIf KOLONADI = "a_ofiyat1" Then 'ÖZEL FİYAT (1) KOLONU 
                    P = P & " " & eyaz.KUL.tfrm & "stok.a_ofiyat1,"
                ElseIf KOLONADI = "a_ofiyat2" Then 'ÖZEL FİYAT (2) KOLONU 
                    P = P & " " & eyaz.KUL.tfrm & "stok.a_ofiyat2,"
                ElseIf KOLONADI = "a_ofiyat3" Then 'ÖZEL FİYAT (3) KOLONU 
                    P = P & " " & eyaz.KUL.tfrm & "stok.a_ofiyat3,"
                ElseIf KOLONADI = "a_ofiyat4" Then 'ÖZEL FİYAT (4) KOLONU 
                    P = P & " " & eyaz.KUL.tfrm & "stok.a_ofiyat4,"
                ElseIf KOLONADI = "a_ofiyat5" Then 'ÖZEL FİYAT (5) KOLONU 
                    P = P & " " & eyaz.KUL.tfrm & "stok.a_ofiyat5,"
                ElseIf KOLONADI = "a_ofiyat6" Then 'ÖZEL FİYAT (6) KOLONU 
                    P = P & " " & eyaz.KUL.tfrm & "stok.a_ofiyat6,"
                End If
            Next
            ' Drops the final comma. For example "SELECT    x.a_kod, x.a_adi," becomes "SELECT
            ' x.a_kod, x.a_adi".
            P = Mid(P, 1, Len(P) - 1)
        Else
            ' Default list used when no layout is saved: all 28 columns in the same order as the
            ' grid columns. The last entry has no comma, so no trimming is needed.
            P = "" : P = "SELECT "
            P = P & " " & eyaz.KUL.tfrm & "stok.a_kod, "
            P = P & " " & eyaz.KUL.tfrm & "stok.a_adi, "
            P = P & " " & eyaz.KUL.tfrm & "stok.a_tur, "
            P = P & " " & eyaz.KUL.tfrm & "stok.a_id, "
            P = P & " " & eyaz.KUL.tfrm & "stok.a_kalan, "
            P = P & " " & eyaz.KUL.tfrm & "stok.a_barkod, "
            P = P & " " & eyaz.KUL.tfrm & "stok.a_okod, "
            P = P & " " & eyaz.KUL.tfrm & "stok.a_afiyat, "
            P = P & " " & eyaz.KUL.tfrm & "stok.a_sfiyat, "
            P = P & " " & eyaz.KUL.tfrm & "stok.a_grup1, "
            P = P & " " & eyaz.KUL.tfrm & "stok.a_grup2, "
            P = P & " " & eyaz.KUL.tfrm & "stok.a_grup3, "
            P = P & " " & eyaz.KUL.tfrm & "yazar.a_adi AS yazar_adi, "
            P = P & " " & eyaz.KUL.tfrm & "yayinevi.a_adi AS yayin_adi, "
            P = P & " " & eyaz.KUL.tfrm & "stok.a_aadi, "
            P = P & " " & eyaz.KUL.tfrm & "stok.a_marka, "
            P = P & " " & eyaz.KUL.tfrm & "stok.a_model, "
            P = P & " " & eyaz.KUL.tfrm & "stok.a_raf, "
            P = P & " " & eyaz.KUL.tfrm & "stok.a_grup4, "
            P = P & " " & eyaz.KUL.tfrm & "stok.a_grup5, "
            P = P & " " & eyaz.KUL.tfrm & "stok.a_grup6, "
            P = P & " " & eyaz.KUL.tfrm & "stok.a_birim, "
            P = P & " " & eyaz.KUL.tfrm & "stok.a_ofiyat1, "
            P = P & " " & eyaz.KUL.tfrm & "stok.a_ofiyat2, "
            P = P & " " & eyaz.KUL.tfrm & "stok.a_ofiyat3, "
            P = P & " " & eyaz.KUL.tfrm & "stok.a_ofiyat4, "
            P = P & " " & eyaz.KUL.tfrm & "stok.a_ofiyat5, "
            P = P & " " & eyaz.KUL.tfrm & "stok.a_ofiyat6 "
        End If

        ' Both joins are LEFT OUTER, so stock rows without a publisher or author are still listed,
        ' with empty yayin_adi and yazar_adi. Each join matches stok.a_yayinevi or stok.a_yazar to
        ' the a_id of the joined table.
        P = P & " FROM " & eyaz.KUL.tfrm & "stok LEFT OUTER JOIN"
        P = P & " " & eyaz.KUL.tfrm & "yayinevi ON " & eyaz.KUL.tfrm & "stok.a_yayinevi = " & eyaz.KUL.tfrm & "yayinevi.a_id LEFT OUTER JOIN"
        P = P & " " & eyaz.KUL.tfrm & "yazar ON " & eyaz.KUL.tfrm & "stok.a_yazar = " & eyaz.KUL.tfrm & "yazar.a_id"
        ' SSART can be "", which gives an unfiltered list. Results are always sorted by stock
        ' code.
        P = P & SSART
        P = P & " order by " & eyaz.KUL.tfrm & "stok.a_kod"
        FARE(Me, 1)
        ' Grid columns are created only when DGV1 has none yet. Load normally builds them first,
        ' so this block runs only if Load did not. Each Kolon_Ekle passes a column name that
        ' matches a name in the SELECT, and the indices 0 to 27 set the display order. KOLON_OKU
        ' is called right after with the same "DGV1" name that the layout queries use.
        If DGV1.ColumnCount <= 0 Then
            Dim FONT As New Font("Arial", 10, FontStyle.Bold)
            Dim ZIZGARA As New IZGARA2
            ZIZGARA.Kolon_Ekle(DGV1, "T", 0, "Stok Kodu", "a_kod", 120, 50, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 1, "Stok Adı", "a_adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 2, "Türü", "a_tur", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 3, "Stok Id", "a_id", 5, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 4, "Miktar", "a_kalan", 70, 20, "0", "", 4, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 5, "Barkod", "a_barkod", 70, 30, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 6, "Özel Kodu", "a_okod", 90, 50, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 7, "Alış Fiyatı", "a_afiyat", 5, 20, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 8, "Satış Fiyatı", "a_sfiyat", 120, 20, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 9, "Grup (1)", "a_grup1", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 10, "Grup (2)", "a_grup2", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 11, "Grup (3)", "a_grup3", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 12, "Eser Sahibi", "yazar_adi", 120, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 13, "Yayıncısı", "yayin_adi", 120, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 14, "Alternatif Adı", "a_aadi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 15, "Markası", "a_marka", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 16, "Modeli", "a_model", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 17, "Raf Yeri", "a_raf", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 18, "Grup (4)", "a_grup4", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 19, "Grup (5)", "a_grup5", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 20, "Grup (6)", "a_grup6", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 21, "Birim", "a_birim", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 22, "Özel Fiyat (1)", "a_ofiyat1", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 23, "Özel Fiyat (2)", "a_ofiyat2", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 24, "Özel Fiyat (3)", "a_ofiyat3", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 25, "Özel Fiyat (4)", "a_ofiyat4", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 26, "Özel Fiyat (5)", "a_ofiyat5", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 27, "Özel Fiyat (6)", "a_ofiyat6", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            KOLON_OKU("DGV1", DGV1, Me)
        End If

        ' The query goes to SQL_TABLO with TABLO as its second argument. Binding the new table
        ' replaces whatever the grid showed before.
        DT = SQL_TABLO(P, TABLO)
        DGV1.DataSource = DT

        ' Rows are coloured only when parameter 042 returns XL_Evet. TV1_AfterSelect and
        ' DGV1_Sorted use the same test.
        If Parametre(-1, "042") = eyaz.XL_Evet Then
            Renklendir()
        End If
        FARE(Me, 0)
        ' The title carries the number of rows found, for example "( Bulunan Kayıt Sayısı : 12 )".
        ' The tree filter writes its own title without "(Sabit)".
        Me.Text = "Stok Listesi (Sabit)    ( Bulunan Kayıt Sayısı : " & DT.Rows.Count & " ) "
    End Sub
    ''' <summary>
    ''' Hands the current grid row to the caller. All five outputs are first set to "", so any early
    ''' exit leaves them empty. On an empty grid CurrentCell is Nothing, reading RowIndex throws,
    ''' and the first Catch shows a warning. The form stays open after a pick: only the close paths
    ''' dispose it.
    ''' </summary>
    Sub sec()
        Dim ST As Object = New Object
        Dim IA As EventArgs = New EventArgs
        KOD = "" : ADI = "" : TUR = "" : ID = "" : BARKOD = ""
        Try
            ' A negative row index ends the method silently with the outputs still empty.
            If DGV1.CurrentCell.RowIndex < 0 Then
                Exit Sub
            End If

            ' NULA reads by column name from the current row, so a_kod, a_adi, a_id, a_barkod and
            ' a_tur must be grid columns. Kolon_Ekle creates all five.
            KOD = NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_kod") 'stok kodu
            ADI = NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_adi") 'stok adı
            ID = NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_id") 'stok ID'si
            BARKOD = NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_barkod") 'stok BARKOD'u
            TUR = NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_tur") 'stok TÜRÜ.
        Catch ex As Exception
            SORU("Uyarı", "Seçilmek istenilen kayıt belirtilmemiş.", "T")
            Exit Sub
        End Try

        Try
            ' With CTUR "STOK", the code is written into the caller's TEXTBOX1 and the caller's
            ' B_BUL_Click runs with a fresh object and a fresh EventArgs, so the caller searches
            ' at once. Both calls are late-bound, and a missing member lands in the Catch below.
            If CTUR = "STOK" Then
                CAGIRAN.TEXTBOX1.TEXT = KOD
                CAGIRAN.B_BUL_Click(ST, IA)
            Else
                ' In the other case the caller is focused first and the code then goes into
                ' METINKUTU, which takes the focus. The user ends up on the target box rather than
                ' on this form.
                CAGIRAN.Focus()
                METINKUTU.TEXT = KOD
                METINKUTU.Focus()
            End If

        Catch ex As Exception
            SORU("Uyarı", "Seçilmek istenilen kayıt belirtilmemiş.", "T")
        End Try
    End Sub
    ''' <summary>
    ''' Fills the search combos. The current ComboBox1 text is saved and restored afterwards so that
    ''' an earlier field choice survives. ComboBox1, ComboBox2 and ComboBox5 are cleared and
    ''' refilled with an empty entry plus the headings of tbl_arasira rows whose a_modul is 'STOK',
    ''' in a_sira order. ComboBox3, ComboBox4 and ComboBox6 each get the six fixed operator entries.
    ''' </summary>
    Sub form_ilkle()
        Dim ALAN, SSQL As String
        ALAN = "" : SSQL = ""
        Dim DT As New DataTable
        Dim I As Int64 = 0
        Try
            ALAN = ComboBox1.Text
        Catch ex As Exception
        End Try
        ComboBox1.Items.Clear()
        ComboBox2.Items.Clear()
        ComboBox5.Items.Clear()
        ' Index 0 of each field combo is an empty entry. STOK_ARA skips a criterion row whose
        ' field text is empty, so choosing it switches that row off.
        ComboBox1.Items.Add("")
        ComboBox2.Items.Add("")
        ComboBox5.Items.Add("")
        ' Only headings that match a Case label in STOK_ARA produce a column. Any other heading
        ' shown here leaves that row's column empty.
        SSQL = "" : SSQL = "SELECT a_modul, a_baslik, a_sira" : SSQL &= " FROM tbl_arasira" : SSQL &= " WHERE (a_modul = 'STOK')" : SSQL &= " ORDER BY a_sira"
        DT = eyaz.SQL_TABLO(SSQL, "T", False, False, False)
        For I = 0 To DT.Rows.Count - 1
            ComboBox1.Items.Add(NULA(DT, I, "a_baslik"))
            ComboBox2.Items.Add(NULA(DT, I, "a_baslik"))
            ComboBox5.Items.Add(NULA(DT, I, "a_baslik"))
        Next I
        ComboBox4.Items.Add("")
        ComboBox4.Items.Add("Eşit")
        ComboBox4.Items.Add("Benzer")
        ComboBox4.Items.Add("Eşit Değil")
        ComboBox4.Items.Add("Büyük")
        ComboBox4.Items.Add("Küçük")
        ComboBox3.Items.Add("")
        ComboBox3.Items.Add("Eşit")
        ComboBox3.Items.Add("Benzer")
        ComboBox3.Items.Add("Eşit Değil")
        ComboBox3.Items.Add("Büyük")
        ComboBox3.Items.Add("Küçük")
        ComboBox6.Items.Add("")
        ComboBox6.Items.Add("Eşit")
        ComboBox6.Items.Add("Benzer")
        ComboBox6.Items.Add("Eşit Değil")
        ComboBox6.Items.Add("Büyük")
        ComboBox6.Items.Add("Küçük")
        ' Setting Text on a DropDownList selects an item only if an entry with exactly that text
        ' exists. "Adı" therefore takes effect only if tbl_arasira has that heading.
        ' Each list starts on its empty item: STOK_ARA reads GetItemText(SelectedItem), which Mono
        ' cannot give for no selection.
        ComboBox1.SelectedIndex = 0 : ComboBox2.SelectedIndex = 0 : ComboBox3.SelectedIndex = 0 : ComboBox5.SelectedIndex = 0 : ComboBox6.SelectedIndex = 0
        If ALAN = "" Then
            ComboBox1.Text = "Adı"
        Else
            ComboBox1.Text = ALAN
        End If
        ' "Benzer" is the default operator, so typing into TextBox1 and pressing Enter runs a LIKE
        ' search: starts-with, or contains when CheckBox1 is checked.
        ComboBox4.Text = "Benzer"
    End Sub

    ''' <summary>
    ''' The search button just runs STOK_ARA. Enter in TextBox1 and Alt+B reach the same method.
    ''' </summary>
    Private Sub XBUL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XBUL.Click
        STOK_ARA()
    End Sub
    ''' <summary>
    ''' Cancel: Tag "CIK" plus five empty outputs lets the caller tell a cancel from a pick. Dispose
    ''' closes the form. Escape in TextBox1 and Alt+C take the same path.
    ''' </summary>
    Private Sub XCIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XCIK.Click
        Me.Tag = "CIK" : KOD = "" : ADI = "" : TUR = "" : ID = "" : BARKOD = "" : Me.Dispose()
    End Sub

    'F3 yapıldığında bu formun aktif olmasını sağlar.
    Private Sub STOK_Y_0_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Sets focus each time the form is activated. Plain "F3" goes to TextBox1 for typing. The
        ' SHIFT and CONTROL variants go to the grid, which Load has already filled from ARA_DEG.
        Select Case ARA_TUR
            Case "F3"
                TextBox1.Focus()
            Case "F3, SHİFT"
                DGV1.Focus()
            Case "F3, CONTROL"
                DGV1.Focus()
        End Select
    End Sub
    Private Sub STOK_Y_0_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    End Sub
    Private Sub STOK_Y_0_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Alt+S picks, Alt+B searches and Alt+C cancels. The cancel line repeats XCIK_Click's
        ' steps.
        If e.Alt And e.KeyCode = Keys.S Then : sec() : End If
        If e.Alt And e.KeyCode = Keys.B Then : STOK_ARA() : End If
        If e.Alt And e.KeyCode = Keys.C Then : Me.Tag = "CIK" : KOD = "" : ADI = "" : TUR = "" : ID = "" : BARKOD = "" : Me.Dispose() : End If
    End Sub
    ''' <summary>
    ''' Prepares the form on first load. It builds the 28 grid columns if none exist, fills the
    ''' combos, and reads parameter 021 into CheckBox1, which STOK_ARA uses for the leading
    ''' wildcard. Parameter 036 sets Panel2's width and starts the tree load. Finally, ARA_TUR may
    ''' start an immediate search.
    ''' </summary>
    Private Sub STOK_Y_0_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ska As String
        If DGV1.ColumnCount <= 0 Then
            Dim FONT As New Font("Arial", 10, FontStyle.Bold)
            Dim ZIZGARA As New IZGARA2
            ZIZGARA.Kolon_Ekle(DGV1, "T", 0, "Stok Kodu", "a_kod", 120, 50, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 1, "Stok Adı", "a_adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 2, "Türü", "a_tur", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 3, "Stok Id", "a_id", 5, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 4, "Miktar", "a_kalan", 70, 20, "0", "", 4, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 5, "Barkod", "a_barkod", 70, 30, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 6, "Özel Kodu", "a_okod", 90, 50, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 7, "Alış Fiyatı", "a_afiyat", 5, 20, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 8, "Satış Fiyatı", "a_sfiyat", 120, 20, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 9, "Grup (1)", "a_grup1", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 10, "Grup (2)", "a_grup2", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 11, "Grup (3)", "a_grup3", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 12, "Eser Sahibi", "yazar_adi", 120, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 13, "Yayıncısı", "yayin_adi", 120, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 14, "Alternatif Adı", "a_aadi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 15, "Markası", "a_marka", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 16, "Modeli", "a_model", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 17, "Raf Yeri", "a_raf", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 18, "Grup (4)", "a_grup4", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 19, "Grup (5)", "a_grup5", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 20, "Grup (6)", "a_grup6", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 21, "Birim", "a_birim", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 22, "Özel Fiyat (1)", "a_ofiyat1", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 23, "Özel Fiyat (2)", "a_ofiyat2", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 24, "Özel Fiyat (3)", "a_ofiyat3", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 25, "Özel Fiyat (4)", "a_ofiyat4", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 26, "Özel Fiyat (5)", "a_ofiyat5", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 27, "Özel Fiyat (6)", "a_ofiyat6", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            KOLON_OKU("DGV1", DGV1, Me)
        End If

        form_ilkle()
        TextBox1.Focus()

        ' Only the exact string "1" checks the box. Any other return value leaves it unchecked.
        If Parametre(-1, "021") = "1" Then
            CheckBox1.Checked = True
        Else
            CheckBox1.Checked = False
        End If

        ' With "1", Panel2 is widened to 275 and Button1's click handler is triggered to load the
        ' category tree. Otherwise Panel2 stays at 25.
        If Parametre(-1, "036") = "1" Then
            Panel2.Width = 275
            Button1.PerformClick()
        Else
            Panel2.Width = 25
        End If

        ska = ARA_TUR
        Select Case ska
            Case "F3"
                'F3 ARAMA TUŞUNA GÖRE ÇALIŞAN
                'ARAMA SAYFASINDA F3'E BASINCA
            Case "F3, SHİFT"
                ' "F3, SHİFT" searches by the "Adı" heading and "F3, CONTROL" by "Kodu", both with
                ' ARA_DEG as a LIKE pattern. STOK_ARA runs inside Load, so the grid is already
                ' filled when the form first appears.
                ComboBox1.Text = "Adı"
                ComboBox4.Text = "Benzer"
                TextBox1.Text = ARA_DEG
                STOK_ARA()
                DGV1.Focus()
            Case "F3, CONTROL"
                ComboBox1.Text = "Kodu"
                ComboBox4.Text = "Benzer"
                TextBox1.Text = ARA_DEG
                STOK_ARA()
                DGV1.Focus()
        End Select

    End Sub
    Private Sub XSEC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XSEC.Click
        sec()
    End Sub
    ''' <summary>
    ''' Escape in the search box cancels the whole form, going through the same handler as the
    ''' cancel button.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                XCIK_Click(sender, e)
        End Select
    End Sub
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Enter (Chr(13)) is marked handled so the text box does not process it as well. The
        ' search then runs and focus moves to the grid, where a second Enter picks the current
        ' row.
        If e.KeyChar = Chr(13) Then : e.Handled = True : XBUL_Click(sender, e) : DGV1.Focus() : End If
    End Sub
    Private Sub ComboBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox1.KeyPress
        ' Enter steps ComboBox1, then ComboBox4, then TextBox1. Together with TextBox1's Enter and
        ' the grid's Enter, the user can choose a field, search and pick without the mouse.
        If e.KeyChar = Chr(13) Then : e.Handled = True : ComboBox4.Focus() : End If
    End Sub
    Private Sub ComboBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox4.KeyPress
        If e.KeyChar = Chr(13) Then : e.Handled = True : TextBox1.Focus() : End If
    End Sub
    ''' <summary>
    ''' A double-click anywhere on the grid picks the current row through sec.
    ''' </summary>
    Private Sub DGV1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV1.DoubleClick
        sec()
    End Sub
    Private Sub DGV1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter on the grid picks through XSEC_Click, which calls sec, and Escape returns
            ' focus to the search box. Both keys are marked handled.
            e.Handled = True : XSEC_Click(sender, e)
        ElseIf e.KeyCode = Keys.Escape Then
            e.Handled = True : TextBox1.Focus()
        End If
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Saves DGV1's column settings under the grid name "DGV1" and this form, then confirms.
        ' Label1_DoubleClick deletes tbl_DGV_COL_SET rows for the same form, grid and user.
        Tablo_Kolon_Kaydet("DGV1", DGV1, Me)
        SORU("Bilgi", "Tablo Kolon Ayarları Kaydedildi", "T")
        DGV1.Focus()
    End Sub

    'stoktur tablosundaki kayıtları treeview'e aktarır.
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim SSQL, GR1, GR2, GR3, GR4 As String
        SSQL = "" : GR1 = "" : GR2 = "" : GR3 = "" : GR4 = ""
        Dim DT1, DT2, DT3, DT4 As New DataTable
        Dim SIRA1, SIRA2, SIRA3, SIRA4 As Int32
        SIRA1 = 0 : SIRA2 = 0 : SIRA3 = 0 : SIRA4 = 0
        TV1.Nodes.Clear()
        ' Root node with key "0" and text "Ana". Every lookup below starts from Nodes("0").
        TV1.Nodes.Add("0", "Ana")
        SSQL = ""
        SSQL = "SELECT a_id, a_adi" : SSQL &= " FROM " & eyaz.KUL.tfrm & "stoktur" : SSQL &= " ORDER BY a_adi"
        DT1 = eyaz.SQL_TABLO(SSQL, "GR1", False, False, False)
        For SIRA1 = 0 To DT1.Rows.Count - 1
            GR1 = NULA(DT1, SIRA1, "a_id")
            ' Level 1 nodes are keyed by stoktur.a_id alone, for example "5". Their text is a_adi.
            TV1.Nodes("0").Nodes.Add(GR1, NULA(DT1, SIRA1, "a_adi"))
            SSQL = ""
            SSQL = "SELECT a_gid, a_id, a_adi" : SSQL &= " FROM " & eyaz.KUL.tfrm & "stoktur1"
            ' GR1 is inserted without quotes because it is the numeric a_id just read from
            ' stoktur.
            SSQL &= " Where a_gid = " & GR1 & ""
            SSQL &= " ORDER BY a_adi"
            DT2 = eyaz.SQL_TABLO(SSQL, "GR2", False, False, False)
            For SIRA2 = 0 To DT2.Rows.Count - 1
                ' Each child row's a_gid equals the GR1 used in its filter. Rebuilding the keys
                ' from the row therefore finds the node that was just added, for example
                ' Nodes("5") and then the new key "5.2".
                GR1 = NULA(DT2, SIRA2, "a_gid")
                GR2 = NULA(DT2, SIRA2, "a_id")
                TV1.Nodes("0").Nodes(GR1).Nodes.Add(GR1 & "." & GR2, NULA(DT2, SIRA2, "a_adi"))
                SSQL = ""
                SSQL = "SELECT a_gid, a_gid1, a_id, a_adi" : SSQL &= " FROM " & eyaz.KUL.tfrm & "stoktur2"
                SSQL &= " WHERE (a_gid = " & GR1 & ") AND (a_gid1 = " & GR2 & ")"
                SSQL &= " ORDER BY a_adi"
                DT3 = eyaz.SQL_TABLO(SSQL, "GR3", False, False, False)
                For SIRA3 = 0 To DT3.Rows.Count - 1
                    GR1 = NULA(DT3, SIRA3, "a_gid")
                    GR2 = NULA(DT3, SIRA3, "a_gid1")
                    GR3 = NULA(DT3, SIRA3, "a_id")
                    ' The key path grows one segment per level. A level 3 node with a_gid 5,
                    ' a_gid1 2 and a_id 7 is added under "5.2" with key "5.2.7".
                    TV1.Nodes("0").Nodes(GR1).Nodes(GR1 & "." & GR2).Nodes.Add(GR1 & "." & GR2 & "." & GR3, NULA(DT3, SIRA3, "a_adi"))
                    SSQL = ""
                    SSQL = "SELECT a_gid, a_gid1, a_gid2, a_id, a_adi" : SSQL &= " FROM " & eyaz.KUL.tfrm & "stoktur3"
                    SSQL &= " WHERE (a_gid = " & GR1 & ") AND (a_gid1 = " & GR2 & ") AND (a_gid2 = " & GR3 & ")"
                    SSQL &= " ORDER BY a_adi"
                    DT4 = eyaz.SQL_TABLO(SSQL, "GR4", False, False, False)
                    For SIRA4 = 0 To DT4.Rows.Count - 1
                        GR1 = NULA(DT4, SIRA4, "a_gid")
                        GR2 = NULA(DT4, SIRA4, "a_gid1")
                        GR3 = NULA(DT4, SIRA4, "a_gid2")
                        GR4 = NULA(DT4, SIRA4, "a_id")
                        TV1.Nodes("0").Nodes(GR1).Nodes(GR1 & "." & GR2).Nodes(GR1 & "." & GR2 & "." & GR3).Nodes.Add(GR1 & "." & GR2 & "." & GR3 & "." & GR4, NULA(DT4, SIRA4, "a_adi"))
                    Next SIRA4
                Next SIRA3
            Next SIRA2
        Next SIRA1
        ' Only the root is expanded, so the first-level categories show while deeper levels stay
        ' collapsed.
        TV1.Nodes("0").Expand()
    End Sub
    ''' <summary>
    ''' Fills the grid with the stock under the selected tree node. The filter compares node texts
    ''' with a_grup1 to a_grup4, so it matches category names and not ids. Level n adds one
    ''' condition per ancestor and for the node itself. The column list, joins, sorting, column
    ''' creation and colouring match STOK_ARA.
    ''' </summary>
    Private Sub TV1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TV1.AfterSelect
        Dim SSQL, P As String
        SSQL = "" : P = ""
        Dim DT As New DataTable
        Dim SIRA As Int32 = 0
        ' a_id <> 0 gives a base condition that every later part can extend with AND. Selecting
        ' the root at level 0 keeps only that base condition.
        P = " WHERE " & eyaz.KUL.tfrm & "stok.a_id <> 0 "
        If e.Node.Level = 1 Then
            P = P & "  AND " & eyaz.KUL.tfrm & "stok.a_grup1 = '" & e.Node.Text.Replace("'", "''") & "' "
            Me.Text = "Stok Listesi  " & e.Node.Text
        End If
        If e.Node.Level = 2 Then
            ' Example: selecting "Kalem" under "Kırtasiye" gives a_grup1 = 'Kırtasiye' AND a_grup2
            ' = 'Kalem'. Quotes in node texts are doubled the same way as in STOK_ARA.
            P = P & "  AND " & eyaz.KUL.tfrm & "stok.a_grup1 = '" & e.Node.Parent.Text.Replace("'", "''") & "' "
            P = P & "  AND " & eyaz.KUL.tfrm & "stok.a_grup2 = '" & e.Node.Text.Replace("'", "''") & "' "
            Me.Text = "Stok Listesi  " & e.Node.Parent.Text & "->" & e.Node.Text
        End If
        If e.Node.Level = 3 Then
            P = P & "  AND " & eyaz.KUL.tfrm & "stok.a_grup1 = '" & e.Node.Parent.Parent.Text.Replace("'", "''") & "' "
            P = P & "  AND " & eyaz.KUL.tfrm & "stok.a_grup2 = '" & e.Node.Parent.Text.Replace("'", "''") & "' "
            P = P & "  AND " & eyaz.KUL.tfrm & "stok.a_grup3 = '" & e.Node.Text.Replace("'", "''") & "' "
            Me.Text = "Stok Listesi  " & e.Node.Parent.Parent.Text & "->" & e.Node.Parent.Text & "->" & e.Node.Text
        End If
        If e.Node.Level = 4 Then
            P = P & "  AND " & eyaz.KUL.tfrm & "stok.a_grup1 = '" & e.Node.Parent.Parent.Parent.Text.Replace("'", "''") & "' "
            P = P & "  AND " & eyaz.KUL.tfrm & "stok.a_grup2 = '" & e.Node.Parent.Parent.Text.Replace("'", "''") & "' "
            P = P & "  AND " & eyaz.KUL.tfrm & "stok.a_grup3 = '" & e.Node.Parent.Text.Replace("'", "''") & "' "
            P = P & "  AND " & eyaz.KUL.tfrm & "stok.a_grup4 = '" & e.Node.Text.Replace("'", "''") & "' "
            Me.Text = "Stok Listesi  " & e.Node.Parent.Parent.Parent.Text & "->" & e.Node.Parent.Parent.Text & "->" & e.Node.Parent.Text & "->" & e.Node.Text
        End If
        '###############################
        SSQL = "" : SSQL = "SELECT a_proje, a_form, a_dgvname, a_colname, a_userid, a_sira, a_genislik" : SSQL &= " FROM tbl_DGV_COL_SET"
        SSQL &= " WHERE " : SSQL &= " (a_proje = 'T-SET') AND " : SSQL &= " (a_form = '" & Me.Name & "') AND " : SSQL &= " (a_dgvname = 'DGV1') AND "
        SSQL &= " (a_userid = " & (Val(eyaz.KUL.KOD)) & ")" : SSQL &= " ORDER BY a_sira"
        ' Same layout lookup as STOK_ARA: form Name, 'DGV1' and the numeric user id, ordered by
        ' a_sira.
        DT = eyaz.SQL_TABLO(SSQL)
        '###############################
        If Not DT.Rows.Count = 0 Then 'KAYITLI BİR GRID DÜZENİ VAR İSE
            ' Builds the column list from the saved layout, or from the fixed 28-column list when
            ' none is saved. Names outside the If chain are skipped, and each listed name ends
            ' with a comma.
            SSQL = "" : SSQL = "SELECT   "
            For SIRA = 0 To DT.Rows.Count - 1
                Dim KOLONADI As String = NULA(DT, SIRA, "a_colname")

                If KOLONADI = "a_kod" Then
                    SSQL = SSQL & " " & eyaz.KUL.tfrm & "stok.a_kod,"
                ElseIf KOLONADI = "a_adi" Then
                    SSQL = SSQL & " " & eyaz.KUL.tfrm & "stok.a_adi,"
                ElseIf KOLONADI = "a_tur" Then
                    SSQL = SSQL & " " & eyaz.KUL.tfrm & "stok.a_tur,"
                ElseIf KOLONADI = "a_id" Then
                    SSQL = SSQL & " " & eyaz.KUL.tfrm & "stok.a_id,"
                ElseIf KOLONADI = "a_kalan" Then
                    SSQL = SSQL & " " & eyaz.KUL.tfrm & "stok.a_kalan,"
                ElseIf KOLONADI = "a_barkod" Then
                    SSQL = SSQL & " " & eyaz.KUL.tfrm & "stok.a_barkod,"
                ElseIf KOLONADI = "a_okod" Then
                    SSQL = SSQL & " " & eyaz.KUL.tfrm & "stok.a_okod,"
                ElseIf KOLONADI = "a_afiyat" Then
                    SSQL = SSQL & " " & eyaz.KUL.tfrm & "stok.a_afiyat,"
                ElseIf KOLONADI = "a_sfiyat" Then
                    SSQL = SSQL & " " & eyaz.KUL.tfrm & "stok.a_sfiyat,"
                ElseIf KOLONADI = "a_grup1" Then
                    SSQL = SSQL & " " & eyaz.KUL.tfrm & "stok.a_grup1,"
                ElseIf KOLONADI = "a_grup2" Then
                    SSQL = SSQL & " " & eyaz.KUL.tfrm & "stok.a_grup2,"
                ElseIf KOLONADI = "a_grup3" Then
                    SSQL = SSQL & " " & eyaz.KUL.tfrm & "stok.a_grup3,"
                ElseIf KOLONADI = "yazar_adi" Then
                    SSQL = SSQL & " " & eyaz.KUL.tfrm & "yazar.a_adi AS yazar_adi,"
                ElseIf KOLONADI = "yayin_adi" Then 'YAYIN_ADI KOLONU 
                    SSQL = SSQL & " " & eyaz.KUL.tfrm & "yayinevi.a_adi AS yayin_adi,"
                ElseIf KOLONADI = "a_aadi" Then 'ALTERNATİF ADI KOLONU 
                    SSQL = SSQL & " " & eyaz.KUL.tfrm & "stok.a_aadi,"
                ElseIf KOLONADI = "a_marka" Then 'MARKA KOLONU 
                    SSQL = SSQL & " " & eyaz.KUL.tfrm & "stok.a_marka,"
                ElseIf KOLONADI = "a_model" Then 'MODEL KOLONU 
                    SSQL = SSQL & " " & eyaz.KUL.tfrm & "stok.a_model,"
                ElseIf KOLONADI = "a_raf" Then 'RAF YERİ KOLONU 
                    SSQL = SSQL & " " & eyaz.KUL.tfrm & "stok.a_raf,"
                ElseIf KOLONADI = "a_grup4" Then 'GRUP (4) KOLONU 
                    SSQL = SSQL & " " & eyaz.KUL.tfrm & "stok.a_grup4,"
                ElseIf KOLONADI = "a_grup5" Then 'GRUP (5) KOLONU 
                    SSQL = SSQL & " " & eyaz.KUL.tfrm & "stok.a_grup5,"
                ElseIf KOLONADI = "a_grup6" Then 'GRUP (6) KOLONU 
                    SSQL = SSQL & " " & eyaz.KUL.tfrm & "stok.a_grup6,"
                ElseIf KOLONADI = "a_birim" Then 'BİRİM KOLONU 
                    SSQL = SSQL & " " & eyaz.KUL.tfrm & "stok.a_birim,"
                ElseIf KOLONADI = "a_ofiyat1" Then 'ÖZEL FİYAT (1) KOLONU 
                    SSQL = SSQL & " " & eyaz.KUL.tfrm & "stok.a_ofiyat1,"
                ElseIf KOLONADI = "a_ofiyat2" Then 'ÖZEL FİYAT (2) KOLONU 
                    SSQL = SSQL & " " & eyaz.KUL.tfrm & "stok.a_ofiyat2,"
                ElseIf KOLONADI = "a_ofiyat3" Then 'ÖZEL FİYAT (3) KOLONU 
                    SSQL = SSQL & " " & eyaz.KUL.tfrm & "stok.a_ofiyat3,"
                ElseIf KOLONADI = "a_ofiyat4" Then 'ÖZEL FİYAT (4) KOLONU 
                    SSQL = SSQL & " " & eyaz.KUL.tfrm & "stok.a_ofiyat4,"
                ElseIf KOLONADI = "a_ofiyat5" Then 'ÖZEL FİYAT (5) KOLONU 
                    SSQL = SSQL & " " & eyaz.KUL.tfrm & "stok.a_ofiyat5,"
                ElseIf KOLONADI = "a_ofiyat6" Then 'ÖZEL FİYAT (6) KOLONU 
                    SSQL = SSQL & " " & eyaz.KUL.tfrm & "stok.a_ofiyat6,"
                End If

            Next SIRA
            ' Removes the trailing comma left by the loop.
            SSQL = Mid(SSQL, 1, Len(SSQL) - 1)
        Else
            SSQL = "" : SSQL = "SELECT "
            SSQL = SSQL & " " & eyaz.KUL.tfrm & "stok.a_kod, "
            SSQL = SSQL & " " & eyaz.KUL.tfrm & "stok.a_adi, "
            SSQL = SSQL & " " & eyaz.KUL.tfrm & "stok.a_tur, "
            SSQL = SSQL & " " & eyaz.KUL.tfrm & "stok.a_id, "
            SSQL = SSQL & " " & eyaz.KUL.tfrm & "stok.a_kalan, "
            SSQL = SSQL & " " & eyaz.KUL.tfrm & "stok.a_barkod, "
            SSQL = SSQL & " " & eyaz.KUL.tfrm & "stok.a_okod, "
            SSQL = SSQL & " " & eyaz.KUL.tfrm & "stok.a_afiyat, "
            SSQL = SSQL & " " & eyaz.KUL.tfrm & "stok.a_sfiyat, "
            SSQL = SSQL & " " & eyaz.KUL.tfrm & "stok.a_grup1, "
            SSQL = SSQL & " " & eyaz.KUL.tfrm & "stok.a_grup2, "
            SSQL = SSQL & " " & eyaz.KUL.tfrm & "stok.a_grup3, "
            SSQL = SSQL & " " & eyaz.KUL.tfrm & "yazar.a_adi AS yazar_adi, "
            SSQL = SSQL & " " & eyaz.KUL.tfrm & "yayinevi.a_adi AS yayin_adi, "
            SSQL = SSQL & " " & eyaz.KUL.tfrm & "stok.a_aadi, "
            SSQL = SSQL & " " & eyaz.KUL.tfrm & "stok.a_marka, "
            SSQL = SSQL & " " & eyaz.KUL.tfrm & "stok.a_model, "
            SSQL = SSQL & " " & eyaz.KUL.tfrm & "stok.a_raf, "
            SSQL = SSQL & " " & eyaz.KUL.tfrm & "stok.a_grup4, "
            SSQL = SSQL & " " & eyaz.KUL.tfrm & "stok.a_grup5, "
            SSQL = SSQL & " " & eyaz.KUL.tfrm & "stok.a_grup6, "
            SSQL = SSQL & " " & eyaz.KUL.tfrm & "stok.a_birim, "
            SSQL = SSQL & " " & eyaz.KUL.tfrm & "stok.a_ofiyat1, "
            SSQL = SSQL & " " & eyaz.KUL.tfrm & "stok.a_ofiyat2, "
            SSQL = SSQL & " " & eyaz.KUL.tfrm & "stok.a_ofiyat3, "
            SSQL = SSQL & " " & eyaz.KUL.tfrm & "stok.a_ofiyat4, "
            SSQL = SSQL & " " & eyaz.KUL.tfrm & "stok.a_ofiyat5, "
            SSQL = SSQL & " " & eyaz.KUL.tfrm & "stok.a_ofiyat6 "
        End If

        ' Same LEFT OUTER JOINs as in STOK_ARA. The tree filter in P follows the joins, and the
        ' rows are sorted by stock code.
        SSQL = SSQL & " FROM " & eyaz.KUL.tfrm & "stok LEFT OUTER JOIN"
        SSQL = SSQL & " " & eyaz.KUL.tfrm & "yayinevi ON " & eyaz.KUL.tfrm & "stok.a_yayinevi = " & eyaz.KUL.tfrm & "yayinevi.a_id LEFT OUTER JOIN"
        SSQL = SSQL & " " & eyaz.KUL.tfrm & "yazar ON " & eyaz.KUL.tfrm & "stok.a_yazar = " & eyaz.KUL.tfrm & "yazar.a_id"
        SSQL = SSQL & P
        SSQL = SSQL & " order by " & eyaz.KUL.tfrm & "stok.a_kod"
        FARE(Me, 1)
        ' The query runs before the grid columns are checked here, which makes no difference
        ' because the table is bound only afterwards.
        DT = eyaz.SQL_TABLO(SSQL, TABLO)
        If DGV1.ColumnCount <= 0 Then
            Dim FONT As New Font("Arial", 10, FontStyle.Bold)
            Dim ZIZGARA As New IZGARA2
            ZIZGARA.Kolon_Ekle(DGV1, "T", 0, "Stok Kodu", "a_kod", 120, 50, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 1, "Stok Adı", "a_adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 2, "Türü", "a_tur", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 3, "Stok Id", "a_id", 5, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 4, "Miktar", "a_kalan", 70, 20, "0", "", 4, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 5, "Barkod", "a_barkod", 70, 30, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 6, "Özel Kodu", "a_okod", 90, 50, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 7, "Alış Fiyatı", "a_afiyat", 5, 20, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 8, "Satış Fiyatı", "a_sfiyat", 120, 20, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 9, "Grup (1)", "a_grup1", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 10, "Grup (2)", "a_grup2", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 11, "Grup (3)", "a_grup3", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 12, "Eser Sahibi", "yazar_adi", 120, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 13, "Yayıncısı", "yayin_adi", 120, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 14, "Alternatif Adı", "a_aadi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 15, "Markası", "a_marka", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 16, "Modeli", "a_model", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 17, "Raf Yeri", "a_raf", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 18, "Grup (4)", "a_grup4", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 19, "Grup (5)", "a_grup5", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 20, "Grup (6)", "a_grup6", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 21, "Birim", "a_birim", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 22, "Özel Fiyat (1)", "a_ofiyat1", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 23, "Özel Fiyat (2)", "a_ofiyat2", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 24, "Özel Fiyat (3)", "a_ofiyat3", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 25, "Özel Fiyat (4)", "a_ofiyat4", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 26, "Özel Fiyat (5)", "a_ofiyat5", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            ZIZGARA.Kolon_Ekle(DGV1, "T", 27, "Özel Fiyat (6)", "a_ofiyat6", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DarkBlue, DataGridViewColumnSortMode.Automatic, FONT)
            KOLON_OKU("DGV1", DGV1, Me)
        End If

        ' Binding replaces the previous result, then parameter 042 decides whether negative-stock
        ' rows are coloured.
        DGV1.DataSource = DT
        If Parametre(-1, "042") = eyaz.XL_Evet Then
            Renklendir()
        End If

        FARE(Me, 0)
        ' The final title shows the number of rows found.
        Me.Text = "Stok Listesi     ( Bulunan Kayıt Sayısı : " & DT.Rows.Count & " ) "
    End Sub
    Private Sub DGV1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellContentClick
    End Sub
    ''' <summary>
    ''' After the user sorts by a column header, the colouring is applied again under the same
    ''' parameter 042 test.
    ''' </summary>
    Private Sub DGV1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV1.Sorted
        If Parametre(-1, "042") = eyaz.XL_Evet Then
            Renklendir()
        End If
    End Sub
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
    End Sub
    ''' <summary>
    ''' Asks before deleting, and a XL_Hayir answer leaves everything as it is. The delete removes
    ''' this user's saved layout rows for this form and grid. Later searches then use the default
    ''' 28-column SELECT.
    ''' </summary>
    Private Sub Label1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.DoubleClick
        Dim SSQL As String = ""
        If SORU("Uyarı", "Arama kolon ayarları sıfırlansın mı ? ", "HE") = eyaz.XL_Hayir Then
            Exit Sub
        End If
        SSQL = "DELETE FROM tbl_DGV_COL_SET"
        SSQL &= " WHERE "
        SSQL &= " (a_proje = 'T-SET') AND "
        SSQL &= " (a_form = '" & Me.Name & "') AND "
        SSQL &= " (a_dgvname = 'DGV1') AND "
        SSQL &= " (a_userid = " & (Val(eyaz.KUL.KOD)) & ")"
        ' Runs the delete through SQL_KOS. Its filter uses the same keys as the layout reads in
        ' STOK_ARA and TV1_AfterSelect.
        eyaz.SQL_KOS(SSQL, False)

    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Opens A_STOK_BUL as a modal dialog. Nothing from it is read back here, and the grid is
        ' not refreshed afterwards.
        Dim FILTRE As New A_STOK_BUL
        FILTRE.ShowDialog()
    End Sub
End Class
