''' <summary>
''' The call centre's customer card. A phone number in TELEFON finds the customer in the working
''' company's cari by its phone columns; a number that is not found starts a new customer.
''' </summary>
Public Class Info_1
    ''' <summary>
    ''' a_id of the customer shown; 0 while the form holds a new one.
    ''' </summary>
    Public CARI_ID As Long = 0

    ''' <summary>
    ''' Binds the neighbourhood list from tbl_mahalle, which is read without the company prefix used
    ''' for cari. Setting DataSource selects the first row, so SelectedIndex is put back to -1;
    ''' otherwise a new customer would silently get the first neighbourhood.
    ''' </summary>
    Private Sub Info_1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim TABLO As New DataTable
        TABLO = SQL_TABLO("SELECT a_id, a_adi FROM tbl_mahalle ORDER BY a_adi", "T", False, False, False)
        CB_MAHALLE.ValueMember = "a_id"
        CB_MAHALLE.DisplayMember = "a_adi"
        CB_MAHALLE.DataSource = TABLO
        CB_MAHALLE.SelectedIndex = -1
        ' A caller that set TELEFON before showing the form gets the customer at once.
        If Trim(TELEFON.Text) <> "" Then Cari_Bul()
    End Sub

    ''' <summary>
    ''' Resetting CARI_ID to 0 is what makes the next B_Kaydet insert instead of update. TELEFON is
    ''' left as typed, so it can be saved with the new customer.
    ''' </summary>
    Sub Temizle()
        CARI_ID = 0
        L_KOD.Text = ""
        T_ADI.Text = ""
        T_ADRES1.Text = ""
        T_ADRES2.Text = ""
        T_ADRES3.Text = ""
        CB_MAHALLE.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Clears the card first, so a search that finds nothing leaves a clean new-customer state. The
    ''' trimmed number is compared with all five phone columns. If several customers share it, ORDER
    ''' BY a_id and row 0 pick the one with the lowest a_id.
    ''' </summary>
    Public Sub Cari_Bul()
        Dim SORGU As String = ""
        Dim TABLO As New DataTable
        Temizle()
        If Trim(TELEFON.Text) = "" Then Exit Sub
        SORGU = "SELECT a_id, a_kod, a_adi, a_fadres1, a_fadres2, a_fadres3, a_mahid"
        SORGU &= " FROM " & KUL.tfrm & "cari"
        SORGU &= " WHERE (a_ftel = @p0) OR (a_fistel1 = @p0) OR (a_fistel2 = @p0) OR (a_fgsm = @p0) OR (a_fgsm2 = @p0)"
        SORGU &= " ORDER BY a_id"
        TABLO = SQL_TABLO(SORGU, "CARI", New Object() {Trim(TELEFON.Text)})
        ' CARI_ID stays 0 from Temizle, so saving this card inserts a customer.
        If TABLO.Rows.Count = 0 Then
            L_KOD.Text = "YENİ MÜŞTERİ"
            T_ADI.Focus()
            Exit Sub
        End If
        CARI_ID = NULN(TABLO, 0, "a_id")
        L_KOD.Text = NULA(TABLO, 0, "a_kod")
        T_ADI.Text = NULA(TABLO, 0, "a_adi")
        T_ADRES1.Text = NULA(TABLO, 0, "a_fadres1")
        T_ADRES2.Text = NULA(TABLO, 0, "a_fadres2")
        T_ADRES3.Text = NULA(TABLO, 0, "a_fadres3")
        ' An a_mahid of 0 means no neighbourhood, so the combo stays at -1 as Temizle left it.
        If NULN(TABLO, 0, "a_mahid") <> 0 Then CB_MAHALLE.SelectedValue = TABLO.Rows(0)("a_mahid")
        T_ADI.Focus()
    End Sub

    Private Sub B_Bul_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Bul.Click
        Cari_Bul()
    End Sub

    Private Sub TELEFON_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TELEFON.KeyPress
        ' Marking Enter as handled stops the key's default processing, so Enter only runs the
        ' search.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            e.Handled = True
            Cari_Bul()
        End If
    End Sub

    Private Sub B_Kaydet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Kaydet.Click
        Dim SORGU As String = ""
        Dim MAHID As Long = Val(CB_MAHALLE.SelectedValue)
        If Trim(TELEFON.Text) = "" Or Trim(T_ADI.Text) = "" Then
            MKUTU("Telefon ve Adı Soyadı boş bırakılamaz.", "T", "Uyarı")
            T_ADI.Focus()
            Exit Sub
        End If
        ' CARI_ID alone decides between insert and update. It is 0 after a failed search or before
        ' any search.
        If CARI_ID = 0 Then
            ' A new customer is numbered by the customer counter, as the web orders number theirs.
            Dim YENI_ID As Long = TSAY.MAX_Cari(1)
            ' Only a_ftel receives the number, whichever column a later search matches. a_kod is
            ' the new id as text: YENI_ID 1042 gives a_kod "1042".
            SORGU = "INSERT INTO " & KUL.tfrm & "cari (a_id, a_kod, a_adi, a_fadres1, a_fadres2, a_fadres3, a_mahid, a_ftel)"
            SORGU &= " VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7)"
            If SQL_KOS(SORGU, True, New Object() {YENI_ID, CStr(YENI_ID), T_ADI.Text, T_ADRES1.Text, T_ADRES2.Text, T_ADRES3.Text, MAHID, Trim(TELEFON.Text)}) = False Then
                MKUTU("Kayıt Eklenirken Hata Oluştu.", "T", "Hata")
                Exit Sub
            End If
            ' CARI_ID changes only after a successful insert, so pressing Kaydet again updates
            ' this row rather than adding a second customer.
            CARI_ID = YENI_ID
            L_KOD.Text = CStr(YENI_ID)
            MKUTU("Kayıt Eklendi", "T", "Bilgi")
        Else
            ' The phone and code columns are not in SET, so an update never changes them.
            SORGU = "UPDATE " & KUL.tfrm & "cari"
            SORGU &= " SET a_adi = @p0, a_fadres1 = @p1, a_fadres2 = @p2, a_fadres3 = @p3, a_mahid = @p4"
            SORGU &= " WHERE (a_id = @p5)"
            If SQL_KOS(SORGU, True, New Object() {T_ADI.Text, T_ADRES1.Text, T_ADRES2.Text, T_ADRES3.Text, MAHID, CARI_ID}) = False Then
                MKUTU("Kayıt Güncellemede Hata Oluştu.", "T", "Hata")
                Exit Sub
            End If
            MKUTU("Kayıt Güncellendi", "T", "Bilgi")
        End If
    End Sub

    Private Sub B_Cik_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Cik.Click
        Me.Dispose()
    End Sub
End Class
