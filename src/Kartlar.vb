' Shows bank or cash-box cards as a picker of up to twenty buttons per page, filled from a
' database table chosen by KTUR. On load the form queries id, code and name rows into DTX.
' Yukle_0Sifir then resets paging, and Yukle captions and tags the buttons for the current row
' range. Saga and Sola move that range forward or back by twenty rows, and MX, PB and PS hold the
' paging state they share. Clicking a card stores its id and name in K_ID and K_AD and hides the
' form, while Kapat clears both before hiding.
Imports eyaz.eyazdll4
Public Class Kartlar
    ''' <summary>
    ''' Rows read on load, with columns a_id, a_kod and a_adi; Yukle reads the name and id columns
    ''' by zero-based row index.
    ''' </summary>
    Public DTX As New DataTable
    ''' <summary>
    ''' Must be set to "BANKA" or "KASA" before the form loads, because only those two values
    ''' produce a query and a title in the Load handler.
    ''' </summary>
    Public KTUR As String = ""
    ''' <summary>
    ''' Result of the picker: the chosen card's id and name, or 0 and "" after Kapat.
    ''' </summary>
    Public K_ID As Long = 0
    Public K_AD As String = ""
    ''' <summary>
    ''' MX is the total row count, and PB and PS are the first and last 1-based rows on the current
    ''' page, so PS - PB + 1 is the number of buttons shown.
    ''' </summary>
    Public MX, PB, PS As Integer
    ''' <summary>
    ''' Resets all twenty card buttons so that GOSTER can switch on exactly the ones it needs.
    ''' </summary>
    Sub GIZLE()
        Button1.Visible = False : Button2.Visible = False : Button3.Visible = False : Button4.Visible = False : Button5.Visible = False
        Button6.Visible = False : Button7.Visible = False : Button8.Visible = False : Button9.Visible = False : Button10.Visible = False
        Button11.Visible = False : Button12.Visible = False : Button13.Visible = False : Button14.Visible = False : Button15.Visible = False
        Button16.Visible = False : Button17.Visible = False : Button18.Visible = False : Button19.Visible = False : Button20.Visible = False
    End Sub
    Public Event X_Eyaz_Olay(ByRef Veri As DataTable)
    Public Event X_Eyaz_Sec(ByVal Tur As String, ByVal Id As Long, ByVal Ad As String)
    Public Event X_Eyaz_Sil(ByVal Tur As String, ByVal Id As Long, ByVal Ad As String)
    Public Event X_Eyaz_Kirmizi_Cik(ByVal Tur As String)
    Public Event X_Eyaz_Yesil_Sec(ByVal Tur As String)
    ''' <summary>
    ''' Makes the first A buttons visible, in order, after hiding all of them; for example, A = 3
    ''' shows Button1 to Button3.
    ''' </summary>
    Sub GOSTER(ByVal A As Integer)
        Call GIZLE()
        Select Case A
            Case 0
                Call GIZLE()
            Case 1
                Button1.Visible = True
            Case 2
                Button1.Visible = True : Button2.Visible = True
            Case 3
                Button1.Visible = True : Button2.Visible = True : Button3.Visible = True
            Case 4
                Button1.Visible = True : Button2.Visible = True : Button3.Visible = True : Button4.Visible = True
            Case 5
                Button1.Visible = True : Button2.Visible = True : Button3.Visible = True : Button4.Visible = True : Button5.Visible = True
            Case 6
                Button1.Visible = True : Button2.Visible = True : Button3.Visible = True : Button4.Visible = True : Button5.Visible = True
                Button6.Visible = True
            Case 7
                Button1.Visible = True : Button2.Visible = True : Button3.Visible = True : Button4.Visible = True : Button5.Visible = True
                Button6.Visible = True : Button7.Visible = True
            Case 8
                Button1.Visible = True : Button2.Visible = True : Button3.Visible = True : Button4.Visible = True : Button5.Visible = True
                Button6.Visible = True : Button7.Visible = True : Button8.Visible = True
            Case 9
                Button1.Visible = True : Button2.Visible = True : Button3.Visible = True : Button4.Visible = True : Button5.Visible = True
                Button6.Visible = True : Button7.Visible = True : Button8.Visible = True : Button9.Visible = True
            Case 10
                Button1.Visible = True : Button2.Visible = True : Button3.Visible = True : Button4.Visible = True : Button5.Visible = True
                Button6.Visible = True : Button7.Visible = True : Button8.Visible = True : Button9.Visible = True : Button10.Visible = True
            Case 11
                Button1.Visible = True : Button2.Visible = True : Button3.Visible = True : Button4.Visible = True : Button5.Visible = True
                Button6.Visible = True : Button7.Visible = True : Button8.Visible = True : Button9.Visible = True : Button10.Visible = True
                Button11.Visible = True
            Case 12
                Button1.Visible = True : Button2.Visible = True : Button3.Visible = True : Button4.Visible = True : Button5.Visible = True
                Button6.Visible = True : Button7.Visible = True : Button8.Visible = True : Button9.Visible = True : Button10.Visible = True
                Button11.Visible = True : Button12.Visible = True
            Case 13
                Button1.Visible = True : Button2.Visible = True : Button3.Visible = True : Button4.Visible = True : Button5.Visible = True
                Button6.Visible = True : Button7.Visible = True : Button8.Visible = True : Button9.Visible = True : Button10.Visible = True
                Button11.Visible = True : Button12.Visible = True : Button13.Visible = True
            Case 14
                Button1.Visible = True : Button2.Visible = True : Button3.Visible = True : Button4.Visible = True : Button5.Visible = True
                Button6.Visible = True : Button7.Visible = True : Button8.Visible = True : Button9.Visible = True : Button10.Visible = True
                Button11.Visible = True : Button12.Visible = True : Button13.Visible = True : Button14.Visible = True
            Case 15
                Button1.Visible = True : Button2.Visible = True : Button3.Visible = True : Button4.Visible = True : Button5.Visible = True
                Button6.Visible = True : Button7.Visible = True : Button8.Visible = True : Button9.Visible = True : Button10.Visible = True
                Button11.Visible = True : Button12.Visible = True : Button13.Visible = True : Button14.Visible = True : Button15.Visible = True
            Case 16
                Button1.Visible = True : Button2.Visible = True : Button3.Visible = True : Button4.Visible = True : Button5.Visible = True
                Button6.Visible = True : Button7.Visible = True : Button8.Visible = True : Button9.Visible = True : Button10.Visible = True
                Button11.Visible = True : Button12.Visible = True : Button13.Visible = True : Button14.Visible = True : Button15.Visible = True
                Button16.Visible = True
            Case 17
                Button1.Visible = True : Button2.Visible = True : Button3.Visible = True : Button4.Visible = True : Button5.Visible = True
                Button6.Visible = True : Button7.Visible = True : Button8.Visible = True : Button9.Visible = True : Button10.Visible = True
                Button11.Visible = True : Button12.Visible = True : Button13.Visible = True : Button14.Visible = True : Button15.Visible = True
                Button16.Visible = True : Button17.Visible = True
            Case 18
                Button1.Visible = True : Button2.Visible = True : Button3.Visible = True : Button4.Visible = True : Button5.Visible = True
                Button6.Visible = True : Button7.Visible = True : Button8.Visible = True : Button9.Visible = True : Button10.Visible = True
                Button11.Visible = True : Button12.Visible = True : Button13.Visible = True : Button14.Visible = True : Button15.Visible = True
                Button16.Visible = True : Button17.Visible = True : Button18.Visible = True
            Case 19
                Button1.Visible = True : Button2.Visible = True : Button3.Visible = True : Button4.Visible = True : Button5.Visible = True
                Button6.Visible = True : Button7.Visible = True : Button8.Visible = True : Button9.Visible = True : Button10.Visible = True
                Button11.Visible = True : Button12.Visible = True : Button13.Visible = True : Button14.Visible = True : Button15.Visible = True
                Button16.Visible = True : Button17.Visible = True : Button18.Visible = True : Button19.Visible = True
            Case 20
                Button1.Visible = True : Button2.Visible = True : Button3.Visible = True : Button4.Visible = True : Button5.Visible = True
                Button6.Visible = True : Button7.Visible = True : Button8.Visible = True : Button9.Visible = True : Button10.Visible = True
                Button11.Visible = True : Button12.Visible = True : Button13.Visible = True : Button14.Visible = True : Button15.Visible = True
                Button16.Visible = True : Button17.Visible = True : Button18.Visible = True : Button19.Visible = True : Button20.Visible = True
            ' Any value not matched above, including counts over 20, shows all twenty buttons.
            Case Else
                Button1.Visible = True : Button2.Visible = True : Button3.Visible = True : Button4.Visible = True : Button5.Visible = True
                Button6.Visible = True : Button7.Visible = True : Button8.Visible = True : Button9.Visible = True : Button10.Visible = True
                Button11.Visible = True : Button12.Visible = True : Button13.Visible = True : Button14.Visible = True : Button15.Visible = True
                Button16.Visible = True : Button17.Visible = True : Button18.Visible = True : Button19.Visible = True : Button20.Visible = True
        End Select
    End Sub
    ''' <summary>
    ''' Fills buttons for the 1-based rows B to S of DTX, mapping row B to Button1, row B+1 to
    ''' Button2 and so on, then updates the arrows and raises X_Eyaz_Olay.
    ''' </summary>
    Public Sub Yukle(ByVal B As Integer, ByVal S As Integer)
        ' For B = 21 and S = 40 this shows 20 buttons; for B = 1 and S = 0, which happens on an
        ' empty table, it shows none and the loop below does not run.
        Call GOSTER(S - B + 1)
        Dim I As Integer = 0
        Dim X As Integer = 1
        Dim BT As New DevExpress.XtraEditors.SimpleButton
        For I = B To S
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
            BT.Text = NULA(DTX, I - 1, "a_adi")
            ' The id travels in Tag so that X_Click can read it back without looking in DTX again.
            BT.Tag = NULA(DTX, I - 1, "a_id")
            ' A Static local is created on the first call and then reused, so each page refresh
            ' does not allocate a new font.
            Static TTR As New Font("Arial", 10, FontStyle.Regular)
            BT.Font = TTR
            BT.BackColor = Color.Transparent
            X = X + 1
        Next
        ' With twenty rows or fewer everything fits on one page, so neither arrow is needed.
        If MX <= 20 Then
            Sola.Visible = False : Saga.Visible = False
        End If
        ' The right arrow shows only while rows remain past PS, and the left arrow shows only when
        ' the page does not start at row 1.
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
        ' Handlers receive the loaded table after the buttons for the current page are set.
        RaiseEvent X_Eyaz_Olay(DTX)
    End Sub
    ''' <summary>
    ''' Returns to the first page: with 45 rows this gives PB = 1, PS = 20 and MX = 45; with 7 rows
    ''' it gives PB = 1, PS = 7.
    ''' </summary>
    Public Sub Yukle_0Sifir()
        Dim SS As String = ""
        Dim DT As New DataTable
        Dim ST As Integer = 0
        Dim DD As Integer = 0
        DD = DTX.Rows.Count
        If DD > 20 Then
            PB = 1 : PS = 20
        Else
            PB = 1 : PS = DD
        End If
        MX = DD
        Call Yukle(PB, PS)
    End Sub
    ''' <summary>
    ''' Wires every card button to the same X_Click handler, loads the rows for the card type and
    ''' shows the first page.
    ''' </summary>
    Private Sub ButKart_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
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
        Dim SQ As String = ""
        ' The table name is built from the KUL.tfrm prefix plus "banka" or "kasa", and both
        ' queries select the same three columns.
        If KTUR = "BANKA" Then
            SQ = "Select a_id, a_kod, a_adi From " & KUL.tfrm & "banka"
        End If
        If KTUR = "KASA" Then
            SQ = "Select a_id, a_kod, a_adi From " & KUL.tfrm & "kasa"
        End If
        If KTUR = "BANKA" Then
            Me.Text = "Banka Kartları Listesi"
        End If
        If KTUR = "KASA" Then
            Me.Text = "Kasa Kartları Listesi"
        End If
        ' DTX is replaced wholesale here, and Yukle_0Sifir then takes MX from its row count.
        DTX = SQL_TABLO(SQ, "t", False, False, False)
        Call Yukle_0Sifir()
    End Sub
    ''' <summary>
    ''' Shared by all twenty buttons, so the sender identifies which card was clicked.
    ''' </summary>
    Private Sub X_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Val reads the numeric id that Yukle stored in Tag, giving 0 when the tag does not start
        ' with a number.
        K_ID = Val(sender.TAG)
        K_AD = sender.TEXT
        ' The form is hidden rather than closed, so K_ID and K_AD stay readable on this instance.
        Me.Visible = False
    End Sub
    ''' <summary>
    ''' Advances one page: with MX = 45 and a current PS of 20, PB becomes 21 and PS becomes 40; the
    ''' next click gives PB = 41, and because only 4 rows remain past that point, PS = 45.
    ''' </summary>
    Private Sub Saga_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Saga.Click
        If PS < MX Then
            PB = PS + 1
            ' A full page fits only if at least 20 rows remain from PB onward; otherwise the page
            ' ends at the last row.
            If MX - PB >= 20 Then
                PS = PB + 19
            Else
                PS = MX
            End If
        End If
        Call Yukle(PB, PS)
    End Sub
    ''' <summary>
    ''' Steps back twenty rows and always restores a full page: from PB = 41 and PS = 45 it goes to
    ''' 21 to 40, and then to 1 to 20.
    ''' </summary>
    Private Sub Sola_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sola.Click
        If PB > 1 Then
            ' Pages start at 1, 21, 41 and so on, so subtracting 20 lands on the previous page
            ' start.
            PB = PB - 20
            PS = PB + 19
        End If
        ' Clamps PB to 1 if it ever reaches 0, so Yukle never asks for row index -1.
        If PB = 0 Then PB = 1
        Call Yukle(PB, PS)
    End Sub
    ''' <summary>
    ''' Cancels the picker without a selection.
    ''' </summary>
    Private Sub Kapat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Kapat.Click
        ' 0 and an empty name tell the caller that no card was chosen, replacing any earlier
        ' click.
        K_ID = 0
        K_AD = ""
        Me.Visible = False
    End Sub
End Class
