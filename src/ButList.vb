''' <summary>
''' Shows the rows of the DataTable DTX as pages of up to twenty buttons and keeps a space-separated
''' selection of clicked button captions in TextBox1. A caller fills DTX and calls Yukle_0Sifir,
''' which sets the page bounds PB, PS and the row total MX and hands them to Yukle. Yukle reveals
''' the needed buttons through GOSTER, writes each row's caption and id onto them, and shows the
''' Sola/Saga arrows only when more than one page exists. Saga_Click and Sola_Click move the bounds
''' by twenty and call Yukle again. Button clicks, the Kapat and Sec buttons report to the host
''' through events carrying TextBox1's text or the clicked row's id and caption.
''' </summary>
Public Class ButList

    ''' <summary>
    ''' Source rows for the buttons; Yukle reads its "a_adi" and "a_id" columns by zero-based row
    ''' index.
    ''' </summary>
    Public DTX As New DataTable
    ''' <summary>
    ''' Total number of rows in DTX, set by Yukle_0Sifir; above 20 it turns on paging.
    ''' </summary>
    Public MX As Integer = 0
    ''' <summary>
    ''' One-based number of the first row on the current page, e.g. 1, 21, 41.
    ''' </summary>
    Public PB As Integer = 0
    ''' <summary>
    ''' One-based number of the last row on the current page; never more than MX after Saga_Click.
    ''' </summary>
    Public PS As Integer = 0

    ''' <summary>
    ''' Hides all twenty buttons so GOSTER can start from a blank state.
    ''' </summary>
    Sub GIZLE()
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
    ''' Raised at the end of every Yukle call with the table that was just paged.
    ''' </summary>
    Public Event X_Eyaz_Olay(ByRef Veri As DataTable)

    ''' <summary>
    ''' Raised after a button click toggles its caption in TextBox1, with "S", the button's Tag
    ''' turned into a number by Val, and the caption.
    ''' </summary>
    Public Event X_Eyaz_Sec(ByVal Tur As String, ByVal Id As Long, ByVal Ad As String) 'X_Eyaz_Sec

    Public Event X_Eyaz_Sil(ByVal Tur As String, ByVal Id As Long, ByVal Ad As String) 'X_Eyaz_Sil

    ''' <summary>
    ''' Raised by Kapat_Click with the whole selection text from TextBox1.
    ''' </summary>
    Public Event X_Eyaz_Kirmizi_Cik(ByVal Tur As String)

    ''' <summary>
    ''' Raised by Sec_Click with the whole selection text from TextBox1.
    ''' </summary>
    Public Event X_Eyaz_Yesil_Sec(ByVal Tur As String)

    ''' <summary>
    ''' Makes exactly the first A buttons visible after hiding all of them, so buttons left over
    ''' from a longer page disappear; any A above 20 shows all twenty.
    ''' </summary>
    Public Sub GOSTER(ByVal A As Integer)
        GIZLE()
        Select Case A
            ' A count of 0, as from an empty DTX, leaves every button hidden.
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
            ' Counts above twenty show the full set, since only twenty buttons exist.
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
    ''' Fills buttons for rows B to S, both one-based and inclusive, and sets the arrows from MX, PB
    ''' and PS; the caller must keep S - B + 1 within 20 because only twenty slots exist.
    ''' </summary>
    Public Sub Yukle(ByVal B As Integer, ByVal S As Integer)

        ' For B = 41 and S = 45 this shows five buttons, matching the five rows written below.
        GOSTER(S - B + 1)
        Dim I As Integer = 0
        Dim X As Integer = 1
        Dim BT As New DevExpress.XtraEditors.SimpleButton
        For I = B To S

            ' Maps slot number X to the matching designer button.
            Select Case X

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

            ' I - 1 turns the one-based row number into the DataTable's zero-based index; the id
            ' goes into Tag so X_Click can send it with the caption.
            BT.Text = eyaz.eyazdll4.NULA(DTX, I - 1, "a_adi")
            BT.Tag = eyaz.eyazdll4.NULA(DTX, I - 1, "a_id")
            ' Static, so one Font object is created on the first pass and shared by every button
            ' on every later call.
            Static FONTX As New Font("Arial", 10, FontStyle.Regular)
            BT.Font = FONTX
            BT.BackColor = Color.Transparent
            X = X + 1
        Next
        ' With twenty rows or fewer everything fits on one page, so both arrows stay hidden.
        If MX <= 20 Then
            Sola.Visible = False
            Saga.Visible = False
        End If
        ' Saga appears only while rows remain beyond PS and Sola only when the page does not start
        ' at row 1; with MX = 45 and PB = 21, PS = 40 both are shown.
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

        ' Fires after the buttons are filled, so handlers see the page already on screen.
        RaiseEvent X_Eyaz_Olay(DTX)

    End Sub

    ''' <summary>
    ''' Resets paging to the first page of DTX and must be called after DTX is filled or replaced,
    ''' since MX is only updated here.
    ''' </summary>
    Public Sub Yukle_0Sifir()
        Dim SQLSORGU As String = ""
        Dim DTB As New DataTable
        Dim I As Integer = 0
        Dim SAY As Integer = 0
        SAY = DTX.Rows.Count
        ' With 45 rows the first page covers rows 1 to 20; with 7 rows it covers 1 to 7; with 0
        ' rows PS becomes 0 and Yukle shows nothing.
        If SAY > 20 Then
            PB = 1
            PS = 20

        Else
            PB = 1
            PS = SAY
        End If
        ' MX is stored before Yukle runs because Yukle uses it to decide which arrows to show.
        MX = SAY
        Yukle(PB, PS)


    End Sub

    ''' <summary>
    ''' Sends the Click of all twenty buttons to the shared X_Click handler, which finds the pressed
    ''' button through sender.
    ''' </summary>
    Private Sub ButList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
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
    ''' Toggles the clicked button's caption in TextBox1 and reports the choice; with "Tea" in the
    ''' box, clicking Coffee gives "Tea Coffee", and clicking Tea again gives " Coffee".
    ''' </summary>
    Private Sub X_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim BUT As String = ""
        BUT = sender.TEXT
        ' A button with an empty caption changes nothing and raises no event.
        If BUT = "" Then Exit Sub


        ' InStr finds the caption anywhere in the text, so this test decides whether the click
        ' removes or adds it.
        If InStr(TextBox1.Text, BUT) > 0 Then
            TextBox1.Text = Trim(TextBox1.Text)
            ' Replace removes every occurrence of the caption, and the text is trimmed only before
            ' the removal, so the separating space may remain at the start.
            TextBox1.Text = TextBox1.Text.Replace(BUT, "")
        Else
            TextBox1.Text = Trim(TextBox1.Text)
            ' Trimming first keeps an empty box from giving a leading space before the first
            ' caption.
            TextBox1.Text = TextBox1.Text & " " & BUT
        End If

        ' Val reads a number from the Tag set by Yukle, and the result is passed as the Long id.
        RaiseEvent X_Eyaz_Sec("S", Val(sender.TAG), sender.TEXT)


    End Sub




    ''' <summary>
    ''' Moves to the next page: with MX = 45 and PS = 20, PB becomes 21 and PS 40; the next click
    ''' gives PB = 41 and PS = 45; once PS equals MX the same page is reloaded.
    ''' </summary>
    Private Sub Saga_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Saga.Click

        If PS < MX Then
            PB = PS + 1
            ' A full twenty-row page is taken only when at least 20 rows remain from PB, otherwise
            ' the page ends at MX.
            If MX - PB >= 20 Then
                PS = PB + 19
            Else
                PS = MX
            End If

        End If
        Yukle(PB, PS)
    End Sub

    ''' <summary>
    ''' Moves back one page of twenty; from PB = 41 it returns to rows 21 to 40, and at PB = 1 the
    ''' bounds stay unchanged and the page is reloaded.
    ''' </summary>
    Private Sub Sola_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sola.Click


        If PB > 1 Then
            ' PS is rebuilt as PB + 19 so a short last page such as 41 to 45 turns back into a
            ' full page.
            PB = PB - 20
            PS = PB + 19
        End If
        ' Keeps PB at least 1 if the subtraction ever reaches 0, because Yukle reads row PB - 1.
        If PB = 0 Then PB = 1
        Yukle(PB, PS)
    End Sub

    ''' <summary>
    ''' Hands the current selection text to the host through X_Eyaz_Kirmizi_Cik.
    ''' </summary>
    Private Sub Kapat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Kapat.Click

        RaiseEvent X_Eyaz_Kirmizi_Cik(TextBox1.Text)

    End Sub

    ''' <summary>
    ''' Hands the current selection text to the host through X_Eyaz_Yesil_Sec.
    ''' </summary>
    Private Sub Sec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sec.Click

        RaiseEvent X_Eyaz_Yesil_Sec(TextBox1.Text)

    End Sub

    ''' <summary>
    ''' Clears the selection text without raising any event.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles PictureBox1.Click
        TextBox1.Text = ""
    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub

    ''' <summary>
    ''' Toggles the on-screen keypad; it is brought to the front when shown so it is not drawn under
    ''' the buttons.
    ''' </summary>
    Private Sub Klavye_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Klavye.Click
        If But_Keypad1.Visible = False Then
            But_Keypad1.Visible = True
            But_Keypad1.BringToFront()
        Else

            If But_Keypad1.Visible = True Then
                But_Keypad1.Visible = False
            Else

            End If

        End If
    End Sub

End Class
