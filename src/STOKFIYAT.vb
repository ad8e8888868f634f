' A stock price picker form: DOLDUR lists every price kind that FIYAT_BUL returns for the stock in
' S_KODU, the account in C_KODU and the date in Label2, plus list prices when the stock card
' enables them. Picking a row copies its name and value into FIYAT_ADI and FIYAT. Enter or a
' double-click confirms and hides the form, and Escape or the close button empties both labels and
' hides it. The form only hides and is not closed, so the chosen values stay in FIYAT_ADI and
' FIYAT after it disappears.
Imports eyaz.eyazdll4
Imports System.Windows.Forms
Public Class STOKFIYAT
    Public ST_KART2 As New eyaz.eyazdll4.STOK_BILGI

    Sub DOLDUR()
        ' Both start at zero so the list-price rows would show a zero value if the lookups left
        ' them unchanged.
        Dim LI_FIYAT As Double = 0.0, LS_FIYAT As Double = 0.0
        ' Each row is a 30-wide left-aligned name, one space, then a 15-wide right-aligned value
        ' formatted to four decimals. For example, 1234.5 gives 1,234.5000 and zero gives .0000,
        ' because the # placeholders drop the leading zero. SelectedIndexChanged reads the rows
        ' back by these positions.
        ListBox1.Items.Clear()
        ' The first argument is the price kind code, 0 through 25, matching the number at the
        ' start of each label. Every call passes the same stock, account and date.
        ListBox1.Items.Add(Yasla("0 Kart Satış fiyatı", 30, "SOL") & " " & Yasla(Format(FIYAT_BUL("0", S_KODU.Text, C_KODU.Text, Label2.Text, True), "###,###.0000"), 15, "SAG"))
        ListBox1.Items.Add(Yasla("1 Kart Alış fiyatı", 30, "SOL") & " " & Yasla(Format(FIYAT_BUL("1", S_KODU.Text, C_KODU.Text, Label2.Text, True), "###,###.0000"), 15, "SAG"))
        ListBox1.Items.Add(Yasla("2 Son Satış Fiyatı", 30, "SOL") & " " & Yasla(Format(FIYAT_BUL("2", S_KODU.Text, C_KODU.Text, Label2.Text, True), "###,###.0000"), 15, "SAG"))
        ListBox1.Items.Add(Yasla("3 Son Alış Fiyatı", 30, "SOL") & " " & Yasla(Format(FIYAT_BUL("3", S_KODU.Text, C_KODU.Text, Label2.Text, True), "###,###.0000"), 15, "SAG"))
        ListBox1.Items.Add(Yasla("4 Bu cariye Son Satış Fiyatı", 30, "SOL") & " " & Yasla(Format(FIYAT_BUL("4", S_KODU.Text, C_KODU.Text, Label2.Text, True), "###,###.0000"), 15, "SAG"))
        ListBox1.Items.Add(Yasla("5 Bu Cariden Son Alış Fiyatı", 30, "SOL") & " " & Yasla(Format(FIYAT_BUL("5", S_KODU.Text, C_KODU.Text, Label2.Text, True), "###,###.0000"), 15, "SAG"))
        ListBox1.Items.Add(Yasla("6 Ortalama Satış Fiyatı", 30, "SOL") & " " & Yasla(Format(FIYAT_BUL("6", S_KODU.Text, C_KODU.Text, Label2.Text, True), "###,###.0000"), 15, "SAG"))
        ListBox1.Items.Add(Yasla("7 Ortalama Alış Fiyatı", 30, "SOL") & " " & Yasla(Format(FIYAT_BUL("7", S_KODU.Text, C_KODU.Text, Label2.Text, True), "###,###.0000"), 15, "SAG"))
        ListBox1.Items.Add(Yasla("8 Krt.Sat.Fiy  + %FÇ", 30, "SOL") & " " & Yasla(Format(FIYAT_BUL("8", S_KODU.Text, C_KODU.Text, Label2.Text, True), "###,###.0000"), 15, "SAG"))
        ListBox1.Items.Add(Yasla("9 Krt.Al.Fiy   + %FÇ", 30, "SOL") & " " & Yasla(Format(FIYAT_BUL("9", S_KODU.Text, C_KODU.Text, Label2.Text, True), "###,###.0000"), 15, "SAG"))
        ListBox1.Items.Add(Yasla("10 Son.Sat.Fiy + %FÇ", 30, "SOL") & " " & Yasla(Format(FIYAT_BUL("10", S_KODU.Text, C_KODU.Text, Label2.Text, True), "###,###.0000"), 15, "SAG"))
        ListBox1.Items.Add(Yasla("11 Son.Al.Fiy  + %FÇ", 30, "SOL") & " " & Yasla(Format(FIYAT_BUL("11", S_KODU.Text, C_KODU.Text, Label2.Text, True), "###,###.0000"), 15, "SAG"))
        ListBox1.Items.Add(Yasla("12 Son Satış Net Fiyat", 30, "SOL") & " " & Yasla(Format(FIYAT_BUL("12", S_KODU.Text, C_KODU.Text, Label2.Text, True), "###,###.0000"), 15, "SAG"))
        ListBox1.Items.Add(Yasla("13 Son Alış Net Fiyat", 30, "SOL") & " " & Yasla(Format(FIYAT_BUL("13", S_KODU.Text, C_KODU.Text, Label2.Text, True), "###,###.0000"), 15, "SAG"))
        ListBox1.Items.Add(Yasla("14 Bu cariye Son Satış Net Fiyat", 30, "SOL") & " " & Yasla(Format(FIYAT_BUL("14", S_KODU.Text, C_KODU.Text, Label2.Text, True), "###,###.0000"), 15, "SAG"))
        ListBox1.Items.Add(Yasla("15 Bu Cariden Son Alış Net Fiyat", 30, "SOL") & " " & Yasla(Format(FIYAT_BUL("15", S_KODU.Text, C_KODU.Text, Label2.Text, True), "###,###.0000"), 15, "SAG"))
        ListBox1.Items.Add(Yasla("16 Özel Fiyat 1", 30, "SOL") & " " & Yasla(Format(FIYAT_BUL("16", S_KODU.Text, C_KODU.Text, Label2.Text, True), "###,###.0000"), 15, "SAG"))
        ListBox1.Items.Add(Yasla("17 Özel Fiyat 2", 30, "SOL") & " " & Yasla(Format(FIYAT_BUL("17", S_KODU.Text, C_KODU.Text, Label2.Text, True), "###,###.0000"), 15, "SAG"))
        ListBox1.Items.Add(Yasla("18 Özel Fiyat 3", 30, "SOL") & " " & Yasla(Format(FIYAT_BUL("18", S_KODU.Text, C_KODU.Text, Label2.Text, True), "###,###.0000"), 15, "SAG"))
        ListBox1.Items.Add(Yasla("19 Özel Fiyat 4", 30, "SOL") & " " & Yasla(Format(FIYAT_BUL("19", S_KODU.Text, C_KODU.Text, Label2.Text, True), "###,###.0000"), 15, "SAG"))
        ListBox1.Items.Add(Yasla("20 Özel Fiyat 5", 30, "SOL") & " " & Yasla(Format(FIYAT_BUL("20", S_KODU.Text, C_KODU.Text, Label2.Text, True), "###,###.0000"), 15, "SAG"))
        ListBox1.Items.Add(Yasla("21 Özel Fiyat 6", 30, "SOL") & " " & Yasla(Format(FIYAT_BUL("21", S_KODU.Text, C_KODU.Text, Label2.Text, True), "###,###.0000"), 15, "SAG"))
        ListBox1.Items.Add(Yasla("22 Ortalama Alış Birim Fiyat Kdvsiz ", 30, "SOL") & " " & Yasla(Format(FIYAT_BUL("22", S_KODU.Text, C_KODU.Text, Label2.Text, True), "###,###.0000"), 15, "SAG"))
        ListBox1.Items.Add(Yasla("23 Ortalama Satış Birim Fiyat Kdvsiz", 30, "SOL") & " " & Yasla(Format(FIYAT_BUL("23", S_KODU.Text, C_KODU.Text, Label2.Text, True), "###,###.0000"), 15, "SAG"))
        ListBox1.Items.Add(Yasla("24 Ortalama Alış Birim Fiyat Kdvli  ", 30, "SOL") & " " & Yasla(Format(FIYAT_BUL("24", S_KODU.Text, C_KODU.Text, Label2.Text, True), "###,###.0000"), 15, "SAG"))
        ListBox1.Items.Add(Yasla("25 Ortalama Satış Birim Fiyat Kdvli ", 30, "SOL") & " " & Yasla(Format(FIYAT_BUL("25", S_KODU.Text, C_KODU.Text, Label2.Text, True), "###,###.0000"), 15, "SAG"))
        ' List prices are shown only when the stock card is found and its S16_fliste flag is "E".
        ' Otherwise the list ends after kind 25.
        If ST_KART2.BUL(S_KODU.Text) = True Then
            If ST_KART2.SKART.S16_fliste = "E" Then
                ' The sale price comes from the list id in S18_sfliste with "S", and the purchase
                ' price from S17_afliste with "A". Each is looked up by the card's S00_id. The
                ' purchase row is added first even though the sale price is looked up first.
                LS_FIYAT = FIYAT_BUL_Liste(Val(ST_KART2.SKART.S18_sfliste), Val(ST_KART2.SKART.S00_id), "S")
                LI_FIYAT = FIYAT_BUL_Liste(Val(ST_KART2.SKART.S17_afliste), Val(ST_KART2.SKART.S00_id), "A")
                ListBox1.Items.Add(Yasla("Fiyat Listesi Alış ", 30, "SOL") & " " & Yasla(Format(LI_FIYAT, "###,###.0000"), 15, "SAG"))
                ListBox1.Items.Add(Yasla("Fiyat Listesi Satış", 30, "SOL") & " " & Yasla(Format(LS_FIYAT, "###,###.0000"), 15, "SAG"))
            End If
        End If


    End Sub

    Private Sub BFis_Kaydet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BFis_Kaydet.Click
        ' This is the cancel path, also reached by Escape: both labels are emptied so that nothing
        ' reads as a chosen price.
        FIYAT_ADI.Text = ""
        FIYAT.Text = ""
        Me.Visible = False

    End Sub

    Private Sub STOKFIYAT_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Load runs only before the first display. The form is hidden rather than closed, so this
        ' date is set once and not refreshed on later showings.
        Me.Label2.Text = TTAR.TARIH
    End Sub

    Private Sub ListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick
        ' A double-click confirms through the same path as Button1.
        Button1.PerformClick()
    End Sub
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        ' The index is -1 when the selection is cleared, for example by Items.Clear in DOLDUR. The
        ' guard avoids reading Items(-1).
        If ListBox1.SelectedIndex < 0 Then Exit Sub
        ' This relies on Yasla making the name exactly 30 characters. Mid from position 31 then
        ' takes the separating space and the padded value, and Trim strips them back to the
        ' formatted number.
        FIYAT_ADI.Text = Mid(ListBox1.Items(ListBox1.SelectedIndex), 1, 30)
        FIYAT.Text = Trim(Mid(ListBox1.Items(ListBox1.SelectedIndex), 31, 20))

    End Sub

    Private Sub Button11_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The choice is already in FIYAT_ADI and FIYAT from the selection change. With no row
        ' selected the labels are emptied, as on close, before the form hides.
        If ListBox1.SelectedIndex < 0 Then
            FIYAT_ADI.Text = ""
            FIYAT.Text = ""
        End If
        Me.Visible = False
    End Sub

    Private Sub ListBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox1.KeyPress
        ' Chr(13) is Enter and Chr(27) is Escape. Marking the key handled stops the ListBox from
        ' processing it further. The KeyPressEventArgs is passed on as a plain EventArgs to the
        ' click handlers.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            Button1_Click(sender, e)
        ElseIf e.KeyChar = Chr(27) Then
            e.Handled = True
            BFis_Kaydet_Click(sender, e)

        End If
    End Sub
End Class
