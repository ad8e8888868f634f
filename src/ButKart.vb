' Shows the rows of a DataTable as captioned buttons, twenty per page, with left and right arrow
' buttons that move between pages. A caller fills DTX and calls Yukle_0Sifir, which records the
' row count, sets the first page range and passes it to Yukle. Yukle shows the needed number of
' buttons through GOSTER, writes each row's caption and id into a button, sets the arrows'
' visibility and raises X_Eyaz_Olay. The arrow handlers shift the shared range fields PB and PS
' and call Yukle again. A click on any row button raises X_Eyaz_Sec with that button's stored id
' and caption.
Imports eyaz.eyazdll4

''' <summary>
''' Button1 to Button20 are used in that order as slots 1 to 20 of a page, both for visibility in
''' GOSTER and for data in Yukle.
''' </summary>
Public Class ButKart
    ''' <summary>
    ''' Hides all twenty row buttons, so that a page shorter than the one before it leaves no stale
    ''' buttons showing.
    ''' </summary>
    Public Sub GIZLE()
        Me.Button1.Visible = False
        Me.Button2.Visible = False
        Me.Button3.Visible = False
        Me.Button4.Visible = False
        Me.Button5.Visible = False
        Me.Button6.Visible = False
        Me.Button7.Visible = False
        Me.Button8.Visible = False
        Me.Button9.Visible = False
        Me.Button10.Visible = False
        Me.Button11.Visible = False
        Me.Button12.Visible = False
        Me.Button13.Visible = False
        Me.Button14.Visible = False
        Me.Button15.Visible = False
        Me.Button16.Visible = False
        Me.Button17.Visible = False
        Me.Button18.Visible = False
        Me.Button19.Visible = False
        Me.Button20.Visible = False
    End Sub
    ''' <summary>
    ''' Raised at the end of every Yukle, after buttons and arrows are updated, with DTX passed by
    ''' reference.
    ''' </summary>
    Public Event X_Eyaz_Olay(ByRef Veri As DataTable)
    ''' <summary>
    ''' Raised by X_Click with "S" as Tur, the id parsed from the clicked button's Tag, and the
    ''' button's caption.
    ''' </summary>
    Public Event X_Eyaz_Sec(ByVal Tur As String, ByVal Id As Long, ByVal Ad As String)
    Public Event X_Eyaz_Sil(ByVal Tur As String, ByVal Id As Long, ByVal Ad As String)
    Public Event X_Eyaz_Kirmizi_Cik(ByVal Tur As String)
    Public Event X_Eyaz_Yesil_Sec(ByVal Tur As String)

    ''' <summary>
    ''' Source table for all pages; rows are read by position, and the columns "a_adi" and "a_id"
    ''' are used.
    ''' </summary>
    Public DTX As New DataTable
    ''' <summary>
    ''' Total row count of DTX, set by Yukle_0Sifir; it decides whether the arrows appear at all and
    ''' bounds the right arrow.
    ''' </summary>
    Public MX As Integer = 0
    ''' <summary>
    ''' One-based number of the first row on the current page.
    ''' </summary>
    Public PB As Integer = 0
    ''' <summary>
    ''' One-based number of the last row on the current page; 0 when DTX is empty.
    ''' </summary>
    Public PS As Integer = 0


    ''' <summary>
    ''' Makes exactly the first A buttons visible. For example, A = 5 leaves Button1 to Button5
    ''' shown and Button6 to Button20 hidden; A = 0 shows none.
    ''' </summary>
    Public Sub GOSTER(ByVal A As Integer)

        ' Hiding everything first lets each case below only switch buttons on.
        GIZLE()

        Select Case A

            Case 0
                GIZLE()
            Case 1
                Me.Button1.Visible = True
            Case 2
                Me.Button1.Visible = True
                Me.Button2.Visible = True
            Case 3
                Me.Button1.Visible = True
                Me.Button2.Visible = True
                Me.Button3.Visible = True
            Case 4
                Me.Button1.Visible = True
                Me.Button2.Visible = True
                Me.Button3.Visible = True
                Me.Button4.Visible = True
            Case 5
                Me.Button1.Visible = True
                Me.Button2.Visible = True
                Me.Button3.Visible = True
                Me.Button4.Visible = True
                Me.Button5.Visible = True
            Case 6
                Me.Button1.Visible = True
                Me.Button2.Visible = True
                Me.Button3.Visible = True
                Me.Button4.Visible = True
                Me.Button5.Visible = True
                Me.Button6.Visible = True
            Case 7
                Me.Button1.Visible = True
                Me.Button2.Visible = True
                Me.Button3.Visible = True
                Me.Button4.Visible = True
                Me.Button5.Visible = True
                Me.Button6.Visible = True
                Me.Button7.Visible = True
            Case 8
                Me.Button1.Visible = True
                Me.Button2.Visible = True
                Me.Button3.Visible = True
                Me.Button4.Visible = True
                Me.Button5.Visible = True
                Me.Button6.Visible = True
                Me.Button7.Visible = True
                Me.Button8.Visible = True
            Case 9
                Me.Button1.Visible = True
                Me.Button2.Visible = True
                Me.Button3.Visible = True
                Me.Button4.Visible = True
                Me.Button5.Visible = True
                Me.Button6.Visible = True
                Me.Button7.Visible = True
                Me.Button8.Visible = True
                Me.Button9.Visible = True
            Case 10
                Me.Button1.Visible = True
                Me.Button2.Visible = True
                Me.Button3.Visible = True
                Me.Button4.Visible = True
                Me.Button5.Visible = True
                Me.Button6.Visible = True
                Me.Button7.Visible = True
                Me.Button8.Visible = True
                Me.Button9.Visible = True
                Me.Button10.Visible = True
            Case 11
                Me.Button1.Visible = True
                Me.Button2.Visible = True
                Me.Button3.Visible = True
                Me.Button4.Visible = True
                Me.Button5.Visible = True
                Me.Button6.Visible = True
                Me.Button7.Visible = True
                Me.Button8.Visible = True
                Me.Button9.Visible = True
                Me.Button10.Visible = True
                Me.Button11.Visible = True
            Case 12
                Me.Button1.Visible = True
                Me.Button2.Visible = True
                Me.Button3.Visible = True
                Me.Button4.Visible = True
                Me.Button5.Visible = True
                Me.Button6.Visible = True
                Me.Button7.Visible = True
                Me.Button8.Visible = True
                Me.Button9.Visible = True
                Me.Button10.Visible = True
                Me.Button11.Visible = True
                Me.Button12.Visible = True
            Case 13
                Me.Button1.Visible = True
                Me.Button2.Visible = True
                Me.Button3.Visible = True
                Me.Button4.Visible = True
                Me.Button5.Visible = True
                Me.Button6.Visible = True
                Me.Button7.Visible = True
                Me.Button8.Visible = True
                Me.Button9.Visible = True
                Me.Button10.Visible = True
                Me.Button11.Visible = True
                Me.Button12.Visible = True
                Me.Button13.Visible = True
            Case 14
                Me.Button1.Visible = True
                Me.Button2.Visible = True
                Me.Button3.Visible = True
                Me.Button4.Visible = True
                Me.Button5.Visible = True
                Me.Button6.Visible = True
                Me.Button7.Visible = True
                Me.Button8.Visible = True
                Me.Button9.Visible = True
                Me.Button10.Visible = True
                Me.Button11.Visible = True
                Me.Button12.Visible = True
                Me.Button13.Visible = True
                Me.Button14.Visible = True
            Case 15
                Me.Button1.Visible = True
                Me.Button2.Visible = True
                Me.Button3.Visible = True
                Me.Button4.Visible = True
                Me.Button5.Visible = True
                Me.Button6.Visible = True
                Me.Button7.Visible = True
                Me.Button8.Visible = True
                Me.Button9.Visible = True
                Me.Button10.Visible = True
                Me.Button11.Visible = True
                Me.Button12.Visible = True
                Me.Button13.Visible = True
                Me.Button14.Visible = True
                Me.Button15.Visible = True
            Case 16
                Me.Button1.Visible = True
                Me.Button2.Visible = True
                Me.Button3.Visible = True
                Me.Button4.Visible = True
                Me.Button5.Visible = True
                Me.Button6.Visible = True
                Me.Button7.Visible = True
                Me.Button8.Visible = True
                Me.Button9.Visible = True
                Me.Button10.Visible = True
                Me.Button11.Visible = True
                Me.Button12.Visible = True
                Me.Button13.Visible = True
                Me.Button14.Visible = True
                Me.Button15.Visible = True
                Me.Button16.Visible = True
            Case 17
                Me.Button1.Visible = True
                Me.Button2.Visible = True
                Me.Button3.Visible = True
                Me.Button4.Visible = True
                Me.Button5.Visible = True
                Me.Button6.Visible = True
                Me.Button7.Visible = True
                Me.Button8.Visible = True
                Me.Button9.Visible = True
                Me.Button10.Visible = True
                Me.Button11.Visible = True
                Me.Button12.Visible = True
                Me.Button13.Visible = True
                Me.Button14.Visible = True
                Me.Button15.Visible = True
                Me.Button16.Visible = True
                Me.Button17.Visible = True
            Case 18
                Me.Button1.Visible = True
                Me.Button2.Visible = True
                Me.Button3.Visible = True
                Me.Button4.Visible = True
                Me.Button5.Visible = True
                Me.Button6.Visible = True
                Me.Button7.Visible = True
                Me.Button8.Visible = True
                Me.Button9.Visible = True
                Me.Button10.Visible = True
                Me.Button11.Visible = True
                Me.Button12.Visible = True
                Me.Button13.Visible = True
                Me.Button14.Visible = True
                Me.Button15.Visible = True
                Me.Button16.Visible = True
                Me.Button17.Visible = True
                Me.Button18.Visible = True
            Case 19
                Me.Button1.Visible = True
                Me.Button2.Visible = True
                Me.Button3.Visible = True
                Me.Button4.Visible = True
                Me.Button5.Visible = True
                Me.Button6.Visible = True
                Me.Button7.Visible = True
                Me.Button8.Visible = True
                Me.Button9.Visible = True
                Me.Button10.Visible = True
                Me.Button11.Visible = True
                Me.Button12.Visible = True
                Me.Button13.Visible = True
                Me.Button14.Visible = True
                Me.Button15.Visible = True
                Me.Button16.Visible = True
                Me.Button17.Visible = True
                Me.Button18.Visible = True
                Me.Button19.Visible = True
            Case 20
                Me.Button1.Visible = True
                Me.Button2.Visible = True
                Me.Button3.Visible = True
                Me.Button4.Visible = True
                Me.Button5.Visible = True
                Me.Button6.Visible = True
                Me.Button7.Visible = True
                Me.Button8.Visible = True
                Me.Button9.Visible = True
                Me.Button10.Visible = True
                Me.Button11.Visible = True
                Me.Button12.Visible = True
                Me.Button13.Visible = True
                Me.Button14.Visible = True
                Me.Button15.Visible = True
                Me.Button16.Visible = True
                Me.Button17.Visible = True
                Me.Button18.Visible = True
                Me.Button19.Visible = True
                Me.Button20.Visible = True

            ' Reached for any A above 20 and also for negative A, and in both cases all twenty
            ' buttons are shown.
            Case Else
                Me.Button1.Visible = True
                Me.Button2.Visible = True
                Me.Button3.Visible = True
                Me.Button4.Visible = True
                Me.Button5.Visible = True
                Me.Button6.Visible = True
                Me.Button7.Visible = True
                Me.Button8.Visible = True
                Me.Button9.Visible = True
                Me.Button10.Visible = True
                Me.Button11.Visible = True
                Me.Button12.Visible = True
                Me.Button13.Visible = True
                Me.Button14.Visible = True
                Me.Button15.Visible = True
                Me.Button16.Visible = True
                Me.Button17.Visible = True
                Me.Button18.Visible = True
                Me.Button19.Visible = True
                Me.Button20.Visible = True
        End Select

    End Sub
    ''' <summary>
    ''' Fills the buttons with rows B to S of DTX, both one-based and inclusive. B = 21 and S = 40
    ''' fills all twenty slots; B = 41 and S = 45 fills five.
    ''' </summary>
    Public Sub Yukle(ByVal B As Integer, ByVal S As Integer)

        ' The inclusive count of rows on the page decides how many buttons are visible. For
        ' example, 45 - 41 + 1 = 5.
        GOSTER(S - B + 1)

        Dim R As Integer = 0
        ' Slot number of the button being filled; it starts at 1 on every page, whatever row R
        ' starts at.
        Dim X As Integer = 1
        ' This first instance is replaced on the first pass, because X is then 1 and the Select
        ' assigns Button1.
        Dim DVM As New DevExpress.XtraEditors.SimpleButton
        For R = B To S

            ' Picks the button for the current slot.
            Select Case X
                Case 1
                    DVM = Me.Button1
                Case 2
                    DVM = Me.Button2
                Case 3
                    DVM = Me.Button3
                Case 4
                    DVM = Me.Button4
                Case 5
                    DVM = Me.Button5
                Case 6
                    DVM = Me.Button6
                Case 7
                    DVM = Me.Button7
                Case 8
                    DVM = Me.Button8
                Case 9
                    DVM = Me.Button9
                Case 10
                    DVM = Me.Button10
                Case 11
                    DVM = Me.Button11
                Case 12
                    DVM = Me.Button12
                Case 13
                    DVM = Me.Button13
                Case 14
                    DVM = Me.Button14
                Case 15
                    DVM = Me.Button15
                Case 16
                    DVM = Me.Button16
                Case 17
                    DVM = Me.Button17
                Case 18
                    DVM = Me.Button18
                Case 19
                    DVM = Me.Button19
                Case 20
                    DVM = Me.Button20
            End Select
            ' R - 1 turns the one-based row number into the zero-based DataTable row index. The
            ' row's "a_adi" value becomes the caption and its "a_id" value goes into Tag, which
            ' X_Click later reads back.
            DVM.Text = NULA(DTX, R - 1, "a_adi")
            DVM.Tag = NULA(DTX, R - 1, "a_id")
            ' A Static local is created once per ButKart instance on the first pass, then shared
            ' by every button on every later page.
            Static F1 As New Font("Arial", 10, FontStyle.Regular)
            DVM.Font = F1
            ' Applied on each load, so any colour a button had before is replaced.
            DVM.BackColor = Color.Transparent
            X += 1
        Next

        ' When all rows fit on one page, neither arrow is needed.
        If MX <= 20 Then
            Me.Sola.Visible = False
            Me.Saga.Visible = False
        End If
        ' The right arrow shows while rows remain after PS, and the left arrow shows while the
        ' page starts after row 1. For example, with MX = 45, PB = 21 and PS = 40, both arrows are
        ' visible; on 41 to 45 only the left one is.
        If MX > 20 Then
            If PS < MX Then
                Me.Saga.Visible = True
            Else
                Me.Saga.Visible = False
            End If

            If PB > 1 Then
                Me.Sola.Visible = True
            Else
                Me.Sola.Visible = False
            End If
        End If

        ' Listeners get the table only after the page is drawn.
        RaiseEvent X_Eyaz_Olay(DTX)


    End Sub

    ''' <summary>
    ''' Resets to the first page of DTX; call it after DTX is filled or replaced, since MX, PB and
    ''' PS all come from it.
    ''' </summary>
    Public Sub Yukle_0Sifir()

        Dim K As String = ""
        Dim TB As New DataTable
        Dim Y As Integer = 0
        Dim S As Integer = 0

        ' An empty table gives PB = 1 and PS = 0, so GOSTER(0) hides every button, the loop in
        ' Yukle runs no times, and both arrows are hidden.
        S = DTX.Rows.Count
        ' For example, 45 rows give PB = 1, PS = 20 and MX = 45; 7 rows give PB = 1, PS = 7 and MX
        ' = 7.
        If S > 20 Then
            PB = 1
            PS = 20
        Else
            PB = 1
            PS = S
        End If
        MX = S
        Yukle(PB, PS)
    End Sub

    ''' <summary>
    ''' Wires all twenty buttons to the one shared handler, so clicks raise X_Eyaz_Sec only after
    ''' the control has loaded.
    ''' </summary>
    Private Sub ButKart_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        AddHandler Me.Button1.Click, AddressOf X_Click
        AddHandler Me.Button2.Click, AddressOf X_Click
        AddHandler Me.Button3.Click, AddressOf X_Click
        AddHandler Me.Button4.Click, AddressOf X_Click
        AddHandler Me.Button5.Click, AddressOf X_Click
        AddHandler Me.Button6.Click, AddressOf X_Click
        AddHandler Me.Button7.Click, AddressOf X_Click
        AddHandler Me.Button8.Click, AddressOf X_Click
        AddHandler Me.Button9.Click, AddressOf X_Click
        AddHandler Me.Button10.Click, AddressOf X_Click
        AddHandler Me.Button11.Click, AddressOf X_Click
        AddHandler Me.Button12.Click, AddressOf X_Click
        AddHandler Me.Button13.Click, AddressOf X_Click
        AddHandler Me.Button14.Click, AddressOf X_Click
        AddHandler Me.Button15.Click, AddressOf X_Click
        AddHandler Me.Button16.Click, AddressOf X_Click
        AddHandler Me.Button17.Click, AddressOf X_Click
        AddHandler Me.Button18.Click, AddressOf X_Click
        AddHandler Me.Button19.Click, AddressOf X_Click
        AddHandler Me.Button20.Click, AddressOf X_Click
    End Sub

    Private Sub X_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' sender is accessed late-bound. Val reads the leading number from the Tag that Yukle set
        ' from "a_id", giving 0 when the Tag does not start with a number.
        RaiseEvent X_Eyaz_Sec("S", CLng(Val(sender.TAG)), sender.TEXT)
    End Sub

    ''' <summary>
    ''' Advances to the next block of up to twenty rows. With MX = 45, the page 1 to 20 becomes 21
    ''' to 40, and then 41 to 45.
    ''' </summary>
    Private Sub Saga_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Saga.Click
        ' On the last page PB and PS stay unchanged, and Yukle just redraws the same rows.
        If PS < MX Then
            PB = PS + 1
            ' A full page of twenty needs at least twenty rows from PB to MX; otherwise the page
            ' ends at MX. For example, from PB = 41, 45 - 41 = 4, so PS = 45.
            If MX - PB >= 20 Then
                PS = PB + 19
            Else
                PS = MX
            End If
        End If

        Yukle(PB, PS)
    End Sub

    ''' <summary>
    ''' Steps back twenty rows and always sets a full twenty-row page. From 41 to 45 this gives 21
    ''' to 40, and from 21 to 40 it gives 1 to 20.
    ''' </summary>
    Private Sub Sola_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sola.Click

        ' On the first page PB and PS stay as they are, and Yukle redraws the same rows.
        If PB > 1 Then
            PB = PB - 20
            PS = PB + 19
        End If
        ' Keeps PB at least 1 when the subtraction lands exactly on zero.
        If PB = 0 Then
            PB = 1
        End If
        Yukle(PB, PS)
    End Sub

    Private Sub Kapat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Kapat.Click
    End Sub

    Private Sub Sec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sec.Click
    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub
End Class
