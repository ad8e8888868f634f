Imports eyaz.eyazdll4

Partial Module Genel
    ''' <summary>
    ''' Only the exact value "Evet" in PRM_Silme allows deletion. Any other value shows a warning
    ''' and returns False, so callers must stop when the result is False.
    ''' </summary>
    Public Function Kayit_Silebilirmi(ByRef F As Form) As Boolean
        ' SilebilirMi starts as False, so the function can only grant deletion through the Else
        ' branch. The parameter F is not read here, so the result depends only on the logged-in
        ' user's right and not on which form asks.
        Dim SilebilirMi As Boolean = False
        If KUL.PRM_Silme <> "Evet" Then
            ' The warning is shown here before False is returned, so a caller that stops on False
            ' does not need to show its own message.
            SORU("Uyarı", "Kayıt silme hakkınız yok.", "T")
            SilebilirMi = False
        Else
            SilebilirMi = True
        End If
        ' The same value that was set in the branch is returned. Nothing is cached, so each call
        ' checks KUL.PRM_Silme again and shows the warning again when the right is missing.
        Return SilebilirMi
    End Function
    ''' <summary>
    ''' Same rule as Kayit_Silebilirmi, but it checks PRM_BelgeIptal for cancelling an approval.
    ''' </summary>
    Public Function Onay_Silebilirmi(ByRef F As Form) As Boolean
        ' The default False follows the same pattern as Kayit_Silebilirmi: any path that does not
        ' reach the Else branch refuses.
        Dim SilebilirMi As Boolean = False
        ' PRM_BelgeIptal is a separate right from PRM_Silme. A user can be allowed to delete
        ' records and still be refused here, or the other way round, so each caller must use the
        ' function that matches its action.
        If KUL.PRM_BelgeIptal <> "Evet" Then
            SORU("Uyarı", "Onay iptal hakkınız yok.", "T")
            SilebilirMi = False
        Else
            SilebilirMi = True
        End If
        ' The result is read fresh on every call. A change to KUL.PRM_BelgeIptal takes effect at
        ' the next check without any reset.
        Return SilebilirMi
    End Function
    ''' <summary>
    ''' Writes one row to the kaylog table under the KUL.tfrm prefix, stamped with the user code and
    ''' the current date and time. Text values go through TIRNAK, while Tur and Id are numbers and
    ''' are written as they are.
    ''' </summary>
    Public Sub Sil_Log(ByVal Sistem As String, ByVal Islem As String, ByVal Tur As Long, ByVal Id As Long, ByVal Kod As String, ByVal Belge As String, ByVal Ad As String, ByVal Notlar As String)
        ' The column list and the VALUES list must stay in the same order. There are eleven
        ' columns and eleven values, so a new column needs its value added at the matching
        ' position, or values shift into the wrong columns.
        Dim SQL As String = ""
        ' The table name carries the KUL.tfrm prefix, like the kitchen tables in MUTFAK_BUL.
        ' tbl_dovkur and tbl_parametre below are named without it.
        SQL = "INSERT INTO " & KUL.tfrm & "kaylog"
        SQL = SQL & " (a_userid, a_starih, a_ssaat, a_sistem, a_islem, a_tur, a_id, a_kod, a_belge, a_adi, a_notlar)"
        SQL = SQL & " VALUES "
        SQL = SQL & " ("
        ' Val returns 0 when KUL.KOD does not start with digits, so such a user is logged with id
        ' 0.
        SQL = SQL & " " & Val(KUL.KOD) & ","
        ' The date is stored in TR2UK form, the same form doviz_kuru compares a_tarih against.
        SQL = SQL & " '" & TTAR.TR2UK(TTAR.TARIH) & "',"
        ' TTAR.SAAT is placed between quotes as it is, without TIRNAK. Only the caller-supplied
        ' text arguments below pass through TIRNAK.
        SQL = SQL & " '" & TTAR.SAAT & "',"
        SQL = SQL & " '" & TIRNAK(Sistem) & "',"
        SQL = SQL & " '" & TIRNAK(Islem) & "',"
        ' Tur and Id are Long, so concatenation writes their digits with no quotes. For example,
        ' Tur 3 and Id 1250 add " 3, 1250," to the statement, and a negative Id is written as
        ' "-1250".
        SQL = SQL & " " & Tur & ","
        SQL = SQL & " " & Id & ","
        ' Kod, Belge, Ad and Notlar are all quoted and passed through TIRNAK, so an empty argument
        ' becomes an empty quoted value rather than NULL.
        SQL = SQL & " '" & TIRNAK(Kod) & "',"
        SQL = SQL & " '" & TIRNAK(Belge) & "',"
        SQL = SQL & " '" & TIRNAK(Ad) & "',"
        SQL = SQL & " '" & TIRNAK(Notlar) & "'"
        SQL = SQL & " )"
        ' The statement is only executed and nothing is read back, so the caller gets no new row
        ' id or confirmation from this Sub.
        SQL_KOS(SQL, False)
    End Sub

    ''' <summary>
    ''' Opens the help document named DOSYA from a DOKUMAN folder found from the process's current
    ''' directory, launching it in Internet Explorer. DOSYA is appended as it is, so it may include
    ''' a subfolder or an anchor the browser understands.
    ''' </summary>
    Public Sub YARDIM_CAGIR(ByVal DOSYA As String)
        Dim BULUNDU As Boolean = False
        Dim yy As Integer
        ' CurDir is the process's current directory at the time of the call, which can change
        ' while the program runs. The help folder therefore follows that directory rather than a
        ' fixed install path.
        Dim DIZI As String = CurDir().ToString
        ' b is the string length, so the backward scan starts at the last character. Mid$
        ' positions are 1-based, which is why the loop runs down to 1 and not to 0.
        Dim b As Integer = DIZI.Length()
        ' Scans CurDir from the end for the last backslash. For "C:\App\Bin" it stops at position
        ' 7 and DIZI becomes "C:\App\". The help file is then looked up in "C:\App\DOKUMAN\", next
        ' to the current folder, not inside it.
        For yy = b To 1 Step -1
            ' Only a backslash counts as a separator. A path using forward slashes is treated as
            ' having none and falls into the not-found case.
            If Mid$(DIZI, yy, 1) = "\" Then
                BULUNDU = True
                Exit For
            End If
        Next
        ' When no backslash is found, yy ends at 0 and the directory is used as it is, with
        ' "DOKUMAN\" appended straight after it.
        If BULUNDU = True Then
            ' Mid with length yy keeps characters 1 to yy, so the trailing backslash stays and
            ' "DOKUMAN\" can be appended without adding one. For "C:\App\Bin", yy is 7 and the
            ' result is "C:\App\".
            DIZI = Mid(DIZI, 1, yy)
        End If
        ' Starts Internet Explorer as a separate process; Process.Start returns without waiting
        ' for it to close.
        Process.Start("IExplore.exe", DIZI & "DOKUMAN\" & DOSYA)
    End Sub
    ''' <summary>
    ''' Shows the A_INFO dialog modally. "K" loads Kart_Bilgi for TBL and ID, and "H" loads
    ''' Hareket_Bilgi, which also takes TUR. Any other TIP_KH value shows nothing.
    ''' </summary>
    Public Sub INFO_GORSER(ByVal TBL As String, ByVal TIP_KH As String, ByVal TUR As Long, ByVal ID As Long)
        ' A new dialog is created on each call and disposed at the end, so nothing loaded in one
        ' call carries over to the next.
        Dim Adn As A_INFO = New A_INFO
        ' The two If blocks are independent. Since TIP_KH cannot equal both "K" and "H", at most
        ' one load and one ShowDialog happen per call.
        If TIP_KH = "K" Then
            Adn.Kart_Bilgi(TBL, ID)
            ' ShowDialog is modal, so this Sub does not return until the user closes the dialog.
            Adn.ShowDialog()
        End If
        If TIP_KH = "H" Then
            Adn.Hareket_Bilgi(TBL, TUR, ID)
            Adn.ShowDialog()
        End If
        ' Dispose runs even when neither branch matched, because the form is created before TIP_KH
        ' is checked.
        Adn.Dispose()
    End Sub
    ''' <summary>
    ''' Returns the a_spsatis rate of currency ID for date TARIH. The other selected columns are not
    ''' read.
    ''' </summary>
    Public Function doviz_kuru(ByVal ID As Long, ByVal TARIH As String) As Double
        ' The new DataTable is replaced by each SQL_TABLO result. After the fallback query, DT
        ' holds the second result.
        Dim DT As DataTable = New DataTable
        Dim SQL As String
        ' Assigning to the function name sets the return value. The 0 is what the caller gets when
        ' neither query yields a nonzero rate.
        doviz_kuru = 0

        ' An empty date means the current TTAR.TARIH.
        If TARIH = "" Then TARIH = TTAR.TARIH
        '----------------------------------------------------------------------------------
        SQL = ""
        ' TARIH arrives in the same form as TTAR.TARIH and is converted with TR2UK only inside the
        ' WHERE clause. Callers should therefore pass dates as TTAR.TARIH gives them, not already
        ' converted.
        SQL = "SELECT a_tarih, a_did, a_mbalis, a_mbsatis, a_spalis, a_spsatis, a_x1alis, a_x1satis, a_x2alis, a_x2satis"
        SQL = SQL & " FROM tbl_dovkur "
        ' Only row 0 of the result is read, so if one date has several rows for the same currency,
        ' only the first one counts.
        SQL = SQL & " WHERE (a_tarih = '" & TIRNAK(TTAR.TR2UK(TARIH)) & "') AND (a_did = " & ID & ")"
        ' The exact-date query always runs first. The fallback query runs only when this one's
        ' rate comes back 0.
        DT = SQL_TABLO(SQL)
        ' A stored rate of exactly 0 is treated the same as a missing row, because the test below
        ' checks the value, not the row count. Either case triggers the fallback.
        doviz_kuru = NULD(DT, 0, "a_spsatis")
        ' When the exact date gives 0, the latest earlier rate for the same currency is used. The
        ' strict "<" keeps the same date from being read again. If there is no earlier rate
        ' either, the result stays 0.
        If doviz_kuru = 0 Then
            '----------------------------------------------------------------------------------
            SQL = ""
            ' TOP 1 together with ORDER BY a_tarih DESC returns only the latest row before TARIH.
            ' For example, if rates exist on two earlier dates and none on TARIH, the later of
            ' those two dates is used.
            SQL = "SELECT TOP 1 a_tarih, a_did, a_mbalis, a_mbsatis, a_spalis, a_spsatis, a_x1alis, a_x1satis, a_x2alis, a_x2satis"
            SQL = SQL & " FROM tbl_dovkur"
            ' TARIH has already been defaulted above, so a call with an empty date falls back from
            ' the current date to the latest earlier rate.
            SQL = SQL & " WHERE (a_tarih < '" & TIRNAK(TTAR.TR2UK(TARIH)) & "') AND (a_did = " & ID & ")"
            SQL = SQL & " ORDER BY a_tarih DESC"
            DT = SQL_TABLO(SQL)
            ' The fallback row is not checked for a nonzero rate. If the latest earlier row stores
            ' 0, the function returns 0 and does not look further back.
            doviz_kuru = NULD(DT, 0, "a_spsatis")
        End If
    End Function

    ''' <summary>
    ''' Returns a_deger of parameter Prm_Kodu for user U_ID. The code goes through TIRNAK and the
    ''' user id is written as a number. If several rows match, only row 0 is read.
    ''' </summary>
    Public Function Parametre(ByVal U_ID As Long, ByVal Prm_Kodu As String) As String
        Dim SQL As String = ""
        Dim DT As DataTable = New DataTable
        SQL = ""
        ' Only a_deger is selected, since it is the only value returned to the caller.
        SQL = "SELECT a_deger "
        SQL = SQL & " FROM tbl_parametre "
        ' Parameters are stored per user. The same Prm_Kodu under another U_ID is a different row,
        ' so a user with no row of their own does not inherit another user's value.
        SQL = SQL & " WHERE(a_userid = " & U_ID & ") AND (a_prmid = '" & TIRNAK(Prm_Kodu) & "')"
        DT = SQL_TABLO(SQL, "T", False, False, False)
        ' The result is the text of a_deger, and callers compare it as text. Kayit_Silebilirmi,
        ' for example, expects an exact "Evet" in the user's rights.
        Parametre = NULA(DT, 0, "a_deger")
    End Function

    ''' <summary>
    ''' Returns the index of the first row whose Alan value equals Deger, or -1 when nothing matches
    ''' or the table has no rows. The table is only read, never changed.
    ''' </summary>
    Public Function Arama_Yap(ByRef DT As DataTable, ByVal Alan As String, ByVal Deger As String) As Integer
        ' This is a linear scan, so its cost grows with the row count. MUTFAK_BUL calls it once
        ' per candidate kitchen against the workload table.
        Dim i As Integer = 0
        ' With zero rows, Rows.Count - 1 is -1, so the loop body never runs and the function falls
        ' through to return -1.
        For i = 0 To DT.Rows.Count - 1
            ' Both sides are trimmed before comparing, so " 12" and "12 " count as a match.
            If Trim(NULA(DT, i, Alan)) = Trim(Deger) Then
                ' The first match returns immediately, so a later row with the same value is never
                ' reported.
                Return i
            End If
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Picks the kitchen for stock item STK in branch Sube. It returns 0 when the item has no
    ''' kitchen in that branch, that kitchen when it has exactly one, and otherwise the candidate
    ''' with the smallest open workload.
    ''' </summary>
    Public Function MUTFAK_BUL(ByVal STK As Long, ByVal Sube As Long) As Integer
        ' MUTFAK_BUL is assigned in every Case branch below. Its result comes either from DT1, the
        ' candidate kitchens, or from DT2, the workload per kitchen.
        Dim SQL As String = ""
        Dim I As Integer = 0
        Dim DT1 As DataTable = New DataTable
        Dim DT2 As DataTable = New DataTable
        Dim KOSUL As String = ""
        '--------------------------------------------------------------------------------
        '                               ÜRÜN MUTFAK
        '--------------------------------------------------------------------------------
        'Ürünün 2 ya da daha fazla mutfağı olabilir. önce ürünün mutfaklarını alalım.
        SQL = "Select UMUT.a_mid"
        SQL = SQL & " FROM " & KUL.tfrm & "men_urunmutfak AS UMUT INNER JOIN"
        SQL = SQL & " " & KUL.tfrm & "men_mutfak AS MUT ON UMUT.a_mid = MUT.a_id"
        ' Only kitchens of the given branch count, so a kitchen linked to the item in another
        ' branch is never returned.
        SQL = SQL & " WHERE (MUT.a_sube = " & Sube & ") AND (UMUT.a_sid = " & STK & ")"
        ' Grouping drops duplicate links, so the row count below is the number of distinct
        ' kitchens.
        SQL = SQL & " GROUP BY UMUT.a_mid"
        ' DT1 holds one a_mid row per distinct kitchen of the item in this branch. Its row count
        ' decides which Case runs.
        DT1 = SQL_TABLO(SQL, "T", False, False, False)
        ' Rows.Count is never negative, so Case 0, Case 1 and Case Is > 1 cover every count, and
        ' the empty Case Else is never reached.
        Select Case DT1.Rows.Count
            Case 0
                MUTFAK_BUL = 0
            Case 1
                ' With a single candidate, no workload query runs. That kitchen is returned even
                ' if it is heavily loaded.
                MUTFAK_BUL = NULA(DT1, 0, "a_mid")
            Case Is > 1
                ' KOSUL is cleared before the loop, so terms from an earlier use of the variable
                ' cannot leak into this HAVING clause.
                KOSUL = ""
                For I = 0 To DT1.Rows.Count - 1
                    ' NULN reads the kitchen id as a number, so each term holds a bare numeral
                    ' without quotes, matching the numeric a_mutfakid comparison.
                    KOSUL = KOSUL & " OR (A.a_mutfakid = " & NULN(DT1, I, "a_mid") & ")"
                Next
                '--------------------------------------------------------------------------------
                '                                      STOKLARIN DURUMU
                '--------------------------------------------------------------------------------
                SQL = "SELECT A.a_mutfakid, SUM(S.a_xursur * A.a_mik) AS TOP_SURE"
                SQL = SQL & " FROM "
                SQL = SQL & " " & KUL.tfrm & "men_adisyon AS A "
                SQL = SQL & " INNER JOIN " & KUL.tfrm & "stok AS S ON A.a_sid = S.a_id"
                ' The WHERE filter runs before grouping, so only lines in the two listed states
                ' add to a kitchen's load. Lines in any other state count for nothing.
                SQL = SQL & " WHERE (A.a_durum = '0-Bekleyen') OR (A.a_durum = '1-Mutfakta')"
                ' Grouping first builds totals for every kitchen with open lines. HAVING then
                ' keeps only the candidate kitchens listed in KOSUL.
                SQL = SQL & " GROUP BY A.a_mutfakid"
                ' The fixed "(A.a_mutfakid = -1)" term gives the HAVING clause a base, so each "
                ' OR (...)" from KOSUL can be appended as it is. For kitchens 3 and 7 the clause
                ' reads "HAVING (A.a_mutfakid = -1) OR (A.a_mutfakid = 3) OR (A.a_mutfakid = 7)".
                SQL = SQL & " HAVING (A.a_mutfakid = -1) " & KOSUL
                ' Ascending order puts the least loaded kitchen in row 0, and that is the row read
                ' below.
                SQL = SQL & " ORDER BY SUM(S.a_xursur * A.a_mik)"
                ' DT2 holds rows only for candidate kitchens that currently have open lines,
                ' ordered by load. A candidate with no open lines is absent from it.
                DT2 = SQL_TABLO(SQL, "T", False, False, False)
                ' A candidate kitchen with no waiting or in-kitchen lines produces no row in DT2.
                ' Such a kitchen has no workload, so the first of them in DT1 is returned.
                If DT2.Rows.Count = 0 Then
                    ' DT1 has no ORDER BY, so which candidate comes first here is up to the
                    ' database.
                    MUTFAK_BUL = NULA(DT1, 0, "a_mid")
                Else
                    ' The least-loaded kitchen in DT2 is taken first. It is then overridden by any
                    ' candidate missing from DT2, because such a kitchen has no open work at all.
                    ' For example, with candidates 3 and 7, if DT2 holds only kitchen 3 with a
                    ' load of 25, the loop finds that 7 is missing and returns 7.
                    MUTFAK_BUL = NULA(DT2, 0, "a_mutfakid")
                    For I = 0 To DT1.Rows.Count - 1
                        ' Arama_Yap compares trimmed text, so the kitchen id read from DT1 matches
                        ' the same id in DT2 even though it comes from a different query.
                        If Arama_Yap(DT2, "a_mutfakid", NULA(DT1, I, "a_mid")) = -1 Then
                            MUTFAK_BUL = NULA(DT1, I, "a_mid")
                            ' Exit For stops at the first candidate without open lines, so when
                            ' several are idle, the one earliest in DT1 wins.
                            Exit For
                        End If
                    Next
                End If
            Case Else
        End Select
    End Function
    ''' <summary>
    ''' Reverse table of cevrim. For example, duzelt(123) = 41 because cevrim(41) = 123. An input
    ''' outside 0 to 255 matches no case and returns 0, which looks the same as a real 0.
    ''' </summary>
    Public Function duzelt(ByVal G As Integer) As Integer
        ' Return leaves at the first matching Case. With no Case Else, an unmatched G reaches End
        ' Function and the default Integer value 0 is returned.
        Select Case G
            Case 0
                Return 0
            Case 105
                Return 1
            ' 10 and 13 return themselves here, just as they do in cevrim, so those values are
            ' left unchanged in both directions.
            Case 10
                Return 10
            Case 13
                Return 13
            Case 123
                Return 41
            Case 81
                Return 15
            Case 201
                Return 11
            Case 134
                Return 12
            Case 212
                Return 14
            Case 50
                Return 16
            Case 113
                Return 17
            Case 147
                Return 18
            Case 171
                Return 19
            ' Each entry must mirror one in cevrim. For example, cevrim(2) = 177, so this table
            ' needs Case 177 returning 2. Adding or changing a value in only one of the two
            ' functions breaks the round trip for that value.
            Case 177
                Return 2
            Case 209
                Return 20
            Case 241
                Return 21
            Case 52
                Return 22
            Case 40
                Return 23
            Case 210
                Return 24
            Case 15
                Return 25
            Case 204
                Return 26
            Case 215
                Return 27
            Case 100
                Return 28
            Case 82
                Return 29
            Case 35
                Return 3
            Case 191
                Return 30
            Case 133
                Return 31
            Case 135
                Return 32
            Case 29
                Return 33
            Case 117
                Return 34
            Case 184
                Return 35
            Case 107
                Return 36
            Case 195
                Return 37
            Case 139
                Return 38
            Case 142
                Return 39
            Case 25
                Return 4
            Case 16
                Return 40
            Case 3
                Return 42
            Case 188
                Return 43
            Case 51
                Return 44
            Case 221
                Return 45
            Case 234
                Return 46
            Case 206
                Return 47
            Case 186
                Return 48
            Case 12
                Return 49
            Case 128
                Return 5
            Case 59
                Return 50
            Case 192
                Return 51
            Case 112
                Return 52
            Case 130
                Return 53
            Case 232
                Return 54
            Case 151
                Return 55
            Case 182
                Return 56
            Case 163
                Return 57
            Case 27
                Return 58
            Case 148
                Return 59
            Case 62
                Return 6
            Case 89
                Return 60
            Case 26
                Return 61
            Case 216
                Return 62
            Case 83
                Return 63
            Case 20
                Return 64
            Case 96
                Return 65
            Case 247
                Return 66
            Case 126
                Return 67
            Case 150
                Return 68
            Case 6
                Return 69
            Case 129
                Return 7
            Case 222
                Return 70
            Case 74
                Return 71
            Case 169
                Return 72
            Case 131
                Return 73
            Case 63
                Return 74
            Case 193
                Return 75
            Case 235
                Return 76
            Case 86
                Return 77
            ' 78 maps to itself in both tables: cevrim(78) = 78 and duzelt(78) = 78.
            Case 78
                Return 78
            Case 207
                Return 79
            Case 213
                Return 8
            Case 233
                Return 80
            Case 253
                Return 81
            Case 239
                Return 82
            Case 1
                Return 83
            Case 205
                Return 84
            Case 69
                Return 85
            Case 87
                Return 86
            Case 5
                Return 87
            Case 248
                Return 88
            Case 122
                Return 89
            Case 84
                Return 9
            Case 246
                Return 90
            Case 223
                Return 91
            Case 224
                Return 92
            Case 97
                Return 93
            Case 91
                Return 94
            Case 44
                Return 95
            Case 102
                Return 96
            Case 178
                Return 97
            Case 198
                Return 98
            Case 118
                Return 99
            Case 85
                Return 100
            Case 146
                Return 101
            Case 136
                Return 102
            Case 70
                Return 103
            Case 219
                Return 104
            Case 160
                Return 105
            Case 227
                Return 106
            Case 214
                Return 107
            Case 161
                Return 108
            Case 33
                Return 109
            Case 66
                Return 110
            Case 144
                Return 111
            Case 30
                Return 112
            Case 37
                Return 113
            Case 73
                Return 114
            Case 108
                Return 115
            Case 190
                Return 116
            Case 111
                Return 117
            Case 196
                Return 118
            Case 240
                Return 119
            Case 243
                Return 120
            Case 79
                Return 121
            Case 8
                Return 122
            Case 200
                Return 123
            Case 208
                Return 124
            Case 157
                Return 125
            Case 125
                Return 126
            Case 114
                Return 127
            Case 138
                Return 128
            Case 61
                Return 129
            Case 152
                Return 130
            Case 172
                Return 131
            Case 173
                Return 132
            Case 183
                Return 133
            Case 176
                Return 134
            Case 11
                Return 135
            Case 254
                Return 136
            Case 47
                Return 137
            Case 143
                Return 138
            Case 17
                Return 139
            Case 71
                Return 140
            Case 92
                Return 141
            Case 217
                Return 142
            Case 149
                Return 143
            Case 181
                Return 144
            Case 65
                Return 145
            Case 255
                Return 146
            Case 48
                Return 147
            Case 53
                Return 148
            Case 90
                Return 149
            Case 57
                Return 150
            Case 228
                Return 151
            Case 22
                Return 152
            Case 252
                Return 153
            Case 249
                Return 154
            Case 75
                Return 155
            Case 38
                Return 156
            Case 14
                Return 157
            Case 80
                Return 158
            Case 211
                Return 159
            Case 202
                Return 160
            Case 162
                Return 161
            Case 24
                Return 162
            Case 42
                Return 163
            Case 120
                Return 164
            Case 187
                Return 165
            Case 127
                Return 166
            Case 21
                Return 167
            Case 115
                Return 168
            Case 225
                Return 169
            Case 244
                Return 170
            Case 94
                Return 171
            Case 189
                Return 172
            Case 116
                Return 173
            Case 64
                Return 174
            Case 95
                Return 175
            Case 49
                Return 176
            Case 39
                Return 177
            Case 170
                Return 178
            Case 43
                Return 179
            Case 18
                Return 180
            Case 76
                Return 181
            Case 237
                Return 182
            Case 93
                Return 183
            Case 197
                Return 184
            Case 55
                Return 185
            Case 101
                Return 186
            Case 124
                Return 187
            Case 179
                Return 188
            Case 229
                Return 189
            Case 28
                Return 190
            Case 194
                Return 191
            Case 140
                Return 192
            Case 174
                Return 193
            Case 230
                Return 194
            Case 238
                Return 195
            Case 158
                Return 196
            Case 231
                Return 197
            Case 34
                Return 198
            Case 242
                Return 199
            Case 185
                Return 200
            Case 141
                Return 201
            Case 167
                Return 202
            Case 245
                Return 203
            Case 236
                Return 204
            Case 164
                Return 205
            Case 156
                Return 206
            Case 145
                Return 207
            Case 218
                Return 208
            Case 137
                Return 209
            Case 7
                Return 210
            Case 109
                Return 211
            Case 58
                Return 212
            Case 132
                Return 213
            Case 2
                Return 214
            Case 4
                Return 215
            Case 98
                Return 216
            Case 199
                Return 217
            Case 32
                Return 218
            Case 88
                Return 219
            Case 106
                Return 220
            Case 110
                Return 221
            Case 226
                Return 222
            Case 203
                Return 223
            Case 67
                Return 224
            Case 45
                Return 225
            Case 166
                Return 226
            Case 9
                Return 227
            Case 23
                Return 228
            Case 121
                Return 229
            Case 175
                Return 230
            Case 46
                Return 231
            Case 41
                Return 232
            Case 250
                Return 233
            Case 99
                Return 234
            Case 168
                Return 235
            Case 180
                Return 236
            Case 56
                Return 237
            Case 36
                Return 238
            Case 153
                Return 239
            Case 54
                Return 240
            Case 68
                Return 241
            Case 165
                Return 242
            Case 31
                Return 243
            Case 159
                Return 244
            Case 77
                Return 245
            Case 154
                Return 246
            Case 60
                Return 247
            Case 103
                Return 248
            Case 119
                Return 249
            Case 155
                Return 250
            ' 251 is another value that maps to itself, matching cevrim(251) = 251.
            Case 251
                Return 251
            Case 72
                Return 252
            Case 19
                Return 253
            Case 220
                Return 254
            ' This entry is the reverse of cevrim(255) = 104, so a value of 255 passed through
            ' cevrim and then duzelt comes back as 255.
            Case 104
                Return 255

        End Select

    End Function
    ''' <summary>
    ''' Byte substitution table paired with duzelt. For example, cevrim(1) = 105 and duzelt(105) =
    ''' 1. Values 0, 10 and 13 map to themselves, so NUL, LF and CR bytes pass through unchanged.
    ''' Any input outside 0 to 255 matches no case and returns 0. Any edit here must be mirrored in
    ''' duzelt, or decoded values come back wrong.
    ''' </summary>
    Public Function cevrim(ByVal G As Integer) As Integer
        ' G is an Integer, so a Byte value widened to Integer keeps its 0 to 255 range and always
        ' finds its Case. As in duzelt, an unmatched value ends at End Function and returns the
        ' default 0.
        Select Case G
            Case 0
                Return 0
            ' A round trip through both tables gives back the input. For example, cevrim(1) is 105
            ' and duzelt(105) is 1, so a change here must be paired with one in duzelt.
            Case 1
                Return 105
            Case 10
                Return 10
            Case 13
                Return 13
            Case 41
                Return 123
            Case 15
                Return 81
            Case 11
                Return 201
            Case 12
                Return 134
            Case 14
                Return 212
            Case 16
                Return 50
            Case 17
                Return 113
            Case 18
                Return 147
            Case 19
                Return 171
            Case 2
                Return 177
            Case 20
                Return 209
            Case 21
                Return 241
            Case 22
                Return 52
            Case 23
                Return 40
            Case 24
                Return 210
            Case 25
                Return 15
            Case 26
                Return 204
            Case 27
                Return 215
            Case 28
                Return 100
            Case 29
                Return 82
            Case 3
                Return 35
            Case 30
                Return 191
            Case 31
                Return 133
            Case 32
                Return 135
            Case 33
                Return 29
            Case 34
                Return 117
            Case 35
                Return 184
            Case 36
                Return 107
            Case 37
                Return 195
            Case 38
                Return 139
            Case 39
                Return 142
            Case 4
                Return 25
            Case 40
                Return 16
            Case 42
                Return 3
            Case 43
                Return 188
            Case 44
                Return 51
            Case 45
                Return 221
            Case 46
                Return 234
            Case 47
                Return 206
            Case 48
                Return 186
            Case 49
                Return 12
            Case 5
                Return 128
            Case 50
                Return 59
            Case 51
                Return 192
            Case 52
                Return 112
            Case 53
                Return 130
            Case 54
                Return 232
            Case 55
                Return 151
            Case 56
                Return 182
            Case 57
                Return 163
            Case 58
                Return 27
            Case 59
                Return 148
            Case 6
                Return 62
            Case 60
                Return 89
            Case 61
                Return 26
            Case 62
                Return 216
            Case 63
                Return 83
            Case 64
                Return 20
            Case 65
                Return 96
            Case 66
                Return 247
            Case 67
                Return 126
            Case 68
                Return 150
            Case 69
                Return 6
            Case 7
                Return 129
            Case 70
                Return 222
            Case 71
                Return 74
            Case 72
                Return 169
            Case 73
                Return 131
            Case 74
                Return 63
            Case 75
                Return 193
            Case 76
                Return 235
            Case 77
                Return 86
            ' This entry maps to itself, so cevrim(78) and duzelt(78) both return 78.
            Case 78
                Return 78
            Case 79
                Return 207
            Case 8
                Return 213
            Case 80
                Return 233
            Case 81
                Return 253
            Case 82
                Return 239
            Case 83
                Return 1
            Case 84
                Return 205
            Case 85
                Return 69
            Case 86
                Return 87
            Case 87
                Return 5
            Case 88
                Return 248
            Case 89
                Return 122
            Case 9
                Return 84
            Case 90
                Return 246
            Case 91
                Return 223
            Case 92
                Return 224
            Case 93
                Return 97
            Case 94
                Return 91
            Case 95
                Return 44
            Case 96
                Return 102
            Case 97
                Return 178
            Case 98
                Return 198
            Case 99
                Return 118
            Case 100
                Return 85
            Case 101
                Return 146
            Case 102
                Return 136
            Case 103
                Return 70
            Case 104
                Return 219
            Case 105
                Return 160
            Case 106
                Return 227
            Case 107
                Return 214
            Case 108
                Return 161
            Case 109
                Return 33
            Case 110
                Return 66
            Case 111
                Return 144
            Case 112
                Return 30
            Case 113
                Return 37
            Case 114
                Return 73
            Case 115
                Return 108
            Case 116
                Return 190
            Case 117
                Return 111
            Case 118
                Return 196
            Case 119
                Return 240
            Case 120
                Return 243
            Case 121
                Return 79
            Case 122
                Return 8
            Case 123
                Return 200
            Case 124
                Return 208
            Case 125
                Return 157
            Case 126
                Return 125
            Case 127
                Return 114
            Case 128
                Return 138
            Case 129
                Return 61
            Case 130
                Return 152
            Case 131
                Return 172
            Case 132
                Return 173
            Case 133
                Return 183
            Case 134
                Return 176
            Case 135
                Return 11
            Case 136
                Return 254
            Case 137
                Return 47
            Case 138
                Return 143
            Case 139
                Return 17
            Case 140
                Return 71
            Case 141
                Return 92
            Case 142
                Return 217
            Case 143
                Return 149
            Case 144
                Return 181
            Case 145
                Return 65
            Case 146
                Return 255
            Case 147
                Return 48
            Case 148
                Return 53
            Case 149
                Return 90
            Case 150
                Return 57
            Case 151
                Return 228
            Case 152
                Return 22
            Case 153
                Return 252
            Case 154
                Return 249
            Case 155
                Return 75
            Case 156
                Return 38
            Case 157
                Return 14
            Case 158
                Return 80
            Case 159
                Return 211
            Case 160
                Return 202
            Case 161
                Return 162
            Case 162
                Return 24
            Case 163
                Return 42
            Case 164
                Return 120
            Case 165
                Return 187
            Case 166
                Return 127
            Case 167
                Return 21
            Case 168
                Return 115
            Case 169
                Return 225
            Case 170
                Return 244
            Case 171
                Return 94
            Case 172
                Return 189
            Case 173
                Return 116
            Case 174
                Return 64
            Case 175
                Return 95
            Case 176
                Return 49
            Case 177
                Return 39
            Case 178
                Return 170
            Case 179
                Return 43
            Case 180
                Return 18
            Case 181
                Return 76
            Case 182
                Return 237
            Case 183
                Return 93
            Case 184
                Return 197
            Case 185
                Return 55
            Case 186
                Return 101
            Case 187
                Return 124
            Case 188
                Return 179
            Case 189
                Return 229
            Case 190
                Return 28
            Case 191
                Return 194
            Case 192
                Return 140
            Case 193
                Return 174
            Case 194
                Return 230
            Case 195
                Return 238
            Case 196
                Return 158
            Case 197
                Return 231
            Case 198
                Return 34
            Case 199
                Return 242
            Case 200
                Return 185
            Case 201
                Return 141
            Case 202
                Return 167
            Case 203
                Return 245
            Case 204
                Return 236
            Case 205
                Return 164
            Case 206
                Return 156
            Case 207
                Return 145
            Case 208
                Return 218
            Case 209
                Return 137
            Case 210
                Return 7
            Case 211
                Return 109
            Case 212
                Return 58
            Case 213
                Return 132
            Case 214
                Return 2
            Case 215
                Return 4
            Case 216
                Return 98
            Case 217
                Return 199
            Case 218
                Return 32
            Case 219
                Return 88
            Case 220
                Return 106
            Case 221
                Return 110
            Case 222
                Return 226
            Case 223
                Return 203
            Case 224
                Return 67
            Case 225
                Return 45
            Case 226
                Return 166
            Case 227
                Return 9
            Case 228
                Return 23
            Case 229
                Return 121
            Case 230
                Return 175
            Case 231
                Return 46
            Case 232
                Return 41
            Case 233
                Return 250
            Case 234
                Return 99
            Case 235
                Return 168
            Case 236
                Return 180
            Case 237
                Return 56
            Case 238
                Return 36
            Case 239
                Return 153
            Case 240
                Return 54
            Case 241
                Return 68
            Case 242
                Return 165
            Case 243
                Return 31
            Case 244
                Return 159
            Case 245
                Return 77
            Case 246
                Return 154
            Case 247
                Return 60
            Case 248
                Return 103
            Case 249
                Return 119
            Case 250
                Return 155
            ' 251 returns itself, the same as the matching entry in duzelt.
            Case 251
                Return 251
            Case 252
                Return 72
            Case 253
                Return 19
            Case 254
                Return 220
            ' 255 is the highest value with a Case. From 256 upward, G matches nothing and the
            ' function returns 0, the same result as cevrim(0).
            Case 255
                Return 104

        End Select
    End Function

End Module
