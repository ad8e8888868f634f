' A button panel for walking a multi-level stok group tree filtered by SUBE_ID and picking a stok
' row, twenty buttons at a time. Each Yukle_ loader rebuilds DTX from two queries: first the group
' rows of the next level, then the stok rows at the current level. It then records the breadcrumb
' in G0 to G3 and Label1, sets the paging fields and hands the first page to Yukle. Yukle fills
' Button1 to Button20 and marks each button with a skin name; X_Click later reads that skin to
' decide whether to drill down or report a selection. Saga and Sola step PB and PS through DTX
' twenty rows at a time, PictureBox3 returns to the top level and PictureBox4 goes up one level
' using Label1.Tag.
Imports eyaz

Public Class ButPan

    ''' <summary>
    ''' DTX holds the whole list behind the panel, with columns a_line, a_tri, a_id, a_kod and
    ''' a_adi. a_tri is 'G0' to 'G4' for group rows and 'S' for stok rows. Each loader replaces it,
    ''' and Yukle reads row I - 1 for 1-based position I.
    ''' </summary>
    Public DTX As New DataTable
    ''' <summary>
    ''' MX is the row count of DTX after a load, while PB and PS are the 1-based first and last rows
    ''' on the current page. Yukle relies on PS - PB + 1 never exceeding 20.
    ''' </summary>
    Public MX As Integer = 0
    Public PB As Integer = 0
    Public PS As Integer = 0
    ''' <summary>
    ''' SUBE_ID is concatenated into every query as the a_sube filter on men_mutfak, so it has to be
    ''' set before the first load; left at 0 the queries filter on a_sube = 0.
    ''' </summary>
    Public SUBE_ID As Long = 0

    ''' <summary>
    ''' GOSTER calls this first, so a shorter page never leaves buttons from a longer earlier page
    ''' on screen.
    ''' </summary>
    Public Sub GIZLE()
        Button1.Visible = False
        Button2.Visible = False
        Button3.Visible = False
        Button4.Visible = False
        Button5.Visible = False
        Button6.Visible = False
        Button7.Visible = False
        Button8.Visible = False
        Button9.Visible = False
        Button10.Visible = False
        Button11.Visible = False
        Button12.Visible = False
        Button13.Visible = False
        Button14.Visible = False
        Button15.Visible = False
        Button16.Visible = False
        Button17.Visible = False
        Button18.Visible = False
        Button19.Visible = False
        Button20.Visible = False
    End Sub

    ''' <summary>
    ''' Raised at the end of every Yukle call with the full DTX, not just the visible page; the
    ''' table is a reference type, so a handler works on the same rows the panel uses.
    ''' </summary>
    Public Event X_Eyaz_Olay(ByRef Veri As DataTable)
    ''' <summary>
    ''' Raised from X_Click. Tur is 'S' for a chosen stok row, or 'G1' to 'G4' naming the level that
    ''' was just loaded after a group button was pressed. Id and Ad come from the pressed button's
    ''' Tag and Text.
    ''' </summary>
    Public Event X_Eyaz_Sec(ByVal Tur As String, ByVal Id As Long, ByVal Ad As String)

    ''' <summary>
    ''' Makes exactly the first A buttons visible. Zero shows none, and any value outside 0 to 20,
    ''' negatives included, falls to Case Else and shows all twenty; e.g. Yukle(21, 27) passes 7 and
    ''' shows Button1 to Button7.
    ''' </summary>
    Public Sub GOSTER(ByVal A As Integer)
        GIZLE()
        Select Case A
            Case 0
                GIZLE()
            Case 1
                Button1.Visible = True
            Case 2
                Button1.Visible = True
                Button2.Visible = True
            Case 3
                Button1.Visible = True
                Button2.Visible = True
                Button3.Visible = True
            Case 4
                Button1.Visible = True
                Button2.Visible = True
                Button3.Visible = True
                Button4.Visible = True
            Case 5
                Button1.Visible = True
                Button2.Visible = True
                Button3.Visible = True
                Button4.Visible = True
                Button5.Visible = True
            Case 6
                Button1.Visible = True
                Button2.Visible = True
                Button3.Visible = True
                Button4.Visible = True
                Button5.Visible = True
                Button6.Visible = True
            Case 7
                Button1.Visible = True
                Button2.Visible = True
                Button3.Visible = True
                Button4.Visible = True
                Button5.Visible = True
                Button6.Visible = True
                Button7.Visible = True
            Case 8
                Button1.Visible = True
                Button2.Visible = True
                Button3.Visible = True
                Button4.Visible = True
                Button5.Visible = True
                Button6.Visible = True
                Button7.Visible = True
                Button8.Visible = True
            Case 9
                Button1.Visible = True
                Button2.Visible = True
                Button3.Visible = True
                Button4.Visible = True
                Button5.Visible = True
                Button6.Visible = True
                Button7.Visible = True
                Button8.Visible = True
                Button9.Visible = True
            Case 10
                Button1.Visible = True
                Button2.Visible = True
                Button3.Visible = True
                Button4.Visible = True
                Button5.Visible = True
                Button6.Visible = True
                Button7.Visible = True
                Button8.Visible = True
                Button9.Visible = True
                Button10.Visible = True
            Case 11
                Button1.Visible = True
                Button2.Visible = True
                Button3.Visible = True
                Button4.Visible = True
                Button5.Visible = True
                Button6.Visible = True
                Button7.Visible = True
                Button8.Visible = True
                Button9.Visible = True
                Button10.Visible = True
                Button11.Visible = True
            Case 12
                Button1.Visible = True
                Button2.Visible = True
                Button3.Visible = True
                Button4.Visible = True
                Button5.Visible = True
                Button6.Visible = True
                Button7.Visible = True
                Button8.Visible = True
                Button9.Visible = True
                Button10.Visible = True
                Button11.Visible = True
                Button12.Visible = True
            Case 13
                Button1.Visible = True
                Button2.Visible = True
                Button3.Visible = True
                Button4.Visible = True
                Button5.Visible = True
                Button6.Visible = True
                Button7.Visible = True
                Button8.Visible = True
                Button9.Visible = True
                Button10.Visible = True
                Button11.Visible = True
                Button12.Visible = True
                Button13.Visible = True
            Case 14
                Button1.Visible = True
                Button2.Visible = True
                Button3.Visible = True
                Button4.Visible = True
                Button5.Visible = True
                Button6.Visible = True
                Button7.Visible = True
                Button8.Visible = True
                Button9.Visible = True
                Button10.Visible = True
                Button11.Visible = True
                Button12.Visible = True
                Button13.Visible = True
                Button14.Visible = True
            Case 15
                Button1.Visible = True
                Button2.Visible = True
                Button3.Visible = True
                Button4.Visible = True
                Button5.Visible = True
                Button6.Visible = True
                Button7.Visible = True
                Button8.Visible = True
                Button9.Visible = True
                Button10.Visible = True
                Button11.Visible = True
                Button12.Visible = True
                Button13.Visible = True
                Button14.Visible = True
                Button15.Visible = True
            Case 16
                Button1.Visible = True
                Button2.Visible = True
                Button3.Visible = True
                Button4.Visible = True
                Button5.Visible = True
                Button6.Visible = True
                Button7.Visible = True
                Button8.Visible = True
                Button9.Visible = True
                Button10.Visible = True
                Button11.Visible = True
                Button12.Visible = True
                Button13.Visible = True
                Button14.Visible = True
                Button15.Visible = True
                Button16.Visible = True
            Case 17
                Button1.Visible = True
                Button2.Visible = True
                Button3.Visible = True
                Button4.Visible = True
                Button5.Visible = True
                Button6.Visible = True
                Button7.Visible = True
                Button8.Visible = True
                Button9.Visible = True
                Button10.Visible = True
                Button11.Visible = True
                Button12.Visible = True
                Button13.Visible = True
                Button14.Visible = True
                Button15.Visible = True
                Button16.Visible = True
                Button17.Visible = True
            Case 18
                Button1.Visible = True
                Button2.Visible = True
                Button3.Visible = True
                Button4.Visible = True
                Button5.Visible = True
                Button6.Visible = True
                Button7.Visible = True
                Button8.Visible = True
                Button9.Visible = True
                Button10.Visible = True
                Button11.Visible = True
                Button12.Visible = True
                Button13.Visible = True
                Button14.Visible = True
                Button15.Visible = True
                Button16.Visible = True
                Button17.Visible = True
                Button18.Visible = True
            Case 19
                Button1.Visible = True
                Button2.Visible = True
                Button3.Visible = True
                Button4.Visible = True
                Button5.Visible = True
                Button6.Visible = True
                Button7.Visible = True
                Button8.Visible = True
                Button9.Visible = True
                Button10.Visible = True
                Button11.Visible = True
                Button12.Visible = True
                Button13.Visible = True
                Button14.Visible = True
                Button15.Visible = True
                Button16.Visible = True
                Button17.Visible = True
                Button18.Visible = True
                Button19.Visible = True
            Case 20
                Button1.Visible = True
                Button2.Visible = True
                Button3.Visible = True
                Button4.Visible = True
                Button5.Visible = True
                Button6.Visible = True
                Button7.Visible = True
                Button8.Visible = True
                Button9.Visible = True
                Button10.Visible = True
                Button11.Visible = True
                Button12.Visible = True
                Button13.Visible = True
                Button14.Visible = True
                Button15.Visible = True
                Button16.Visible = True
                Button17.Visible = True
                Button18.Visible = True
                Button19.Visible = True
                Button20.Visible = True
            Case Else
                Button1.Visible = True
                Button2.Visible = True
                Button3.Visible = True
                Button4.Visible = True
                Button5.Visible = True
                Button6.Visible = True
                Button7.Visible = True
                Button8.Visible = True
                Button9.Visible = True
                Button10.Visible = True
                Button11.Visible = True
                Button12.Visible = True
                Button13.Visible = True
                Button14.Visible = True
                Button15.Visible = True
                Button16.Visible = True
                Button17.Visible = True
                Button18.Visible = True
                Button19.Visible = True
                Button20.Visible = True

        End Select
    End Sub

    ''' <summary>
    ''' Draws DTX rows B to S (1-based, inclusive) onto the buttons in order, then sets the arrow
    ''' visibility and raises X_Eyaz_Olay. The range must hold at most twenty rows, because sayac
    ''' past 20 matches no case and BT would stay on Button20. With B = 1 and S = 0, as after a load
    ''' that found nothing, GOSTER(0) hides every button and the loop does not run.
    ''' </summary>
    Public Sub Yukle(ByVal B As Integer, ByVal S As Integer)
        GOSTER(S - B + 1)
        Dim I As Integer = 0
        Dim sayac As Integer = 1
        ' BT only serves as a cursor over the designer buttons; the button created here is
        ' replaced on the first pass.
        Dim BT As New DevExpress.XtraEditors.SimpleButton

        ' sayac runs 1, 2, 3 alongside I, so row B always lands on Button1; e.g. B = 21 and S = 40
        ' put rows 21 to 40 on Button1 to Button20.
        For I = B To S
            Select Case sayac
                Case 1
                    BT = Button1
                Case 2
                    BT = Button2
                Case 3
                    BT = Button3
                Case 4
                    BT = Button4
                Case 5
                    BT = Button5
                Case 6
                    BT = Button6
                Case 7
                    BT = Button7
                Case 8
                    BT = Button8
                Case 9
                    BT = Button9
                Case 10
                    BT = Button10
                Case 11
                    BT = Button11
                Case 12
                    BT = Button12
                Case 13
                    BT = Button13
                Case 14
                    BT = Button14
                Case 15
                    BT = Button15
                Case 16
                    BT = Button16
                Case 17
                    BT = Button17
                Case 18
                    BT = Button18
                Case 19
                    BT = Button19
                Case 20
                    BT = Button20
            End Select
            ' I - 1 turns the 1-based row position into the DataTable index. Tag keeps a_id so
            ' X_Click can pass it on.
            BT.Text = NULA(DTX, I - 1, "a_adi")
            BT.Tag = NULA(DTX, I - 1, "a_id")
            ' The skin name is the only record of the row's kind on the button, and X_Click
            ' compares it to choose between drilling down and raising a selection, so these names
            ' and the ones there must stay in step. A row whose a_tri matches none of these, such
            ' as 'G4', keeps whatever skin the button already had.
            If NULA(DTX, I - 1, "a_tri") = "G0" Then
                BT.LookAndFeel.SkinName = "Lilian"
            End If
            If NULA(DTX, I - 1, "a_tri") = "G1" Then
                BT.LookAndFeel.SkinName = "Caramel"
            End If
            If NULA(DTX, I - 1, "a_tri") = "G2" Then
                BT.LookAndFeel.SkinName = "Black"
            End If
            If NULA(DTX, I - 1, "a_tri") = "G3" Then
                BT.LookAndFeel.SkinName = "iMaginary"
            End If
            ' Stok rows get a regular font and their own skin, and every other row gets bold. Both
            ' fonts are Static, so one Font object of each style is created once and shared by all
            ' buttons across calls.
            If NULA(DTX, I - 1, "a_tri") = "S" Then
                Static FN As New Font("Arial", 9, FontStyle.Regular)
                BT.Font = FN
                BT.LookAndFeel.SkinName = "The Asphalt World"
            Else
                Static FN_Kalin As New Font("Arial", 9, FontStyle.Bold)
                BT.Font = FN_Kalin
            End If
            sayac += 1
        Next

        ' With twenty rows or fewer everything fits on one page, so both arrows are hidden.
        ' Otherwise Saga shows while rows remain after PS, and Sola shows once PB is past the
        ' first page; e.g. MX = 27, PB = 1, PS = 20 shows Saga only.
        If MX <= 20 Then
            Sola.Visible = False
            Saga.Visible = False
        End If
        If MX > 20 Then
            If PS < MX Then
                Saga.Visible = True
            Else
                Saga.Visible = False
            End If

            If PB > 1 Then
                Sola.Visible = True
            Else
                Sola.Visible = False
            End If
        End If
        ' Raised after the buttons are drawn, on every load and every page change.
        RaiseEvent X_Eyaz_Olay(DTX)
    End Sub

    ''' <summary>
    ''' Loads the top level: stoktur groups with at least one stok row (matched by name in a_grup1)
    ''' linked through men_urunmutfak to a men_mutfak row of this SUBE_ID, then the stok rows of
    ''' this SUBE_ID that have no a_grup1. It also clears the breadcrumb G0 to G3 and sets
    ''' Label1.Tag to 0, which PictureBox4 reads as the current depth.
    ''' </summary>
    Public Sub Yukle_0Sifir()
        Dim str As String = ""
        Dim ds_x As New DataTable
        Dim S As Integer = 0
        Dim K As Integer = 0
        ' These empty the previous table. DTX is then replaced by the query result, so the rows
        ' appended below depend on the columns named in the first SELECT.
        DTX.Rows.Clear()
        DTX.Columns.Clear()
        Label1.Tag = 0
        Label1.Text = "Ana Gruplar"
        G0.Text = ""
        G0.Tag = 0
        G1.Text = ""
        G1.Tag = 0
        G2.Text = ""
        G2.Tag = 0
        G3.Text = ""
        G3.Tag = 0
        str = ""
        ' 'G0' tags these rows so Yukle gives them the skin X_Click treats as a top-level group.
        ' The HAVING clause drops groups with an empty name or no matching stok row, and groups
        ' with a_uyar = 'Evet' are left out.
        str = "SELECT 0 AS a_line, 'G0' AS a_tri, T.a_id, T.a_kod, T.a_adi"
        str = str & " FROM "
        str = str & " " & KUL.tfrm & "stoktur AS T INNER JOIN"
        str = str & " " & KUL.tfrm & "stok AS S ON T.a_adi = S.a_grup1 INNER JOIN"
        str = str & " " & KUL.tfrm & "men_urunmutfak ON S.a_id = " & KUL.tfrm & "men_urunmutfak.a_sid INNER JOIN"
        str = str & " " & KUL.tfrm & "men_mutfak ON " & KUL.tfrm & "men_urunmutfak.a_mid = " & KUL.tfrm & "men_mutfak.a_id"
        str = str & " WHERE (T.a_uyar <> 'Evet') AND (" & KUL.tfrm & "men_mutfak.a_sube = " & SUBE_ID & ")"
        str = str & " GROUP BY T.a_id, T.a_kod, T.a_adi"
        str = str & " HAVING (T.a_adi <> '') AND (COUNT(S.a_grup1) > 0)"
        str = str & " ORDER BY T.a_adi"
        DTX = SQL_TABLO(str, "T", True, True, True)
        ' a_line comes back as 0 from the query and is renumbered 1 to n here; K ends at n, or
        ' stays 0 when no group row is found.
        For S = 0 To DTX.Rows.Count - 1
            DTX.Rows(S)("a_line") = S + 1
            K = S + 1
        Next
        str = ""
        ' The second query reads stok rows of the same SUBE_ID whose a_grup1 is null or empty.
        ' GROUP BY collapses a stok row reached through several men_urunmutfak links into one.
        str = "SELECT STK.a_id, STK.a_kod, STK.a_adi, STK.a_grup1"
        str = str & " FROM "
        str = str & " " & KUL.tfrm & "men_mutfak AS MUT INNER JOIN"
        str = str & " " & KUL.tfrm & "men_urunmutfak AS URMUT ON MUT.a_id = URMUT.a_mid INNER JOIN"
        str = str & " " & KUL.tfrm & "stok AS STK ON URMUT.a_sid = STK.a_id"
        str = str & " WHERE (MUT.a_sube = " & SUBE_ID & ")"
        str = str & " AND (STK.a_grup1 IS NULL OR  STK.a_grup1 = '')"
        str = str & " GROUP BY STK.a_id, STK.a_kod, STK.a_adi, STK.a_grup1"
        str = str & " ORDER BY STK.a_adi "
        ds_x = SQL_TABLO(str, "T", True, True, True)

        ' Each stok row is appended after the groups with a_tri 'S' and a_line continuing from K;
        ' e.g. 12 groups and 15 stok rows give a_line 1 to 27 and K = 27.
        For S = 0 To ds_x.Rows.Count - 1
            K += 1
            DTX.Rows.Add()
            DTX.Rows(DTX.Rows.Count - 1)("a_line") = K
            DTX.Rows(DTX.Rows.Count - 1)("a_tri") = "S"
            DTX.Rows(DTX.Rows.Count - 1)("a_id") = NULN(ds_x, S, "a_id")
            DTX.Rows(DTX.Rows.Count - 1)("a_kod") = NULA(ds_x, S, "a_kod")
            DTX.Rows(DTX.Rows.Count - 1)("a_adi") = NULA(ds_x, S, "a_adi")
        Next
        ' The first page starts at row 1 and ends at the smaller of K and 20. For K = 27 this
        ' gives PB = 1, PS = 20 and MX = 27, so Yukle shows twenty buttons and the Saga arrow.
        If K > 20 Then
            PB = 1
            PS = 20
        Else
            PB = 1
            PS = K
        End If
        MX = K
        Yukle(PB, PS)
    End Sub

    ''' <summary>
    ''' Opens a top-level group: it stores the group's name and id in G0, clears G1 to G3, sets
    ''' Label1.Tag to 1 and shows the name as the breadcrumb. It then lists the stoktur1 groups
    ''' whose a_gid is that id and that have stok rows for this SUBE_ID, followed by the stok rows
    ''' whose a_grup1 equals the group name.
    ''' </summary>
    Public Sub Yukle_1Bir(ByVal Grup_Adi As String, ByVal Grup_Id As Long)
        Dim str As String = ""
        Dim ds_x As New DataTable
        Dim S As Integer = 0
        Dim K As Integer = 0
        DTX.Rows.Clear()
        DTX.Columns.Clear()
        G0.Text = Grup_Adi
        G0.Tag = Grup_Id
        G1.Text = ""
        G1.Tag = 0
        G2.Text = ""
        G2.Tag = 0
        G3.Text = ""
        G3.Tag = 0
        Label1.Tag = 1
        Label1.Text = G0.Text
        str = ""
        str = "SELECT 0 AS a_line, 'G1' AS a_tri, T.a_id, T.a_kod, T.a_adi"
        str = str & " FROM "
        str = str & " " & KUL.tfrm & "stoktur1 AS T INNER JOIN"
        str = str & " " & KUL.tfrm & "stok AS S ON T.a_adi = S.a_grup2 INNER JOIN"
        str = str & " " & KUL.tfrm & "men_urunmutfak ON S.a_id = " & KUL.tfrm & "men_urunmutfak.a_sid INNER JOIN"
        str = str & " " & KUL.tfrm & "men_mutfak ON " & KUL.tfrm & "men_urunmutfak.a_mid = " & KUL.tfrm & "men_mutfak.a_id"
        str = str & " WHERE (T.a_gid = " & Val(G0.Tag) & ") AND (" & KUL.tfrm & "men_mutfak.a_sube = " & SUBE_ID & ")"
        str = str & " GROUP BY T.a_id, T.a_kod, T.a_adi"
        str = str & " HAVING (T.a_adi <> '') AND (COUNT(S.a_grup2) > 0)"
        str = str & " ORDER BY T.a_adi"
        DTX = SQL_TABLO(str, "T", True, True, True)
        For S = 0 To DTX.Rows.Count - 1
            DTX.Rows(S)("a_line") = S + 1
            K = S + 1
        Next
        str = ""
        str = "SELECT STK.a_id, STK.a_kod, STK.a_adi, STK.a_grup1"
        str = str & " FROM "
        str = str & " " & KUL.tfrm & "men_mutfak AS MUT INNER JOIN"
        str = str & " " & KUL.tfrm & "men_urunmutfak AS URMUT ON MUT.a_id = URMUT.a_mid INNER JOIN"
        str = str & " " & KUL.tfrm & "stok AS STK ON URMUT.a_sid = STK.a_id"
        str = str & " WHERE (MUT.a_sube = " & SUBE_ID & ")"
        ' Doubling single quotes keeps a group name containing an apostrophe a valid SQL literal.
        ' This filter matches on a_grup1 only, so stok rows that also have a deeper group are
        ' listed here as well as under their subgroup.
        str = str & " AND (STK.a_grup1 = '" & Replace(G0.Text, "'", "''") & "')"
        str = str & " GROUP BY STK.a_id, STK.a_kod, STK.a_adi, STK.a_grup1"
        str = str & " ORDER BY STK.a_adi "
        ds_x = SQL_TABLO(str, "T", True, True, True)

        ' Same appending as at the top level: stok rows follow the group rows with a_tri 'S' and
        ' a_line continuing from K.
        For S = 0 To ds_x.Rows.Count - 1
            K += 1
            DTX.Rows.Add()
            DTX.Rows(DTX.Rows.Count - 1)("a_line") = K
            DTX.Rows(DTX.Rows.Count - 1)("a_tri") = "S"
            DTX.Rows(DTX.Rows.Count - 1)("a_id") = NULN(ds_x, S, "a_id")
            DTX.Rows(DTX.Rows.Count - 1)("a_kod") = NULA(ds_x, S, "a_kod")
            DTX.Rows(DTX.Rows.Count - 1)("a_adi") = NULA(ds_x, S, "a_adi")
        Next
        If K > 20 Then
            PB = 1
            PS = 20
        Else
            PB = 1
            PS = K
        End If
        MX = K
        Yukle(PB, PS)
    End Sub

    ''' <summary>
    ''' Opens a level-1 group. G1 takes its name and id, G2 and G3 are cleared, Label1.Tag becomes 2
    ''' and the breadcrumb joins G0 and G1 with "//". Group rows come from stoktur2 filtered by both
    ''' ancestor ids (a_gid = G0.Tag, a_gid1 = G1.Tag), so G0 must still hold the parent opened
    ''' through Yukle_1Bir.
    ''' </summary>
    Public Sub Yukle_2Iki(ByVal Grup1_Adi As String, ByVal Grup1_Id As Long)
        Dim str As String = ""
        Dim ds_x As New DataTable
        Dim S As Integer = 0
        Dim K As Integer = 0
        DTX.Rows.Clear()
        DTX.Columns.Clear()
        G1.Text = Grup1_Adi
        G1.Tag = Grup1_Id
        G2.Text = ""
        G2.Tag = 0
        G3.Text = ""
        G3.Tag = 0
        Label1.Tag = 2
        Label1.Text = G0.Text & "//" & G1.Text
        str = ""
        str = "SELECT 0 AS a_line, 'G2' AS a_tri, T.a_id, T.a_kod, T.a_adi"
        str = str & " FROM "
        str = str & " " & KUL.tfrm & "stoktur2 AS T INNER JOIN"
        ' Each level's groups are matched to stok by name one column deeper than the level being
        ' opened, here a_grup3.
        str = str & " " & KUL.tfrm & "stok AS S ON T.a_adi = S.a_grup3 INNER JOIN"
        str = str & " " & KUL.tfrm & "men_urunmutfak ON S.a_id = " & KUL.tfrm & "men_urunmutfak.a_sid INNER JOIN"
        str = str & " " & KUL.tfrm & "men_mutfak ON " & KUL.tfrm & "men_urunmutfak.a_mid = " & KUL.tfrm & "men_mutfak.a_id"
        str = str & " WHERE (T.a_gid = " & Val(G0.Tag) & ") AND (T.a_gid1 = " & Val(G1.Tag) & ") AND (" & KUL.tfrm & "men_mutfak.a_sube = " & SUBE_ID & ")"
        str = str & " GROUP BY T.a_id, T.a_kod, T.a_adi"
        str = str & " HAVING (T.a_adi <> '') AND (COUNT(S.a_grup3) > 0)"
        str = str & " ORDER BY T.a_adi"
        DTX = SQL_TABLO(str, "T", True, True, True)
        For S = 0 To DTX.Rows.Count - 1
            DTX.Rows(S)("a_line") = S + 1
            K = S + 1
        Next
        str = ""
        str = "SELECT STK.a_id, STK.a_kod, STK.a_adi, STK.a_grup1"
        str = str & " FROM "
        str = str & " " & KUL.tfrm & "men_mutfak AS MUT INNER JOIN"
        str = str & " " & KUL.tfrm & "men_urunmutfak AS URMUT ON MUT.a_id = URMUT.a_mid INNER JOIN"
        str = str & " " & KUL.tfrm & "stok AS STK ON URMUT.a_sid = STK.a_id"
        str = str & " WHERE (MUT.a_sube = " & SUBE_ID & ")"
        ' Stok rows must match both ancestor names in a_grup1 and a_grup2, taken from the
        ' breadcrumb Text rather than the ids.
        str = str & " AND (STK.a_grup1 = '" & Replace(G0.Text, "'", "''") & "')"
        str = str & " AND (STK.a_grup2 = '" & Replace(G1.Text, "'", "''") & "')"
        str = str & " GROUP BY STK.a_id, STK.a_kod, STK.a_adi, STK.a_grup1"
        str = str & " ORDER BY STK.a_adi "
        ds_x = SQL_TABLO(str, "T", True, True, True)

        For S = 0 To ds_x.Rows.Count - 1
            K += 1
            DTX.Rows.Add()
            DTX.Rows(DTX.Rows.Count - 1)("a_line") = K
            DTX.Rows(DTX.Rows.Count - 1)("a_tri") = "S"
            DTX.Rows(DTX.Rows.Count - 1)("a_id") = NULN(ds_x, S, "a_id")
            DTX.Rows(DTX.Rows.Count - 1)("a_kod") = NULA(ds_x, S, "a_kod")
            DTX.Rows(DTX.Rows.Count - 1)("a_adi") = NULA(ds_x, S, "a_adi")
        Next
        If K > 20 Then
            PB = 1
            PS = 20
        Else
            PB = 1
            PS = K
        End If
        MX = K
        Yukle(PB, PS)
    End Sub

    ''' <summary>
    ''' Grup1_Adi and Grup1_Id carry the level-2 group, which goes into G2 with Label1.Tag set to 3.
    ''' Group rows come from stoktur3, matched to stok by a_grup4 and filtered by all three ancestor
    ''' ids. Stok rows must match a_grup1 to a_grup3.
    ''' </summary>
    Public Sub Yukle_3Uc(ByVal Grup1_Adi As String, ByVal Grup1_Id As Long)
        Dim str As String = ""
        Dim ds_x As New DataTable
        Dim S As Integer = 0
        Dim K As Integer = 0
        DTX.Rows.Clear()
        DTX.Columns.Clear()
        G2.Text = Grup1_Adi
        G2.Tag = Grup1_Id
        G3.Text = ""
        G3.Tag = 0
        Label1.Tag = 3
        Label1.Text = G0.Text & "//" & G1.Text & "//" & G2.Text
        str = ""
        str = "SELECT 0 AS a_line, 'G3' AS a_tri, T.a_id, T.a_kod, T.a_adi"
        str = str & " FROM "
        str = str & " " & KUL.tfrm & "stoktur3 AS T INNER JOIN"
        str = str & " " & KUL.tfrm & "stok AS S ON T.a_adi = S.a_grup4 INNER JOIN"
        str = str & " " & KUL.tfrm & "men_urunmutfak ON S.a_id = " & KUL.tfrm & "men_urunmutfak.a_sid INNER JOIN"
        str = str & " " & KUL.tfrm & "men_mutfak ON " & KUL.tfrm & "men_urunmutfak.a_mid = " & KUL.tfrm & "men_mutfak.a_id"
        str = str & " WHERE (T.a_gid = " & Val(G0.Tag) & ") AND (T.a_gid1 = " & Val(G1.Tag) & ") "
        str = str & " AND (T.a_gid2 = " & Val(G2.Tag) & ") "
        str = str & " AND (" & KUL.tfrm & "men_mutfak.a_sube = " & SUBE_ID & ")"
        str = str & " GROUP BY T.a_id, T.a_kod, T.a_adi"
        str = str & " HAVING (T.a_adi <> '') AND (COUNT(S.a_grup4) > 0)"
        str = str & " ORDER BY T.a_adi"
        DTX = SQL_TABLO(str, "T", True, True, True)
        For S = 0 To DTX.Rows.Count - 1
            DTX.Rows(S)("a_line") = S + 1
            K = S + 1
        Next
        str = ""
        str = "SELECT STK.a_id, STK.a_kod, STK.a_adi, STK.a_grup1"
        str = str & " FROM "
        str = str & " " & KUL.tfrm & "men_mutfak AS MUT INNER JOIN"
        str = str & " " & KUL.tfrm & "men_urunmutfak AS URMUT ON MUT.a_id = URMUT.a_mid INNER JOIN"
        str = str & " " & KUL.tfrm & "stok AS STK ON URMUT.a_sid = STK.a_id"
        str = str & " WHERE (MUT.a_sube = " & SUBE_ID & ")"
        str = str & " AND (STK.a_grup1 = '" & Replace(G0.Text, "'", "''") & "')"
        str = str & " AND (STK.a_grup2 = '" & Replace(G1.Text, "'", "''") & "')"
        str = str & " AND (STK.a_grup3 = '" & Replace(G2.Text, "'", "''") & "')"
        str = str & " GROUP BY STK.a_id, STK.a_kod, STK.a_adi, STK.a_grup1"
        str = str & " ORDER BY STK.a_adi "
        ds_x = SQL_TABLO(str, "T", True, True, True)

        For S = 0 To ds_x.Rows.Count - 1
            K += 1
            DTX.Rows.Add()
            DTX.Rows(DTX.Rows.Count - 1)("a_line") = K
            DTX.Rows(DTX.Rows.Count - 1)("a_tri") = "S"
            DTX.Rows(DTX.Rows.Count - 1)("a_id") = NULN(ds_x, S, "a_id")
            DTX.Rows(DTX.Rows.Count - 1)("a_kod") = NULA(ds_x, S, "a_kod")
            DTX.Rows(DTX.Rows.Count - 1)("a_adi") = NULA(ds_x, S, "a_adi")
        Next
        If K > 20 Then
            PB = 1
            PS = 20
        Else
            PB = 1
            PS = K
        End If
        MX = K
        Yukle(PB, PS)
    End Sub

    ''' <summary>
    ''' Opens a level-3 group into G3 and sets Label1.Tag to 4, the deepest level, so there is no
    ''' deeper breadcrumb slot to clear. Its group query reads stoktur3 again with an extra fixed
    ''' a_id condition and tags any rows 'G4'. Its stok query requires a_grup1 to a_grup4 all to
    ''' match the breadcrumb names.
    ''' </summary>
    Public Sub Yukle_4Dort(ByVal Grup1_Adi As String, ByVal Grup1_Id As Long)
        Dim str As String = ""
        Dim ds_x As New DataTable
        Dim S As Integer = 0
        Dim K As Integer = 0
        DTX.Rows.Clear()
        DTX.Columns.Clear()
        G3.Text = Grup1_Adi
        G3.Tag = Grup1_Id
        Label1.Tag = 4
        Label1.Text = G0.Text & "//" & G1.Text & "//" & G2.Text & "//" & G3.Text
        str = ""
        str = "SELECT 0 AS a_line, 'G4' AS a_tri, T.a_id, T.a_kod, T.a_adi"
        str = str & " FROM "
        str = str & " " & KUL.tfrm & "stoktur3 AS T INNER JOIN"
        str = str & " " & KUL.tfrm & "stok AS S ON T.a_adi = S.a_grup4 INNER JOIN"
        str = str & " " & KUL.tfrm & "men_urunmutfak ON S.a_id = " & KUL.tfrm & "men_urunmutfak.a_sid INNER JOIN"
        str = str & " " & KUL.tfrm & "men_mutfak ON " & KUL.tfrm & "men_urunmutfak.a_mid = " & KUL.tfrm & "men_mutfak.a_id"
        str = str & " WHERE (T.a_gid = " & Val(G0.Tag) & ") AND (T.a_gid1 = " & Val(G1.Tag) & ") "
        str = str & " AND (T.a_gid2 = " & Val(G2.Tag) & ") "
        str = str & " AND (T.a_id = -1453)"
        str = str & " AND (" & KUL.tfrm & "men_mutfak.a_sube = " & SUBE_ID & ")"
        str = str & " GROUP BY T.a_id, T.a_kod, T.a_adi"
        str = str & " HAVING (T.a_adi <> '') AND (COUNT(S.a_grup4) > 0)"
        str = str & " ORDER BY T.a_adi"
        DTX = SQL_TABLO(str, "T", True, True, True)
        For S = 0 To DTX.Rows.Count - 1
            DTX.Rows(S)("a_line") = S + 1
            K = S + 1
        Next
        str = ""
        str = "SELECT STK.a_id, STK.a_kod, STK.a_adi, STK.a_grup1"
        str = str & " FROM "
        str = str & " " & KUL.tfrm & "men_mutfak AS MUT INNER JOIN"
        str = str & " " & KUL.tfrm & "men_urunmutfak AS URMUT ON MUT.a_id = URMUT.a_mid INNER JOIN"
        str = str & " " & KUL.tfrm & "stok AS STK ON URMUT.a_sid = STK.a_id"
        str = str & " WHERE (MUT.a_sube = " & SUBE_ID & ")"
        str = str & " AND (STK.a_grup1 = '" & Replace(G0.Text, "'", "''") & "')"
        str = str & " AND (STK.a_grup2 = '" & Replace(G1.Text, "'", "''") & "')"
        str = str & " AND (STK.a_grup3 = '" & Replace(G2.Text, "'", "''") & "')"
        str = str & " AND (STK.a_grup4 = '" & Replace(G3.Text, "'", "''") & "')"
        str = str & " GROUP BY STK.a_id, STK.a_kod, STK.a_adi, STK.a_grup1"
        str = str & " ORDER BY STK.a_adi "
        ds_x = SQL_TABLO(str, "T", True, True, True)

        For S = 0 To ds_x.Rows.Count - 1
            K += 1
            DTX.Rows.Add()
            DTX.Rows(DTX.Rows.Count - 1)("a_line") = K
            DTX.Rows(DTX.Rows.Count - 1)("a_tri") = "S"
            DTX.Rows(DTX.Rows.Count - 1)("a_id") = NULN(ds_x, S, "a_id")
            DTX.Rows(DTX.Rows.Count - 1)("a_kod") = NULA(ds_x, S, "a_kod")
            DTX.Rows(DTX.Rows.Count - 1)("a_adi") = NULA(ds_x, S, "a_adi")
        Next
        If K > 20 Then
            PB = 1
            PS = 20
        Else
            PB = 1
            PS = K
        End If
        MX = K
        Yukle(PB, PS)
    End Sub

    ''' <summary>
    ''' All twenty buttons share X_Click, so a button's meaning is told apart by its skin rather
    ''' than by which button was pressed.
    ''' </summary>
    Private Sub ButPan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AddHandler Button1.Click, AddressOf X_Click
        AddHandler Button2.Click, AddressOf X_Click
        AddHandler Button3.Click, AddressOf X_Click
        AddHandler Button4.Click, AddressOf X_Click
        AddHandler Button5.Click, AddressOf X_Click
        AddHandler Button6.Click, AddressOf X_Click
        AddHandler Button7.Click, AddressOf X_Click
        AddHandler Button8.Click, AddressOf X_Click
        AddHandler Button9.Click, AddressOf X_Click
        AddHandler Button10.Click, AddressOf X_Click
        AddHandler Button11.Click, AddressOf X_Click
        AddHandler Button12.Click, AddressOf X_Click
        AddHandler Button13.Click, AddressOf X_Click
        AddHandler Button14.Click, AddressOf X_Click
        AddHandler Button15.Click, AddressOf X_Click
        AddHandler Button16.Click, AddressOf X_Click
        AddHandler Button17.Click, AddressOf X_Click
        AddHandler Button18.Click, AddressOf X_Click
        AddHandler Button19.Click, AddressOf X_Click
        AddHandler Button20.Click, AddressOf X_Click
    End Sub

    ''' <summary>
    ''' Reads the pressed button's skin, set by Yukle from a_tri, to decide what to do. A stok
    ''' button raises X_Eyaz_Sec with 'S' and leaves the panel as it is. A group button loads the
    ''' next level first and then reports that level; e.g. a 'G0' button loads level 1 and raises
    ''' 'G1'. sender is used late-bound, so it must expose Tag, Text and LookAndFeel.
    ''' </summary>
    Private Sub X_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Id and name are copied before any reload because the Yukle_ call rewrites this same
        ' button's Text and Tag with the new level's rows; the event must report the pressed
        ' group, not what now sits on the button.
        Dim X_Id As Long = Val(sender.TAG)
        Dim X_Ad As String = sender.TEXT
        If sender.LookAndFeel.SkinName = "The Asphalt World" Then
            RaiseEvent X_Eyaz_Sec("S", Val(sender.TAG), sender.TEXT)
        ElseIf sender.LookAndFeel.SkinName = "Lilian" Then
            Yukle_1Bir(sender.TEXT, Val(sender.TAG))
            RaiseEvent X_Eyaz_Sec("G1", X_Id, X_Ad)
        ElseIf sender.LookAndFeel.SkinName = "Caramel" Then
            ' Yukle_2Iki sets Label1.Tag and Text again itself, so the full breadcrumb it builds
            ' is what remains; the same holds for the two branches below.
            Label1.Tag = 2
            Label1.Text = sender.TEXT
            Yukle_2Iki(sender.TEXT, Val(sender.TAG))
            RaiseEvent X_Eyaz_Sec("G2", X_Id, X_Ad)
        ElseIf sender.LookAndFeel.SkinName = "Black" Then
            Label1.Tag = 3
            Label1.Text = sender.TEXT
            Yukle_3Uc(sender.TEXT, Val(sender.TAG))
            RaiseEvent X_Eyaz_Sec("G3", X_Id, X_Ad)
        ElseIf sender.LookAndFeel.SkinName = "iMaginary" Then
            Label1.Tag = 4
            Label1.Text = sender.TEXT
            Yukle_4Dort(sender.TEXT, Val(sender.TAG))
            RaiseEvent X_Eyaz_Sec("G4", X_Id, X_Ad)
        End If

    End Sub

    ''' <summary>
    ''' Returns to the top level from any depth; Yukle_0Sifir also clears the breadcrumb.
    ''' </summary>
    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        Yukle_0Sifir()
    End Sub

    ''' <summary>
    ''' Goes up one level, using Label1.Tag as the current depth and the breadcrumb slots for the
    ''' parent. At depth 3, for example, Yukle_2Iki is rerun with G1's name and id, which also
    ''' clears G2 and G3. Depths 0 and 1 both reload the top level.
    ''' </summary>
    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        If Val(Label1.Tag) = 0 Then
            Yukle_0Sifir()
        ElseIf Val(Label1.Tag) = 1 Then
            Yukle_0Sifir()
        ElseIf Val(Label1.Tag) = 2 Then
            Yukle_1Bir(G0.Text, Val(G0.Tag))
        ElseIf Val(Label1.Tag) = 3 Then
            Yukle_2Iki(G1.Text, Val(G1.Tag))
        ElseIf Val(Label1.Tag) = 4 Then
            Yukle_3Uc(G2.Text, Val(G2.Tag))
        End If
    End Sub

    ''' <summary>
    ''' Moves forward one page. With MX = 45 and PS = 20, PB becomes 21, and since 45 - 21 = 24 is
    ''' at least 20, PS becomes 40. The next press gives PB = 41 and PS = 45 because fewer rows
    ''' remain. On the last page nothing changes, but Yukle still redraws and raises X_Eyaz_Olay.
    ''' </summary>
    Private Sub Saga_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Saga.Click
        If PS < MX Then

            PB = PS + 1
            If (MX - PB) >= 20 Then
                PS = PB + 19
            Else
                PS = MX
            End If

        End If
        Yukle(PB, PS)
    End Sub

    ''' <summary>
    ''' Moves back one page. Page starts are 1, 21, 41 and so on, so PB - 20 lands on the previous
    ''' start and PB + 19 on its full end; e.g. PB = 41 becomes 21 with PS = 40. On the first page
    ''' PB stays 1 and PS is unchanged, and the check below sets PB to 1 if it comes out as 0.
    ''' </summary>
    Private Sub Sola_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sola.Click

        If PB > 1 Then
            PB = PB - 20
            PS = PB + 19
        End If
        If PB = 0 Then
            PB = 1
        End If
        Yukle(PB, PS)

    End Sub

End Class
