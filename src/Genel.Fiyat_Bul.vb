' Works out one unit price for a stock item and returns it as a Double, choosing the method from
' the mode text TUR. FIYAT_BUL first turns the stock code and account code into ids through
' VT_BILGI. Each Select Case branch then builds one SQL string, runs it with SQL_TABLO and reads
' row 0 of the result with NULD and NULN. Table names are built by prefixing tfrm to stok and tper
' to stkhdet and maxid, so both prefixes must be set before the call. The branches read stored
' prices on the stock row, the latest priced stkhdet line, simple averages of line prices, or
' quantity-weighted averages, and some add a percentage or a currency rate.
Imports eyaz.eyazdll4
Imports eyaz.eyazdll4.KUL

Partial Module Genel

    ''' <summary>
    ''' SKOD is matched against a_kod of the stock table, and CARI is resolved to an id that only
    ''' modes 4, 5, 14 and 15 use. TARIH is only passed on to doviz_kuru, and doviz_cevrimi is
    ''' tested only in modes 0, 1, 9 and 16 to 21. The result stays 0 when TUR has no branch, when a
    ''' query returns no row, or when a divisor is zero.
    ''' </summary>
    Public Function FIYAT_BUL(ByVal TUR As String, ByVal SKOD As String, ByVal CARI As String, ByVal TARIH As String, ByVal doviz_cevrimi As Boolean) As Double
        Dim dt As New DataTable
        Dim SORGU As String
        ' Trimming lets a padded mode such as " 2 " still match Case "2".
        TUR = Trim(TUR)
        ' Both ids come from VT_BILGI as text, and Val turns that text into a number. If the text
        ' is empty or not numeric, Val yields 0, and the history queries then filter on a_stok_id
        ' = 0.
        Dim stokid As Long = Val(VT_BILGI(tfrm & "stok", "a_kod", "a_id", SKOD))
        ' carid goes only into the a_cari_id filter of modes 4, 5, 14 and 15.
        Dim carid As Long = Val(VT_BILGI(tfrm & "cari", "a_kod", "a_id", CARI))
        ' Each branch overwrites this only when its query returns a row and the value it divides
        ' by is nonzero, so every other path returns 0.
        Dim fiyat As Double = 0
        ' Each single quote is doubled so the code stays inside the quoted SQL literal; a code
        ' written A'B becomes 'A''B' in the WHERE clause. Only the branches that filter the stock
        ' table by a_kod use this value. The history branches filter by the numeric stokid
        ' instead.
        Dim skodSql As String = Replace(SKOD, "'", "''")
        ' The labels for modes 0 to 11 are string literals. From 12 onward the labels are written
        ' as numbers.
        Select Case TUR
            Case "0"
                SORGU = ""
                ' Mode 0 returns the stored a_sfiyat of the stock row whose a_kod equals SKOD. If
                ' more than one row has that code, only row 0 is read.
                SORGU = "SELECT a_kod, a_afkurid, a_sfkurid, a_sfiyat as Fiyat"
                SORGU = SORGU & " FROM " & tfrm & "stok"
                SORGU = SORGU & " WHERE (a_kod = '" & skodSql & "')"
                dt = SQL_TABLO(SORGU)
                ' When no stock row has this code, the price stays 0 and no currency step runs.
                If dt.Rows.Count > 0 Then
                    fiyat = NULD(dt, 0, "Fiyat")
                    If doviz_cevrimi = True Then
                        ' A currency id of 0 leaves the price as stored. Any other id multiplies
                        ' the price by the value doviz_kuru returns for that id and TARIH; for
                        ' example, a price of 10 with a returned rate of 30 gives 300.
                        If NULN(dt, 0, "a_sfkurid") <> 0 Then
                            fiyat = fiyat * doviz_kuru(NULN(dt, 0, "a_sfkurid"), TARIH)
                        End If
                    End If
                End If
            Case "1"
                SORGU = ""
                ' Mode 1 works the same way as mode 0, but it uses the a_afiyat price with its
                ' currency id a_afkurid.
                SORGU = "SELECT a_kod, a_afkurid, a_sfkurid, a_afiyat as Fiyat"
                SORGU = SORGU & " FROM " & tfrm & "stok"
                SORGU = SORGU & " WHERE (a_kod = '" & skodSql & "')"
                dt = SQL_TABLO(SORGU)
                If dt.Rows.Count > 0 Then
                    fiyat = NULD(dt, 0, "Fiyat")
                    If doviz_cevrimi = True Then
                        If NULN(dt, 0, "a_afkurid") <> 0 Then
                            fiyat = fiyat * doviz_kuru(NULN(dt, 0, "a_afkurid"), TARIH)
                        End If
                    End If
                End If
            Case "2"
                SORGU = ""
                ' Mode 2 takes the unit price a_brmfiy from the newest stkhdet line of this stock
                ' whose a_tur is 10, 11, 40 or 41. TOP 1 together with ORDER BY a_tarih DESC picks
                ' that line. If two lines share the newest a_tarih, SQL fixes no order between
                ' them.
                SORGU = "SELECT TOP 1 " & tper & "stkhdet.a_tarih AS TARIH, " & tper & "stkhdet.a_cari_id, " & tper & "stkhdet.a_stok_id, " & tper & "stkhdet.a_gc, "
                SORGU = SORGU & " " & tper & "stkhdet.a_brmfiy AS Fiyat, " & tfrm & "stok.a_fcarp, " & tfrm & "stok.a_afkurid, " & tfrm & "stok.a_sfkurid"
                SORGU = SORGU & " FROM " & tper & "stkhdet INNER JOIN"
                SORGU = SORGU & " " & tfrm & "stok ON " & tper & "stkhdet.a_stok_id = " & tfrm & "stok.a_id"
                SORGU = SORGU & " WHERE "
                SORGU = SORGU & " (" & tper & "stkhdet.a_stok_id = " & stokid & ")"
                SORGU = SORGU & " AND (" & tper & "stkhdet.a_tur = 10 or " & tper & "stkhdet.a_tur = 11  or " & tper & "stkhdet.a_tur = 40  or " & tper & "stkhdet.a_tur = 41)"
                ' Lines with a zero unit price are excluded, so an unpriced newer line cannot hide
                ' an older priced one.
                SORGU = SORGU & " AND (" + tper + "stkhdet.a_brmfiy <> 0)"
                SORGU = SORGU & " ORDER BY " & tper & "stkhdet.a_tarih DESC"
                dt = SQL_TABLO(SORGU)
                If dt.Rows.Count > 0 Then
                    ' History-based modes return the line price as stored, with no currency step
                    ' and no check of doviz_cevrimi. Only the Fiyat column of the joined row is
                    ' read here.
                    fiyat = NULD(dt, 0, "Fiyat")
                End If

            Case "3"
                SORGU = ""
                ' Mode 3 uses the same newest-line rule as mode 2, with a_tur limited to 17, 54 or
                ' 43.
                SORGU = "SELECT TOP 1 " & tper & "stkhdet.a_tarih AS TARIH, " & tper & "stkhdet.a_cari_id, " & tper & "stkhdet.a_stok_id, " & tper & "stkhdet.a_gc, "
                SORGU = SORGU & " " & tper & "stkhdet.a_brmfiy AS Fiyat, " & tfrm & "stok.a_fcarp, " & tfrm & "stok.a_afkurid, " & tfrm & "stok.a_sfkurid"
                SORGU = SORGU & " FROM " & tper & "stkhdet INNER JOIN"
                SORGU = SORGU & " " & tfrm & "stok ON " & tper & "stkhdet.a_stok_id = " & tfrm & "stok.a_id"
                SORGU = SORGU & " WHERE "
                SORGU = SORGU & " (" & tper & "stkhdet.a_stok_id = " & stokid & ")"
                SORGU = SORGU & " AND (" & tper & "stkhdet.a_tur = 17 or " & tper & "stkhdet.a_tur = 54  or " & tper & "stkhdet.a_tur = 43)"
                SORGU = SORGU & " AND (" + tper + "stkhdet.a_brmfiy <> 0)"
                SORGU = SORGU & " ORDER BY " & tper & "stkhdet.a_tarih DESC"
                dt = SQL_TABLO(SORGU)
                If dt.Rows.Count > 0 Then
                    fiyat = NULD(dt, 0, "Fiyat")
                End If

            Case "4"
                SORGU = ""
                ' Mode 4 returns the newest nonzero unit price from lines of this stock and this
                ' account that have a_gc = 'C'.
                SORGU = "SELECT TOP 1 " & tper & "stkhdet.a_tarih AS TARIH, " & tper & "stkhdet.a_cari_id, " & tper & "stkhdet.a_stok_id, " & tper & "stkhdet.a_gc, "
                SORGU = SORGU & " " & tper & "stkhdet.a_brmfiy AS Fiyat, " & tfrm & "stok.a_fcarp, " & tfrm & "stok.a_afkurid, " & tfrm & "stok.a_sfkurid"
                SORGU = SORGU & " FROM " & tper & "stkhdet INNER JOIN"
                SORGU = SORGU & " " & tfrm & "stok ON " & tper & "stkhdet.a_stok_id = " & tfrm & "stok.a_id"
                ' Unlike modes 2 and 3, this filter has no a_tur condition, so any line type with
                ' matching a_gc, stock and account qualifies.
                SORGU = SORGU & " WHERE (" & tper & "stkhdet.a_gc = 'C') AND (" & tper & "stkhdet.a_stok_id = " & stokid & ") AND (" & tper & "stkhdet.a_cari_id = " & carid & ")"
                SORGU = SORGU & " AND (" + tper + "stkhdet.a_brmfiy <> 0)"
                SORGU = SORGU & " ORDER BY " & tper & "stkhdet.a_tarih DESC"
                dt = SQL_TABLO(SORGU)
                If dt.Rows.Count > 0 Then
                    fiyat = NULD(dt, 0, "Fiyat")
                End If

            Case "5"
                SORGU = ""
                ' Mode 5 uses the same rule as mode 4, but for lines with a_gc = 'G'.
                SORGU = "SELECT TOP 1 " & tper & "stkhdet.a_tarih AS TARIH, " & tper & "stkhdet.a_cari_id, " & tper & "stkhdet.a_stok_id, " & tper & "stkhdet.a_gc, "
                SORGU = SORGU & " " & tper & "stkhdet.a_brmfiy AS Fiyat, " & tfrm & "stok.a_fcarp, " & tfrm & "stok.a_afkurid, " & tfrm & "stok.a_sfkurid"
                SORGU = SORGU & " FROM " & tper & "stkhdet INNER JOIN"
                SORGU = SORGU & " " & tfrm & "stok ON " & tper & "stkhdet.a_stok_id = " & tfrm & "stok.a_id"
                SORGU = SORGU & " WHERE (" & tper & "stkhdet.a_gc = 'G') AND (" & tper & "stkhdet.a_stok_id = " & stokid & ") AND (" & tper & "stkhdet.a_cari_id = " & carid & ")"
                SORGU = SORGU & " AND (" + tper + "stkhdet.a_brmfiy <> 0)"
                SORGU = SORGU & " ORDER BY " & tper & "stkhdet.a_tarih DESC"
                dt = SQL_TABLO(SORGU)
                If dt.Rows.Count > 0 Then
                    fiyat = NULD(dt, 0, "Fiyat")
                End If
            Case "6"
                SORGU = ""
                ' Mode 6 computes a plain average of unit prices in two queries: the first counts
                ' the matching lines and the second sums their a_brmfiy. Both queries group by
                ' a_gc and a_stok_id, and HAVING keeps only the 'C' group for this stock. The
                ' average is not weighted by quantity.
                SORGU = "SELECT a_gc, a_stok_id, COUNT(a_gc) AS adet"
                SORGU = SORGU & " FROM " & tper & "stkhdet"
                SORGU += " Where ("
                SORGU += " a_tur = 10 or "
                SORGU += " a_tur = 11 or "
                SORGU += " a_tur = 14 or "
                SORGU += " a_tur = 16 or "
                SORGU += " a_tur = 16 or "
                SORGU += " a_tur = 70 or "
                SORGU += " a_tur = 75 or "
                SORGU += " a_tur = 40 or "
                SORGU += " a_tur = 41 or "
                SORGU += " a_tur = 42 ) "
                SORGU += " GROUP BY a_gc, a_stok_id"
                ' A group can only exist if at least one line matched, and HAVING a_gc = 'C' rules
                ' out null a_gc values. So whenever this returns a row, COUNT(a_gc) is at least 1
                ' and the later division has a nonzero divisor.
                SORGU = SORGU & " HAVING (a_gc = 'C') AND (a_stok_id = " & stokid & ")"
                dt = SQL_TABLO(SORGU)
                If dt.Rows.Count > 0 Then
                    Dim adet As Double = NULD(dt, 0, "adet")
                    SORGU = ""
                    ' This query uses the same a_tur list and HAVING clause as the count, so the
                    ' sum and the count cover the same lines.
                    SORGU = "SELECT a_gc, a_stok_id, SUM(a_brmfiy) AS toplam"
                    SORGU = SORGU & " FROM " & tper & "stkhdet"
                    SORGU += " Where ("
                    SORGU += " a_tur = 10 or "
                    SORGU += " a_tur = 11 or "
                    SORGU += " a_tur = 14 or "
                    SORGU += " a_tur = 16 or "
                    SORGU += " a_tur = 16 or "
                    SORGU += " a_tur = 70 or "
                    SORGU += " a_tur = 75 or "
                    SORGU += " a_tur = 40 or "
                    SORGU += " a_tur = 41 or "
                    SORGU += " a_tur = 42 ) "
                    SORGU += " GROUP BY a_stok_id, a_gc"
                    SORGU = SORGU & " HAVING (a_gc = 'C') AND (a_stok_id = " & stokid & ")"
                    dt = SQL_TABLO(SORGU)
                    If dt.Rows.Count > 0 Then
                        Dim toplam As Double = NULD(dt, 0, "toplam")
                        ' Example: three qualifying lines priced 10, 20 and 30 give toplam 60 and
                        ' adet 3, so the price is 20. A line for 1 unit and a line for 100 units
                        ' count equally.
                        fiyat = toplam / adet
                    End If
                End If
            Case "7"
                SORGU = ""
                ' Mode 7 mirrors mode 6, using its own a_tur list (17, 18, 19, 21, 22, 54, 71, 43,
                ' 44) and the 'G' group.
                SORGU = "SELECT a_gc, a_stok_id, COUNT(a_gc) AS adet"
                SORGU = SORGU & " FROM " & tper & "stkhdet"
                SORGU += " Where ("
                SORGU += " a_tur = 17 or "
                SORGU += " a_tur = 18 or "
                SORGU += " a_tur = 19 or "
                SORGU += " a_tur = 21 or "
                SORGU += " a_tur = 22 or "
                SORGU += " a_tur = 54 or "
                SORGU += " a_tur = 71 or "
                SORGU += " a_tur = 43 or "
                SORGU += " a_tur = 44 ) "
                SORGU += " GROUP BY a_gc, a_stok_id"
                SORGU = SORGU & " HAVING (a_gc = 'G') AND (a_stok_id = " & stokid & ")"
                dt = SQL_TABLO(SORGU)
                ' If no 'G' line of these types exists for the stock, the second query is skipped
                ' and the price stays 0.
                If dt.Rows.Count > 0 Then
                    Dim adet As Double = NULD(dt, 0, "adet")
                    SORGU = ""
                    SORGU = "SELECT a_gc, a_stok_id, SUM(a_brmfiy) AS toplam"
                    SORGU = SORGU & " FROM " & tper & "stkhdet"
                    SORGU += " Where ("
                    SORGU += " a_tur = 17 or "
                    SORGU += " a_tur = 18 or "
                    SORGU += " a_tur = 19 or "
                    SORGU += " a_tur = 21 or "
                    SORGU += " a_tur = 22 or "
                    SORGU += " a_tur = 54 or "
                    SORGU += " a_tur = 71 or "
                    SORGU += " a_tur = 43 or "
                    SORGU += " a_tur = 44 ) "
                    SORGU += " GROUP BY a_stok_id, a_gc"
                    SORGU = SORGU & " HAVING (a_gc = 'G') AND (a_stok_id = " & stokid & ")"
                    dt = SQL_TABLO(SORGU)
                    If dt.Rows.Count > 0 Then
                        Dim toplam As Double = NULD(dt, 0, "toplam")
                        fiyat = toplam / adet
                    End If
                End If
            Case "8"
                SORGU = ""
                ' Mode 8 raises the stored a_sfiyat by a_fcarp percent. It also selects a_fcarp,
                ' which modes 0 and 1 do not read.
                SORGU = "SELECT a_kod, a_fcarp, a_afkurid, a_sfkurid, a_sfiyat as Fiyat"
                SORGU = SORGU & " FROM " & tfrm & "stok"
                SORGU = SORGU & " WHERE (a_kod = '" & skodSql & "')"
                dt = SQL_TABLO(SORGU)
                If dt.Rows.Count > 0 Then
                    ' The price is increased by a_fcarp percent. For example, a price of 200 with
                    ' a_fcarp 15 gives 200 + 200 / 100 * 15 = 230.
                    fiyat = NULD(dt, 0, "Fiyat") + NULD(dt, 0, "Fiyat") / 100 * NULN(dt, 0, "a_fcarp")
                    ' In this branch, the only test before converting is whether a_sfkurid is
                    ' nonzero. The converted amount is the price after the percentage has been
                    ' added.
                    If NULN(dt, 0, "a_sfkurid") <> 0 Then
                        fiyat = fiyat * doviz_kuru(NULN(dt, 0, "a_sfkurid"), TARIH)
                    End If
                End If
            Case "9"
                SORGU = ""
                ' Mode 9 applies the same a_fcarp percentage to a_afiyat. Currency conversion with
                ' a_afkurid happens only when doviz_cevrimi is True.
                SORGU = "SELECT a_kod, a_fcarp, a_afkurid, a_sfkurid, a_afiyat as Fiyat"
                SORGU = SORGU & " FROM " & tfrm & "stok"
                SORGU = SORGU & " WHERE (a_kod = '" & skodSql & "')"
                dt = SQL_TABLO(SORGU)
                If dt.Rows.Count > 0 Then
                    fiyat = NULD(dt, 0, "Fiyat") + NULD(dt, 0, "Fiyat") / 100 * NULN(dt, 0, "a_fcarp")
                    If doviz_cevrimi = True Then
                        If NULN(dt, 0, "a_afkurid") <> 0 Then
                            fiyat = fiyat * doviz_kuru(NULN(dt, 0, "a_afkurid"), TARIH)
                        End If
                    End If
                End If
            Case "10"
                SORGU = ""
                ' Mode 10 picks the same newest line as mode 2. It then adds a_fcarp percent,
                ' taken from the joined stock row, to that line's unit price.
                SORGU = "SELECT TOP 1 " & tper & "stkhdet.a_tarih AS TARIH, " & tper & "stkhdet.a_cari_id, " & tper & "stkhdet.a_stok_id, " & tper & "stkhdet.a_gc, "
                SORGU = SORGU & " " & tper & "stkhdet.a_brmfiy AS Fiyat, " & tfrm & "stok.a_fcarp, " & tfrm & "stok.a_afkurid, " & tfrm & "stok.a_sfkurid"
                SORGU = SORGU & " FROM " & tper & "stkhdet INNER JOIN"
                SORGU = SORGU & " " & tfrm & "stok ON " & tper & "stkhdet.a_stok_id = " & tfrm & "stok.a_id"
                SORGU = SORGU & " WHERE "
                SORGU = SORGU & " (" & tper & "stkhdet.a_stok_id = " & stokid & ")"
                SORGU = SORGU & " AND (" & tper & "stkhdet.a_tur = 10 or " & tper & "stkhdet.a_tur = 11  or " & tper & "stkhdet.a_tur = 40  or " & tper & "stkhdet.a_tur = 41)"
                SORGU = SORGU & " AND (" + tper + "stkhdet.a_brmfiy <> 0)"
                SORGU = SORGU & " ORDER BY " & tper & "stkhdet.a_tarih DESC"
                dt = SQL_TABLO(SORGU)
                If dt.Rows.Count > 0 Then
                    ' Example: a newest line priced 50 with a_fcarp 20 gives 50 + 50 / 100 * 20 =
                    ' 60. No currency conversion follows.
                    fiyat = NULD(dt, 0, "Fiyat") + NULD(dt, 0, "Fiyat") / 100 * NULN(dt, 0, "a_fcarp")
                End If
            Case "11"
                SORGU = ""
                ' Mode 11 combines the line selection of mode 3 with the a_fcarp percentage of
                ' mode 10.
                SORGU = "SELECT TOP 1 " & tper & "stkhdet.a_tarih AS TARIH, " & tper & "stkhdet.a_cari_id, " & tper & "stkhdet.a_stok_id, " & tper & "stkhdet.a_gc, "
                SORGU = SORGU & " " & tper & "stkhdet.a_brmfiy AS Fiyat, " & tfrm & "stok.a_fcarp, " & tfrm & "stok.a_afkurid, " & tfrm & "stok.a_sfkurid"
                SORGU = SORGU & " FROM " & tper & "stkhdet INNER JOIN"
                SORGU = SORGU & " " & tfrm & "stok ON " & tper & "stkhdet.a_stok_id = " & tfrm & "stok.a_id"
                SORGU = SORGU & " WHERE "
                SORGU = SORGU & " (" & tper & "stkhdet.a_stok_id = " & stokid & ")"
                SORGU = SORGU & " AND (" & tper & "stkhdet.a_tur = 17 or " & tper & "stkhdet.a_tur = 54  or " & tper & "stkhdet.a_tur = 43)"
                SORGU = SORGU & " AND (" + tper + "stkhdet.a_brmfiy <> 0)"
                SORGU = SORGU & " ORDER BY " & tper & "stkhdet.a_tarih DESC"
                dt = SQL_TABLO(SORGU)
                If dt.Rows.Count > 0 Then
                    fiyat = NULD(dt, 0, "Fiyat") + NULD(dt, 0, "Fiyat") / 100 * NULN(dt, 0, "a_fcarp")
                End If
            Case 12
                SORGU = ""
                ' Mode 12 selects the same newest line as mode 2. Instead of a_brmfiy, it derives
                ' the price from the line totals: amount minus tax amount, divided by quantity.
                ' The a_brmfiy <> 0 filter still decides which line counts as newest.
                SORGU = "SELECT TOP 1 " & tper & "stkhdet.a_tarih AS TARIH, " & tper & "stkhdet.a_cari_id, " & tper & "stkhdet.a_stok_id, " & tper & "stkhdet.a_gc, "
                SORGU = SORGU & " " & tper & "stkhdet.a_brmfiy AS Fiyat, " & tfrm & "stok.a_fcarp, " & tfrm & "stok.a_afkurid, " & tfrm & "stok.a_sfkurid, "
                SORGU = SORGU & " " & tper & "stkhdet.a_tutar AS Tutar, "
                SORGU = SORGU & " " & tper & "stkhdet.a_kdvtut AS Kdvsi, "
                SORGU = SORGU & " " & tper & "stkhdet.a_mik AS Miktar"
                SORGU = SORGU & " FROM " & tper & "stkhdet INNER JOIN"
                SORGU = SORGU & " " & tfrm & "stok ON " & tper & "stkhdet.a_stok_id = " & tfrm & "stok.a_id"
                SORGU = SORGU & " WHERE "
                SORGU = SORGU & " (" & tper & "stkhdet.a_stok_id = " & stokid & ")"
                SORGU = SORGU & " AND (" & tper & "stkhdet.a_tur = 10 or " & tper & "stkhdet.a_tur = 11  or " & tper & "stkhdet.a_tur = 40  or " & tper & "stkhdet.a_tur = 41)"
                SORGU = SORGU & " AND (" + tper + "stkhdet.a_brmfiy <> 0)"
                SORGU = SORGU & " ORDER BY " & tper & "stkhdet.a_tarih DESC"
                dt = SQL_TABLO(SORGU)
                If dt.Rows.Count > 0 Then
                    ' A zero Miktar is skipped, so the price stays 0 rather than becoming Infinity
                    ' or NaN.
                    If NULD(dt, 0, "Miktar") <> 0 Then
                        ' Example: Tutar 1180, Kdvsi 180 and Miktar 10 give (1180 - 180) / 10 =
                        ' 100.
                        fiyat = (NULD(dt, 0, "Tutar") - NULD(dt, 0, "Kdvsi")) / NULD(dt, 0, "Miktar")
                    End If
                End If
            Case 13
                SORGU = ""
                ' Mode 13 derives the price from totals the same way as mode 12, using the a_tur
                ' set of mode 3 (17, 54, 43).
                SORGU = "SELECT TOP 1 " & tper & "stkhdet.a_tarih AS TARIH, " & tper & "stkhdet.a_cari_id, " & tper & "stkhdet.a_stok_id, " & tper & "stkhdet.a_gc, "
                SORGU = SORGU & " " & tper & "stkhdet.a_brmfiy AS Fiyat, " & tfrm & "stok.a_fcarp, " & tfrm & "stok.a_afkurid, " & tfrm & "stok.a_sfkurid, "
                SORGU = SORGU & " " & tper & "stkhdet.a_tutar AS Tutar, "
                SORGU = SORGU & " " & tper & "stkhdet.a_kdvtut AS Kdvsi, "
                SORGU = SORGU & " " & tper & "stkhdet.a_mik AS Miktar"
                SORGU = SORGU & " FROM " & tper & "stkhdet INNER JOIN"
                SORGU = SORGU & " " & tfrm & "stok ON " & tper & "stkhdet.a_stok_id = " & tfrm & "stok.a_id"
                SORGU = SORGU & " WHERE "
                SORGU = SORGU & " (" & tper & "stkhdet.a_stok_id = " & stokid & ")"
                SORGU = SORGU & " AND (" & tper & "stkhdet.a_tur = 17 or " & tper & "stkhdet.a_tur = 54  or " & tper & "stkhdet.a_tur = 43)"
                SORGU = SORGU & " AND (" + tper + "stkhdet.a_brmfiy <> 0)"
                SORGU = SORGU & " ORDER BY " & tper & "stkhdet.a_tarih DESC"
                dt = SQL_TABLO(SORGU)
                If dt.Rows.Count > 0 Then
                    If NULD(dt, 0, "Miktar") <> 0 Then
                        fiyat = (NULD(dt, 0, "Tutar") - NULD(dt, 0, "Kdvsi")) / NULD(dt, 0, "Miktar")
                    End If
                End If

            Case 14
                SORGU = ""
                ' Mode 14 selects its line like mode 4 (a_gc = 'C', this stock and this account)
                ' and derives the price from that line's totals like mode 12.
                SORGU = "SELECT TOP 1 " & tper & "stkhdet.a_tarih AS TARIH, " & tper & "stkhdet.a_cari_id, " & tper & "stkhdet.a_stok_id, " & tper & "stkhdet.a_gc, "
                SORGU = SORGU & " " & tper & "stkhdet.a_brmfiy AS Fiyat, " & tfrm & "stok.a_fcarp, " & tfrm & "stok.a_afkurid, " & tfrm & "stok.a_sfkurid, "
                SORGU = SORGU & " " & tper & "stkhdet.a_tutar AS Tutar, "
                SORGU = SORGU & " " & tper & "stkhdet.a_kdvtut AS Kdvsi, "
                SORGU = SORGU & " " & tper & "stkhdet.a_mik AS Miktar"
                SORGU = SORGU & " FROM " & tper & "stkhdet INNER JOIN"
                SORGU = SORGU & " " & tfrm & "stok ON " & tper & "stkhdet.a_stok_id = " & tfrm & "stok.a_id"
                SORGU = SORGU & " WHERE (" & tper & "stkhdet.a_gc = 'C') AND (" & tper & "stkhdet.a_stok_id = " & stokid & ") AND (" & tper & "stkhdet.a_cari_id = " & carid & ")"
                SORGU = SORGU & " AND (" + tper + "stkhdet.a_brmfiy <> 0)"
                SORGU = SORGU & " ORDER BY " & tper & "stkhdet.a_tarih DESC"
                dt = SQL_TABLO(SORGU)
                If dt.Rows.Count > 0 Then
                    If NULD(dt, 0, "Miktar") <> 0 Then
                        fiyat = (NULD(dt, 0, "Tutar") - NULD(dt, 0, "Kdvsi")) / NULD(dt, 0, "Miktar")
                    End If
                End If

            Case 15
                SORGU = ""
                ' Mode 15 selects its line like mode 5 (a_gc = 'G', this stock and this account)
                ' and derives the price from that line's totals like mode 12.
                SORGU = "SELECT TOP 1 " & tper & "stkhdet.a_tarih AS TARIH, " & tper & "stkhdet.a_cari_id, " & tper & "stkhdet.a_stok_id, " & tper & "stkhdet.a_gc, "
                SORGU = SORGU & " " & tper & "stkhdet.a_brmfiy AS Fiyat, " & tfrm & "stok.a_fcarp, " & tfrm & "stok.a_afkurid, " & tfrm & "stok.a_sfkurid, "
                SORGU = SORGU & " " & tper & "stkhdet.a_tutar AS Tutar, "
                SORGU = SORGU & " " & tper & "stkhdet.a_kdvtut AS Kdvsi, "
                SORGU = SORGU & " " & tper & "stkhdet.a_mik AS Miktar"
                SORGU = SORGU & " FROM " & tper & "stkhdet INNER JOIN"
                SORGU = SORGU & " " & tfrm & "stok ON " & tper & "stkhdet.a_stok_id = " & tfrm & "stok.a_id"
                SORGU = SORGU & " WHERE (" & tper & "stkhdet.a_gc = 'G') AND (" & tper & "stkhdet.a_stok_id = " & stokid & ") AND (" & tper & "stkhdet.a_cari_id = " & carid & ")"
                SORGU = SORGU & " AND (" + tper + "stkhdet.a_brmfiy <> 0)"
                SORGU = SORGU & " ORDER BY " & tper & "stkhdet.a_tarih DESC"
                dt = SQL_TABLO(SORGU)
                If dt.Rows.Count > 0 Then
                    If NULD(dt, 0, "Miktar") <> 0 Then
                        fiyat = (NULD(dt, 0, "Tutar") - NULD(dt, 0, "Kdvsi")) / NULD(dt, 0, "Miktar")
                    End If
                End If


            Case 16
                SORGU = ""
                ' Modes 16 to 21 read one of six price slots on the stock row. The slot number is
                ' the mode minus 15, so 16 reads a_ofiyat1 with a_ofkurid1 and 21 reads a_ofiyat6
                ' with a_ofkurid6. Every branch selects all six pairs but reads only its own.
                ' Conversion follows the same rule as mode 0: doviz_cevrimi must be True and the
                ' slot's currency id nonzero.
                SORGU = "SELECT a_kod, a_ofiyat1, a_ofiyat2, a_ofiyat3, a_ofiyat4, a_ofiyat5, a_ofiyat6, a_ofkurid1, a_ofkurid2, a_ofkurid3, a_ofkurid4, a_ofkurid5, a_ofkurid6"
                SORGU = SORGU & " FROM " & tfrm & "stok"
                SORGU = SORGU & " WHERE (a_kod = '" & skodSql & "')"
                dt = SQL_TABLO(SORGU)
                If dt.Rows.Count > 0 Then
                    fiyat = NULD(dt, 0, "a_ofiyat1")
                    If doviz_cevrimi = True Then
                        If NULN(dt, 0, "a_ofkurid1") <> 0 Then
                            fiyat = fiyat * doviz_kuru(NULN(dt, 0, "a_ofkurid1"), TARIH)
                        End If
                    End If
                End If
            Case 17
                SORGU = ""
                SORGU = "SELECT a_kod, a_ofiyat1, a_ofiyat2, a_ofiyat3, a_ofiyat4, a_ofiyat5, a_ofiyat6, a_ofkurid1, a_ofkurid2, a_ofkurid3, a_ofkurid4, a_ofkurid5, a_ofkurid6"
                SORGU = SORGU & " FROM " & tfrm & "stok"
                SORGU = SORGU & " WHERE (a_kod = '" & skodSql & "')"
                dt = SQL_TABLO(SORGU)
                If dt.Rows.Count > 0 Then
                    fiyat = NULD(dt, 0, "a_ofiyat2")
                    If doviz_cevrimi = True Then
                        If NULN(dt, 0, "a_ofkurid2") <> 0 Then
                            fiyat = fiyat * doviz_kuru(NULN(dt, 0, "a_ofkurid2"), TARIH)
                        End If
                    End If
                End If
            Case 18
                SORGU = ""
                SORGU = "SELECT a_kod, a_ofiyat1, a_ofiyat2, a_ofiyat3, a_ofiyat4, a_ofiyat5, a_ofiyat6, a_ofkurid1, a_ofkurid2, a_ofkurid3, a_ofkurid4, a_ofkurid5, a_ofkurid6"
                SORGU = SORGU & " FROM " & tfrm & "stok"
                SORGU = SORGU & " WHERE (a_kod = '" & skodSql & "')"
                dt = SQL_TABLO(SORGU)
                If dt.Rows.Count > 0 Then
                    fiyat = NULD(dt, 0, "a_ofiyat3")
                    If doviz_cevrimi = True Then
                        If NULN(dt, 0, "a_ofkurid3") <> 0 Then
                            fiyat = fiyat * doviz_kuru(NULN(dt, 0, "a_ofkurid3"), TARIH)
                        End If
                    End If
                End If
            Case 19
                SORGU = ""
                SORGU = "SELECT a_kod, a_ofiyat1, a_ofiyat2, a_ofiyat3, a_ofiyat4, a_ofiyat5, a_ofiyat6, a_ofkurid1, a_ofkurid2, a_ofkurid3, a_ofkurid4, a_ofkurid5, a_ofkurid6"
                SORGU = SORGU & " FROM " & tfrm & "stok"
                SORGU = SORGU & " WHERE (a_kod = '" & skodSql & "')"
                dt = SQL_TABLO(SORGU)
                If dt.Rows.Count > 0 Then
                    fiyat = NULD(dt, 0, "a_ofiyat4")
                    If doviz_cevrimi = True Then
                        If NULN(dt, 0, "a_ofkurid4") <> 0 Then
                            fiyat = fiyat * doviz_kuru(NULN(dt, 0, "a_ofkurid4"), TARIH)
                        End If
                    End If
                End If
            Case 20
                SORGU = ""
                SORGU = "SELECT a_kod, a_ofiyat1, a_ofiyat2, a_ofiyat3, a_ofiyat4, a_ofiyat5, a_ofiyat6, a_ofkurid1, a_ofkurid2, a_ofkurid3, a_ofkurid4, a_ofkurid5, a_ofkurid6"
                SORGU = SORGU & " FROM " & tfrm & "stok"
                SORGU = SORGU & " WHERE (a_kod = '" & skodSql & "')"
                dt = SQL_TABLO(SORGU)
                If dt.Rows.Count > 0 Then
                    fiyat = NULD(dt, 0, "a_ofiyat5")
                    If doviz_cevrimi = True Then
                        If NULN(dt, 0, "a_ofkurid5") <> 0 Then
                            fiyat = fiyat * doviz_kuru(NULN(dt, 0, "a_ofkurid5"), TARIH)
                        End If
                    End If
                End If
            Case 21
                SORGU = ""
                SORGU = "SELECT a_kod, a_ofiyat1, a_ofiyat2, a_ofiyat3, a_ofiyat4, a_ofiyat5, a_ofiyat6, a_ofkurid1, a_ofkurid2, a_ofkurid3, a_ofkurid4, a_ofkurid5, a_ofkurid6"
                SORGU = SORGU & " FROM " & tfrm & "stok"
                SORGU = SORGU & " WHERE (a_kod = '" & skodSql & "')"
                dt = SQL_TABLO(SORGU)
                If dt.Rows.Count > 0 Then
                    fiyat = NULD(dt, 0, "a_ofiyat6")
                    If doviz_cevrimi = True Then
                        If NULN(dt, 0, "a_ofkurid6") <> 0 Then
                            fiyat = fiyat * doviz_kuru(NULN(dt, 0, "a_ofkurid6"), TARIH)
                        End If
                    End If
                End If

            Case 22
                SORGU = ""
                ' Mode 22 returns a quantity-weighted average of net line amounts (a_tutar minus
                ' a_kdvtut). It covers every line of this stock whose a_tur joins to a maxid row
                ' with a_deger = 1, leaving out a_tur 49 and 50. Example: lines of 2 units (118
                ' with 18 tax) and 3 units (177 with 27 tax) give (100 + 150) / 5 = 50.
                SORGU = "SELECT SUM(" & tper & "stkhdet.a_mik) AS top_mik, SUM(" & tper & "stkhdet.a_tutar - " & tper & "stkhdet.a_kdvtut) AS top_tut"
                SORGU = SORGU & " FROM " & tper & "stkhdet INNER JOIN"
                SORGU = SORGU & " " & tper & "maxid ON " & tper & "stkhdet.a_tur = " & tper & "maxid.a_id"
                SORGU = SORGU & " WHERE (" & tper & "maxid.a_deger = 1) "
                SORGU = SORGU & " AND (" & tper & "stkhdet.a_tur <> 49 AND " & tper & "stkhdet.a_tur <> 50) "
                SORGU = SORGU & " AND (" & tper & "stkhdet.a_stok_id = " & stokid & ")"
                dt = SQL_TABLO(SORGU)
                ' An aggregate without GROUP BY returns one row even when no line matches. It is
                ' therefore the top_mik test, not the row count, that guards the division.
                If dt.Rows.Count > 0 Then
                    If NULD(dt, 0, "top_mik") <> 0 Then
                        fiyat = NULD(dt, 0, "top_tut") / NULD(dt, 0, "top_mik")
                    Else
                        fiyat = 0
                    End If
                End If
            Case 23
                SORGU = ""
                ' Mode 23 computes the same weighted net average as mode 22, over the lines whose
                ' a_tur maps to a_deger = -1.
                SORGU = "SELECT SUM(" & tper & "stkhdet.a_mik) AS top_mik, SUM(" & tper & "stkhdet.a_tutar - " & tper & "stkhdet.a_kdvtut) AS top_tut"
                SORGU = SORGU & " FROM " & tper & "stkhdet INNER JOIN"
                SORGU = SORGU & " " & tper & "maxid ON " & tper & "stkhdet.a_tur = " & tper & "maxid.a_id"
                SORGU = SORGU & " WHERE (" & tper & "maxid.a_deger = -1) "
                SORGU = SORGU & " AND (" & tper & "stkhdet.a_tur <> 49 AND " & tper & "stkhdet.a_tur <> 50) "
                SORGU = SORGU & " AND (" & tper & "stkhdet.a_stok_id = " & stokid & ")"
                dt = SQL_TABLO(SORGU)
                If dt.Rows.Count > 0 Then
                    If NULD(dt, 0, "top_mik") <> 0 Then
                        fiyat = NULD(dt, 0, "top_tut") / NULD(dt, 0, "top_mik")
                    Else
                        fiyat = 0
                    End If
                End If

            Case 24
                SORGU = ""
                ' Mode 24 differs from mode 22 only in summing a_tutar without subtracting
                ' a_kdvtut. With the two lines from the mode 22 example, the result is (118 + 177)
                ' / 5 = 59.
                SORGU = "SELECT SUM(" & tper & "stkhdet.a_mik) AS top_mik, SUM(" & tper & "stkhdet.a_tutar) AS top_tut"
                SORGU = SORGU & " FROM " & tper & "stkhdet INNER JOIN"
                SORGU = SORGU & " " & tper & "maxid ON " & tper & "stkhdet.a_tur = " & tper & "maxid.a_id"
                SORGU = SORGU & " WHERE (" & tper & "maxid.a_deger = 1) "
                SORGU = SORGU & " AND (" & tper & "stkhdet.a_tur <> 49 AND " & tper & "stkhdet.a_tur <> 50) "
                SORGU = SORGU & " AND (" & tper & "stkhdet.a_stok_id = " & stokid & ")"
                dt = SQL_TABLO(SORGU)
                If dt.Rows.Count > 0 Then
                    If NULD(dt, 0, "top_mik") <> 0 Then
                        fiyat = NULD(dt, 0, "top_tut") / NULD(dt, 0, "top_mik")
                    Else
                        fiyat = 0
                    End If
                End If
            Case 25
                SORGU = ""
                ' Mode 25 computes the same gross weighted average as mode 24, over the lines
                ' whose a_tur maps to a_deger = -1.
                SORGU = "SELECT SUM(" & tper & "stkhdet.a_mik) AS top_mik, SUM(" & tper & "stkhdet.a_tutar) AS top_tut"
                SORGU = SORGU & " FROM " & tper & "stkhdet INNER JOIN"
                SORGU = SORGU & " " & tper & "maxid ON " & tper & "stkhdet.a_tur = " & tper & "maxid.a_id"
                SORGU = SORGU & " WHERE (" & tper & "maxid.a_deger = -1) "
                SORGU = SORGU & " AND (" & tper & "stkhdet.a_tur <> 49 AND " & tper & "stkhdet.a_tur <> 50) "
                SORGU = SORGU & " AND (" & tper & "stkhdet.a_stok_id = " & stokid & ")"
                dt = SQL_TABLO(SORGU)
                If dt.Rows.Count > 0 Then
                    If NULD(dt, 0, "top_mik") <> 0 Then
                        fiyat = NULD(dt, 0, "top_tut") / NULD(dt, 0, "top_mik")
                    Else
                        fiyat = 0
                    End If
                End If

            Case 36
                SORGU = ""
                ' Mode 36 selects the newest line like mode 3, works out the net unit price like
                ' mode 13, and then adds the line's own tax rate a_kdv as a percentage.
                SORGU = "SELECT TOP 1 " & tper & "stkhdet.a_tarih AS TARIH, " & tper & "stkhdet.a_cari_id, " & tper & "stkhdet.a_stok_id, " & tper & "stkhdet.a_gc, "
                SORGU = SORGU & " " & tper & "stkhdet.a_brmfiy AS Fiyat, " & tfrm & "stok.a_fcarp, " & tfrm & "stok.a_afkurid, " & tfrm & "stok.a_sfkurid, "
                SORGU = SORGU & " " & tper & "stkhdet.a_tutar AS Tutar, "
                SORGU = SORGU & " " & tper & "stkhdet.a_kdvtut AS Kdvsi, "
                SORGU = SORGU & " " & tper & "stkhdet.a_kdv AS Kdvor, "
                SORGU = SORGU & " " & tper & "stkhdet.a_mik AS Miktar"
                SORGU = SORGU & " FROM " & tper & "stkhdet INNER JOIN"
                SORGU = SORGU & " " & tfrm & "stok ON " & tper & "stkhdet.a_stok_id = " & tfrm & "stok.a_id"
                SORGU = SORGU & " WHERE "
                SORGU = SORGU & " (" & tper & "stkhdet.a_stok_id = " & stokid & ")"
                SORGU = SORGU & " AND (" & tper & "stkhdet.a_tur = 17 or " & tper & "stkhdet.a_tur = 54  or " & tper & "stkhdet.a_tur = 43)"
                SORGU = SORGU & " AND (" + tper + "stkhdet.a_brmfiy <> 0)"
                SORGU = SORGU & " ORDER BY " & tper & "stkhdet.a_tarih DESC"
                dt = SQL_TABLO(SORGU)
                If dt.Rows.Count > 0 Then
                    If NULD(dt, 0, "Miktar") <> 0 Then
                        fiyat = (NULD(dt, 0, "Tutar") - NULD(dt, 0, "Kdvsi")) / NULD(dt, 0, "Miktar")
                        ' Example: Tutar 1180, Kdvsi 180 and Miktar 10 give 100, and a Kdvor of 18
                        ' then gives 100 / 100 * 18 + 100 = 118.
                        fiyat = fiyat / 100 * NULD(dt, 0, "Kdvor") + fiyat
                    End If
                End If
        End Select
        ' Any TUR that no Case matches, such as 26 to 35, reaches this line with fiyat still 0. A
        ' query that SQL_TABLO fails to run is not caught here.
        Return fiyat
    End Function

End Module
