' This form edits the connection profiles stored in dbcon.ini, where each profile is a name line
' followed by a content line, both passed through Kripto. Dosya_oku loads the profiles into DGV1.
' Selecting a row makes Parcala split its content into property and value rows in DGV2, masking
' the Password value and keeping the real one in Sifre. Uygula joins DGV2 back into the selected
' row, and Button1 then rewrites the file and reloads it. SIL is True only while a deletion runs,
' which relaxes Uygula and stops the current-cell handler from re-splitting rows.
Imports System.Windows.Forms
Imports eyaz.eyazdll4

Public Class A_BAGLANTI
    ''' <summary>
    ''' DGV2 shows only a mask for the password, so the real value is kept here. Parcala and Button3
    ''' set it, and Uygula puts it back when the mask is left unchanged.
    ''' </summary>
    Public Sifre As String = ""
    Public SIL As Boolean = False
    ''' <summary>
    ''' Returns False, after a message and a focus change, when the name is empty, no row is
    ''' selected, or a newly typed password holds a star. A first pass picks up a typed password; a
    ''' second pass rebuilds the content string. Example: rows ("Data Source", ".") and ("Password",
    ''' mask) with Sifre "x" give "Data Source=.;Password=x".
    ''' </summary>
    Function Uygula() As Boolean
        Dim Sira As Integer = 0
        Dim Kalan As String = ""
        Dim Deger As String = ""
        Dim Ozellik As String = ""

        If SIL = False Then
            If TextBox1.Text = "" Then MKUTU("Bağlantı Adı boş olamaz.", "T", "Uyarı") : Uygula = False : TextBox1.Focus() : Exit Function
            If DGV1.CurrentCell Is Nothing Then MKUTU("Kaydedilecek bağlantı seçilmemiş.", "T", "Uyarı") : Uygula = False : DGV1.Focus() : Exit Function
            '
            For Sira = 0 To DGV2.Rows.Count - 1
                Ozellik = DGV2("a_ozellik", Sira).Value
                If Ozellik = "Password" Then
                    Deger = DGV2("a_deger", Sira).Value
                    ' Only the exact ten-star mask that Parcala writes counts as unchanged; any
                    ' other value is taken as a new password.
                    If Deger <> "**********" Then
                        If InStr(Deger, "*") > 0 Then MKUTU("Şifre İçinde * (Yıldız) karekteri olmamalıdır.", "T", "Uyarı") : DGV1.Focus() : Uygula = False : Exit Function
                        Sifre = Deger
                    End If
                End If
            Next
            '
            For Sira = 0 To DGV2.Rows.Count - 1
                Ozellik = DGV2("a_ozellik", Sira).Value
                ' Rows with an empty property name are left out, so any value typed beside them is
                ' dropped.
                If Ozellik <> "" Then
                    If Ozellik = "Password" Then
                        Deger = DGV2("a_deger", Sira).Value
                        If Deger = "**********" Then
                            ' The cell gets the real password so that the joined string never
                            ' carries the mask.
                            DGV2("a_deger", Sira).Value = Sifre
                        End If
                    End If
                    Kalan = Kalan & DGV2("a_ozellik", Sira).Value & "=" & DGV2("a_deger", Sira).Value & ";"
                End If
            Next
            'sonda ki ; siliniyor.
            If Len(Kalan) > 1 Then Kalan = Mid(Kalan, 1, Len(Kalan) - 1)
            ' Only the grid row changes here; the file is written later by Button1.
            DGV1("a_kod", DGV1.CurrentCell.RowIndex).Value = TextBox1.Text
            DGV1("a_adi", DGV1.CurrentCell.RowIndex).Value = Kalan
        End If
        ' While SIL is True all checks are skipped, so a deletion can save a blanked row.
        Uygula = True
    End Function

    ''' <summary>
    ''' Splits the content cell of row Sira on ';' and trims each piece. Each piece is cut at its
    ''' first '=', so a value may itself contain '='. "User ID=sa;Password=x" gives ("User ID","sa")
    ''' and ("Password", mask), with Sifre set to "x". A piece without '=', including an empty piece
    ''' from ";;", becomes a property with an empty value.
    ''' </summary>
    Sub Parcala(ByVal Sira As Integer)
        Dim eleman As String = ""
        Dim Kalan As String = ""
        Dim sol As String = ""
        Dim sag As String = ""
        Dim KDR As Integer = 0
        Dim Derinlik As Integer = 0
        ' Clearing first keeps rows of the previously shown profile from mixing in.
        DGV2.RowCount = 0
        eleman = DGV1("a_adi", Sira).Value
        Kalan = ""
        For Derinlik = 1 To Len(eleman)
            If Mid(eleman, Derinlik, 1) <> ";" Then
                Kalan = Kalan & Mid(eleman, Derinlik, 1)
            Else
                Kalan = Trim(Kalan)
                KDR = InStr(Kalan, "=")
                If KDR > 0 Then
                    sol = Mid(Kalan, 1, KDR - 1)
                    sag = Mid(Kalan, KDR + 1, Len(Kalan))
                    If sol = "Password" Then
                        Sifre = sag
                        sag = "**********"
                    End If

                    DGV2.Rows.Add(sol, sag)
                Else
                    DGV2.Rows.Add(Kalan, "")
                End If
                Kalan = ""
            End If
        Next
        ' The last piece has no trailing ';' because Uygula strips it, so it is handled here with
        ' the same steps.
        Kalan = Trim(Kalan)
        If Kalan <> "" Then
            KDR = InStr(Kalan, "=")
            If KDR > 0 Then
                sol = Mid(Kalan, 1, KDR - 1)
                sag = Mid(Kalan, KDR + 1, Len(Kalan))
                If sol = "Password" Then
                    Sifre = sag
                    sag = "**********"
                End If
                DGV2.Rows.Add(sol, sag)
            Else
                DGV2.Rows.Add(Kalan, "")
            End If
            Kalan = ""
        End If
        ' TextBox1 carries the name that Uygula requires to be non-empty.
        TextBox1.Text = DGV1("a_kod", Sira).Value
    End Sub
    ''' <summary>
    ''' Rebuilds DGV1 from the file. A file that cannot be opened leaves the grid empty.
    ''' </summary>
    Sub Dosya_oku()

        Dim Kalan As String = ""
        Dim K2 As String = ""
        Dim Satir As String = ""
        Dim Kayit As Long = 0
        '
        ' A cell left in edit mode would outlive the rows removed here (Mono), so its edit is dropped first.
        DGV1.CancelEdit()
        DGV1.RowCount = 0

        Try
            FileOpen(1, "dbcon.ini", OpenMode.Input)
        Catch ex As Exception : Exit Sub
        End Try
        '
        While Not EOF(1)
            ' The file holds two lines per profile, name then content. With a count of 1, Str
            ' gives " 1", one zero is padded, and the result is "A01"; from 100 on none is. Any
            ' line that fails to read is skipped.
            Try
                '
                Kalan = LineInput(1)
                ' Mode 0 is used on reading; Button1 writes with mode 1.
                Kalan = Kripto(Kalan, 0)
                Kalan = Trim(Kalan)
                '
                K2 = LineInput(1)
                K2 = Kripto(K2, 0)
                K2 = Trim(K2)
                '
                Kayit = Kayit + 1
                '
                Satir = "A" & New String("0"c, Math.Max(0, 3 - Len(Str(Kayit))))
                '
                DGV1.Rows.Add(Satir & Kayit, Kalan, K2)

            Catch ex As Exception

            End Try
        End While
        '
        FileClose(1)
        ' Mono puts the first cell of the added rows in edit mode, which then keeps the current row from moving.
        DGV1.CancelEdit()
    End Sub
    ''' <summary>
    ''' Defines the columns whose names (a_sira, a_kod, a_adi, a_ozellik, a_deger) the other methods
    ''' use to address cells, then loads the file.
    ''' </summary>
    Private Sub A_BAGLANTI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim IZGARA As New IZGARA2, Font As New Font("Arial", 9, FontStyle.Bold)
        ' 
        IZGARA.Kolon_Ekle(DGV1, "T", 0, "Sıra", "a_sira", 60, 50, "", "", 0, False, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, Font)
        IZGARA.Kolon_Ekle(DGV1, "T", 1, "Bağlantı Adı", "a_kod", 200, 512, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, Font)
        IZGARA.Kolon_Ekle(DGV1, "T", 2, "Bağlantı İçeriği", "a_adi", 200, 512, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, Font)
        '
        Dim IZGARA2 As New IZGARA2, Font2 As New Font("Arial", 8, FontStyle.Regular)
        ' 
        IZGARA2.Kolon_Ekle(DGV2, "T", 0, "Özellik", "a_ozellik", 240, 512, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, Font2)
        IZGARA2.Kolon_Ekle(DGV2, "T", 1, "Değeri", "a_deger", 150, 512, "", "", 0, False, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, Font)
        '
        Dosya_oku()

    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' Closes without writing, so grid changes not saved through Button1 are lost.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Appends a grid-only row holding a default SQLOLEDB connection string and sets Sifre to match
    ''' its Password entry. The row reaches the file only when Button1 runs.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim Kayit As Long = 0
        Dim Kalan As String = ""
        Dim Sira As Integer = 0
        '
        DGV1.RowCount = DGV1.RowCount + 1
        Kalan = ""
        Kalan = Kalan & "Auto Translate=True;"
        Kalan = Kalan & "User ID=sa;"
        Kalan = Kalan & "Tag with column collation when possible=False;"
        Kalan = Kalan & "Data Source=.;"
        Kalan = Kalan & "Password=sa;"
        Kalan = Kalan & "Initial Catalog=eyaz;"
        Kalan = Kalan & "Use Procedure for Prepare=1;"
        Kalan = Kalan & "Provider=""SQLOLEDB.1"";"
        Kalan = Kalan & "Persist Security Info=True;"
        Kalan = Kalan & "Workstation ID=127.0.0.1;"
        Kalan = Kalan & "Use Encryption for Data=False;"
        Kalan = Kalan & "Packet Size=4096;"
        Sifre = "sa"
        '
        DGV1("a_sira", DGV1.RowCount - 1).Value = DGV1.RowCount
        DGV1("a_kod", DGV1.RowCount - 1).Value = "[Yeni SQL Bağlantısı " & DGV1.RowCount & "]"
        DGV1("a_adi", DGV1.RowCount - 1).Value = Kalan
        '
        TextBox1.Text = "[Yeni SQL Bağlantısı " & DGV1.RowCount & "]"
        Try
            ' Setting CurrentCell fires CurrentCellChanged, which calls Parcala too; the explicit
            ' call covers the case where the cell does not change.
            DGV1.CurrentCell = DGV1("a_kod", DGV1.RowCount - 1)
            Parcala(DGV1.RowCount - 1)
        Catch ex As Exception
        End Try
        TextBox1.Text = "[Yeni SQL Bağlantısı " & DGV1.RowCount & "]"

    End Sub

    ''' <summary>
    ''' Deletes by blanking the row's name and content and then saving through Button1, whose write
    ''' loop skips incomplete rows. SIL lets Uygula accept the empty name.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        If DGV1.CurrentCell.RowIndex < 0 Then MKUTU("Silinmek istenilen kayıt seçilmemiş", "T", "Uyarı") : DGV1.Focus() : Exit Sub
        '
        If MKUTU(DGV1("a_kod", DGV1.CurrentCell.RowIndex).Value & " kaydı silinsin mi ?", "HE", "Uyarı") = XL_Hayir Then DGV1.Focus() : Exit Sub
        SIL = True
        TextBox1.Text = ""
        DGV1("a_kod", DGV1.CurrentCell.RowIndex).Value = ""
        DGV1("a_adi", DGV1.CurrentCell.RowIndex).Value = ""
        DGV2.RowCount = 0
        Button1.PerformClick()
        DGV1.Focus()

        ' Reset so that later saves are checked and row changes re-split again.
        SIL = False
    End Sub
    ''' <summary>
    ''' Keeps the selected row index, applies the edits, and rewrites the whole file, since Output
    ''' mode truncates it. It then reloads and reselects that row.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim Sira As Integer = 0
        Dim Durum As Integer = 0
        Dim Kod As String = ""
        Dim Bransh As String = ""
        Try
            Durum = DGV1.CurrentCell.RowIndex
        Catch ex As Exception
            ' With no current cell, the first row is taken.
            Durum = 0
        End Try
        If Uygula() = False Then Exit Sub
        '
        FileOpen(1, "dbcon.ini", OpenMode.Output)
        '
        For Sira = 0 To DGV1.RowCount - 1
            Kod = DGV1("a_kod", Sira).Value
            Bransh = DGV1("a_adi", Sira).Value
            ' Rows missing a name or content are not written, which is how a deleted profile
            ' disappears.
            If Kod <> "" And Bransh <> "" Then
                PrintLine(1, Kripto(Kod, 1))
                PrintLine(1, Kripto(Bransh, 1))
            Else
                Beep()
            End If
        Next
        ' The file must be closed before Dosya_oku, which opens file number 1 again.
        FileClose(1)
        '
        Dosya_oku()
        Try
            DGV1.CurrentCell = DGV1("a_kod", Durum)
            Parcala(Durum)
        Catch ex As Exception
            ' When the saved index no longer exists, for example after deleting the last row, the
            ' first row is shown instead.
            If DGV1.RowCount > 0 Then DGV1.CurrentCell = DGV1("a_kod", 0) : Parcala(0)
        End Try
        '
        MKUTU("Kayıt Tamamlandı.", "T", "Bilgi")
        '
        TextBox1.Text = "" : TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Re-splits the newly selected row. Errors, such as CurrentCell being Nothing while rows are
    ''' cleared, are ignored.
    ''' </summary>
    Private Sub DGV1_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV1.CurrentCellChanged
        Try
            If SIL = False Then Parcala(DGV1.CurrentCell.RowIndex)
        Catch ex As Exception

        End Try
    End Sub

End Class
