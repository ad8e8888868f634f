''' <summary>
''' The modal message box behind MKUTU / SORU: the message, an icon and the buttons "Tamam", or
''' "Evet" and "Hayır". Cevap holds the answer (XL_Evet / XL_Hayir) after ShowDialog.
''' </summary>
Public Class MesajKutusu
    Inherits Form

    ''' <summary>
    ''' Stays XL_Hayir when the box is closed without a button, such as from the title bar cross.
    ''' </summary>
    Public Cevap As String = eyazdll4.XL_Hayir

    Public Sub New(ByVal Mesaj As String, ByVal Tip As String, ByVal Baslik As String)
        Text = Baslik
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        ShowInTaskbar = False
        StartPosition = FormStartPosition.CenterScreen
        TopMost = True
        Font = New Font("Microsoft Sans Serif", 10)

        Dim IKON As New PictureBox With {.Location = New Point(16, 16), .Size = New Size(32, 32)}
        ' Tip is matched in upper case, so "hata" or "he" also count.
        Select Case UCase(Tip)
            Case "HATA" : IKON.Image = SystemIcons.Error.ToBitmap()
            Case "HE", "EH" : IKON.Image = SystemIcons.Question.ToBitmap()
            Case Else : IKON.Image = SystemIcons.Information.ToBitmap()
        End Select
        Controls.Add(IKON)

        Dim YAZI As New Label With {.AutoSize = True, .MaximumSize = New Size(460, 0), .Location = New Point(60, 20), .Text = Mesaj}
        Controls.Add(YAZI)
        ' The button row sits below the text, or below the 32-pixel icon when the text is shorter,
        ' with 36 pixels between.
        Dim YUKSEKLIK As Integer = Math.Max(YAZI.PreferredSize.Height, 32) + 36
        Dim GENISLIK As Integer = Math.Max(YAZI.PreferredSize.Width + 80, 260)

        Dim DUGMELER As New List(Of Button)
        Select Case UCase(Tip)
            Case "HE", "EH"
                Dim EVET As Button = Dugme("Evet", eyazdll4.XL_Evet)
                Dim HAYIR As Button = Dugme("Hayır", eyazdll4.XL_Hayir)
                DUGMELER.Add(EVET) : DUGMELER.Add(HAYIR)
                ' With "HE", Enter answers Hayır; with "EH", it answers Evet. Escape always
                ' answers Hayır.
                AcceptButton = If(UCase(Tip) = "HE", HAYIR, EVET)
                CancelButton = HAYIR
            Case Else
                Dim TAMAM As Button = Dugme("Tamam", eyazdll4.XL_Evet)
                DUGMELER.Add(TAMAM)
                AcceptButton = TAMAM
                CancelButton = TAMAM
        End Select

        ' Buttons are 88 wide on a 96 step and right-aligned. For example, width 260 with two
        ' buttons gives X = 260 - 16 - 192 = 52, so the buttons sit at 52 and 148.
        Dim X As Integer = GENISLIK - 16 - DUGMELER.Count * 96
        For Each B As Button In DUGMELER
            B.Location = New Point(X, YUKSEKLIK)
            Controls.Add(B)
            X += 96
        Next
        ClientSize = New Size(GENISLIK, YUKSEKLIK + 44)
        ' The default button starts focused, so Enter or Space presses it at once.
        ActiveControl = CType(AcceptButton, Button)
    End Sub

    Private Function Dugme(ByVal Yazi As String, ByVal Deger As String) As Button
        Dim B As New Button With {.Text = Yazi, .Size = New Size(88, 30)}
        AddHandler B.Click, Sub()
                                ' Cevap is set before DialogResult closes the modal box, so
                                ' "Tamam" reads back as XL_Evet.
                                Cevap = Deger
                                DialogResult = DialogResult.OK
                            End Sub
        Return B
    End Function

End Class
