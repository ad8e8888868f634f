' Shows the men_masayer rows for one Sube_Id six at a time on buttons ME1 to ME6, with sola and
' saga paging through the list. Yukle0 queries those rows into DTX and sets the page window PB..PS
' over MX rows. Yukle then fills the buttons from that window, toggles the arrows and calls
' Yenile, which writes DOLU and BOŞ counts from men_masa into Label1 to Label6. After each load
' and page turn a click on ME1 is forced, which marks the button red, stores its Tag in M_ID and
' raises X_Eyaz_Sec.
Imports eyaz.eyazdll4

Public Class ButMekan
    ''' <summary>
    ''' Raised at the end of each Yukle with the whole DTX table, not just the rows on the current
    ''' page.
    ''' </summary>
    Public Event X_Eyaz_Olay(ByRef Veri As DataTable)
    Public Event X_Eyaz_Sec(ByVal Tur As String, ByVal Id As Long, ByVal Ad As String)
    Public M_ID As Long = 0
    Public S_ID As Long = 0
    Public DTX As New DataTable

    ''' <summary>
    ''' PB and PS are the 1-based first and last DTX row numbers on the current page, and MX is the
    ''' total row count.
    ''' </summary>
    Public MX As Integer = 0
    Public PB As Integer = 0
    Public PS As Integer = 0
    ''' <summary>
    ''' For each of the six buttons, counts men_masa rows per status using the button's Tag as
    ''' a_yerid; an empty slot has Tag 0 and is queried with 0.
    ''' </summary>
    Public Sub Yenile()
        Dim DX As New DataTable
        Dim SQL As String = ""
        Dim M As New DevExpress.XtraEditors.SimpleButton
        Dim L As New Label
        Dim I As Integer = 0
        Dim J As Integer = 0
        Dim BO As Long = 0
        Dim DL As Long = 0
        For I = 1 To 6
            Select Case I
                Case 1 : M = ME1 : L = Label1
                Case 2 : M = ME2 : L = Label2
                Case 3 : M = ME3 : L = Label3
                Case 4 : M = ME4 : L = Label4
                Case 5 : M = ME5 : L = Label5
                Case 6 : M = ME6 : L = Label6
            End Select
            SQL = "SELECT a_durum, SUM(1) AS ADET"
            SQL &= " FROM " & KUL.tfrm & "men_masa"
            SQL &= " WHERE(a_yerid = " & Val(M.Tag) & ")"
            SQL &= " GROUP BY a_durum"
            DX = SQL_TABLO(SQL, "T", False, False, False)
            ' Reset for each button so a status missing from the result shows 0 rather than the
            ' previous button's count; statuses other than BOŞ and DOLU are ignored.
            BO = 0 : DL = 0
            For J = 0 To DX.Rows.Count - 1
                If NULA(DX, J, "a_durum") = "BOŞ" Then BO = NULN(DX, J, "ADET")
                If NULA(DX, J, "a_durum") = "DOLU" Then DL = NULN(DX, J, "ADET")
            Next J
            L.Text = "D:" & DL & "--B:" & BO
        Next I
    End Sub
    Public Sub GIZLE()
        ME1.Text = "" : ME1.Tag = 0
        ME2.Text = "" : ME2.Tag = 0
        ME3.Text = "" : ME3.Tag = 0
        ME4.Text = "" : ME4.Tag = 0
        ME5.Text = "" : ME5.Tag = 0
        ME6.Text = "" : ME6.Tag = 0

        ME1.BackColor = Color.Transparent
        ME2.BackColor = Color.Transparent
        ME3.BackColor = Color.Transparent
        ME4.BackColor = Color.Transparent
        ME5.BackColor = Color.Transparent
        ME6.BackColor = Color.Transparent
    End Sub

    ''' <summary>
    ''' B and S are 1-based row numbers, hence DB - 1. Slots past the last row keep the blank Text
    ''' and Tag 0 set by GIZLE, and when B is greater than S, as with an empty table, no slot is
    ''' filled.
    ''' </summary>
    Public Sub Yukle(ByVal B As Integer, ByVal S As Integer)
        GIZLE()
        Dim DB As Integer = 0, DC As Integer = 1
        Dim M As New DevExpress.XtraEditors.SimpleButton
        For DB = B To S
            Select Case DC
                Case 1 : M = ME1
                Case 2 : M = ME2
                Case 3 : M = ME3
                Case 4 : M = ME4
                Case 5 : M = ME5
                Case 6 : M = ME6
            End Select
            If DC <= 6 Then
                M.Text = NULA(DTX, DB - 1, "a_adi")
                M.Tag = NULA(DTX, DB - 1, "a_id")
            End If
            DC += 1
        Next DB

        ' The arrows appear only when there are more than six rows: saga while rows remain after
        ' PS, and sola while PB is past the first page.
        If MX <= 6 Then
            sola.Visible = False
            saga.Visible = False
        End If
        If MX > 6 Then
            If PS < MX Then
                saga.Visible = True
            Else
                saga.Visible = False
            End If
            If PB > 1 Then
                sola.Visible = True
            Else
                sola.Visible = False
            End If
        End If

        Yenile()

        RaiseEvent X_Eyaz_Olay(DTX)
    End Sub

    Public Sub Yukle0(ByVal Sube_Id As Long)
        Dim SQL As String = ""
        S_ID = Sube_Id
        SQL = ""
        SQL = "SELECT a_id, '' As a_kod, a_adi"
        SQL &= " FROM " & KUL.tfrm & "men_masayer"
        SQL &= " WHERE a_sube = " & S_ID & ""
        SQL &= " ORDER BY a_sira"
        DTX = eyaz.eyazdll4.SQL_TABLO(SQL, "Y", False, False, False)

        Dim DB As Integer = 0
        Dim T As Integer = 0
        T = DTX.Rows.Count
        ' With 14 rows this gives PB=1, PS=6; with 4 rows PB=1, PS=4; with none PB=1, PS=0.
        If T > 6 Then
            PB = 1 : PS = 6
        Else
            PB = 1 : PS = T
        End If
        MX = T
        Yukle(PB, PS)
        ' Selecting the first slot raises X_Eyaz_Sec at once; if there are no rows, M_ID becomes
        ' 0.
        X_Click(ME1, New System.EventArgs)
    End Sub
    Private Sub X_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ME1.BackColor = Color.Transparent
        ME2.BackColor = Color.Transparent
        ME3.BackColor = Color.Transparent
        ME4.BackColor = Color.Transparent
        ME5.BackColor = Color.Transparent
        ME6.BackColor = Color.Transparent

        ' sender is late-bound here, so BackColor, TAG and TEXT are resolved at run time.
        sender.BackColor = Color.Red

        M_ID = Val(sender.TAG)
        Yenile()
        RaiseEvent X_Eyaz_Sec("S", Val(sender.TAG), sender.TEXT)
    End Sub

    Private Sub ButMekan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The handlers are attached on Load, so the buttons only respond to clicks after the
        ' control has loaded.
        AddHandler ME1.Click, AddressOf X_Click
        AddHandler ME2.Click, AddressOf X_Click
        AddHandler ME3.Click, AddressOf X_Click
        AddHandler ME4.Click, AddressOf X_Click
        AddHandler ME5.Click, AddressOf X_Click
        AddHandler ME6.Click, AddressOf X_Click
    End Sub

    Private Sub saga_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saga.Click
        ' Traced with MX=14: PB goes from 1 to 7, and since MX-PB=7, PS becomes 12; the next click
        ' gives PB=13 and MX-PB=1, so PS=14. On the last page nothing changes.
        If PS < MX Then
            PB = PS + 1
            If MX - PB >= 6 Then
                PS = PB + 5
            Else
                PS = MX
            End If
        End If
        Yukle(PB, PS)
        X_Click(ME1, New System.EventArgs)
    End Sub

    Private Sub sola_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sola.Click
        If PB > 1 Then
            ' Pages start at 1, 7, 13 and so on, so stepping back from PB=13 gives PB=7 and PS=12;
            ' the following check keeps PB at least 1.
            PB = PB - 6 : PS = PB + 5
        End If
        If PB = 0 Then PB = 1
        Yukle(PB, PS)
        X_Click(ME1, New System.EventArgs)
    End Sub
End Class
