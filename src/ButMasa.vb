Imports eyaz.eyazdll4

''' <summary>
''' Panel of 42 fixed buttons in a 7 by 6 grid that shows one 42-row page of a branch's tables from
''' DTX at a time. Choices leave through the X_Eyaz_ events, never through return values.
''' </summary>
Public Class ButMasa

    ''' <summary>
    ''' All tables of the current branch, as last read by Yukle_0Sifir. Row order follows a_sira,
    ''' and pages are cut from it in that order.
    ''' </summary>
    Public DTX As New DataTable
    ''' <summary>
    ''' Row count of DTX. Above 42, the arrows come into play.
    ''' </summary>
    Public MX As Integer = 0
    ''' <summary>
    ''' PB and PS are the 1-based first and last DTX rows of the page on screen, both inclusive.
    ''' They are set together by Yukle_0Sifir, Sola_Click and Saga_Click before each Yukle.
    ''' </summary>
    Public PB As Integer = 0
    ''' <summary>
    ''' PS equals PB - 1 only for an empty branch, where Yukle_0Sifir sets PB=1 and PS=0, and Yukle
    ''' then shows no slot buttons. On every other page PS is at or above PB. Yukle_0Sifir and
    ''' Saga_Click both cap PS at the row count. Sola_Click only steps back to pages before the
    ''' current one, and those are always full. Yukle takes PB and PS as they stand and does no
    ''' range check of its own, so any new code that moves pages has to keep these two in step.
    ''' </summary>
    Public PS As Integer = 0
    ''' <summary>
    ''' Branch passed to the last Yukle_0Sifir. It stays 0 until that runs.
    ''' </summary>
    Public xlsube As Long = 0


    ''' <summary>
    ''' Hides all 42 buttons. Visibility is the only state changed, and text, Tag, font and colour
    ''' are left as they were.
    ''' </summary>
    Public Sub GIZLE()

        ' Each of the 42 slots is a separately named control, so hiding them takes one line
        ' apiece. Only the slot buttons are touched here. The Sola and Saga arrows and the
        ' GroupBox1 lookup box keep their visibility, which is why Yukle sets the arrows itself
        ' after every load instead of relying on this call.
        Xp_buton1.Visible = False
        Xp_buton2.Visible = False
        Xp_buton3.Visible = False
        Xp_buton4.Visible = False
        Xp_buton5.Visible = False
        Xp_buton6.Visible = False
        Xp_buton7.Visible = False
        Xp_buton8.Visible = False
        Xp_buton9.Visible = False
        Xp_buton10.Visible = False
        Xp_buton11.Visible = False
        Xp_buton12.Visible = False
        Xp_buton13.Visible = False
        Xp_buton14.Visible = False
        Xp_buton15.Visible = False
        Xp_buton16.Visible = False
        Xp_buton17.Visible = False
        Xp_buton18.Visible = False
        Xp_buton19.Visible = False
        Xp_buton20.Visible = False
        Xp_buton21.Visible = False
        Xp_buton22.Visible = False
        Xp_buton23.Visible = False
        Xp_buton24.Visible = False
        Xp_buton25.Visible = False
        Xp_buton26.Visible = False
        Xp_buton27.Visible = False
        Xp_buton28.Visible = False
        Xp_buton29.Visible = False
        Xp_buton30.Visible = False
        Xp_buton31.Visible = False
        Xp_buton32.Visible = False
        Xp_buton33.Visible = False
        Xp_buton34.Visible = False
        Xp_buton35.Visible = False
        Xp_buton36.Visible = False
        Xp_buton37.Visible = False
        Xp_buton38.Visible = False
        Xp_buton39.Visible = False
        Xp_buton40.Visible = False
        Xp_buton41.Visible = False
        Xp_buton42.Visible = False

    End Sub

    ''' <summary>
    ''' Raised at the end of every page load with the full DTX, passed ByRef.
    ''' </summary>
    Public Event X_Eyaz_Olay(ByRef Veri As DataTable)
    ''' <summary>
    ''' Tur is "B" for a table reported as free and "D" for one reported as occupied. Id is a_id and
    ''' Ad is a_adi.
    ''' </summary>
    Public Event X_Eyaz_Sec(ByVal Tur As String, ByVal Id As Long, ByVal Ad As String)
    Public Event X_Eyaz_Sil(ByVal Tur As String, ByVal Id As Long, ByVal Ad As String)
    ''' <summary>
    ''' Raised with "S" by the Kapat picture.
    ''' </summary>
    Public Event X_Eyaz_Kirmizi_Cik(ByVal Tur As String)
    Public Event X_Eyaz_Yesil_Sec(ByVal Tur As String)


    ''' <summary>
    ''' Makes the first A slots visible, counting in slot order from Xp_buton1. It starts from every
    ''' slot hidden, and each case only turns buttons on, so the result depends on A alone and not
    ''' on what the previous page showed. Yukle calls it with the page's row count, S - B + 1, so
    ''' the visible slots are exactly the ones its loop then fills. Example: a last page of rows
    ''' 85..100 gives A = 16, which shows Xp_buton1 through Xp_buton16 and leaves 17 to 42 hidden.
    ''' </summary>
    Public Sub GOSTER(ByVal A As Integer)
        ' None of the cases below sets Visible to False, so this call is the only step that
        ' switches off the slots beyond A.
        GIZLE()
        Select Case A

            ' A count of 0 comes from an empty page, such as Yukle_0Sifir on a branch with no rows
            ' giving B=1 and S=0. The GIZLE call in this case hides again what the call above
            ' already hid, so the panel shows no slot buttons.
            Case Is = 0
                Call GIZLE()
            Case Is = 1
                ' Cases are matched by exact equality on A. Each one therefore lists a full prefix
                ' of slots from Xp_buton1 instead of adding to the case before it, and a slot is
                ' shown for a given A only if its number is A or less.
                Xp_buton1.Visible = True
            Case Is = 2
                Xp_buton1.Visible = True
                Xp_buton2.Visible = True
            Case Is = 3
                Xp_buton1.Visible = True
                Xp_buton2.Visible = True
                Xp_buton3.Visible = True
            Case Is = 4
                Xp_buton1.Visible = True
                Xp_buton2.Visible = True
                Xp_buton3.Visible = True
                Xp_buton4.Visible = True
            Case Is = 5
                Xp_buton1.Visible = True
                Xp_buton2.Visible = True
                Xp_buton3.Visible = True
                Xp_buton4.Visible = True
                Xp_buton5.Visible = True
            Case Is = 6
                Xp_buton1.Visible = True
                Xp_buton2.Visible = True
                Xp_buton3.Visible = True
                Xp_buton4.Visible = True
                Xp_buton5.Visible = True
                Xp_buton6.Visible = True
            Case Is = 7
                Xp_buton1.Visible = True
                Xp_buton2.Visible = True
                Xp_buton3.Visible = True
                Xp_buton4.Visible = True
                Xp_buton5.Visible = True
                Xp_buton6.Visible = True
                Xp_buton7.Visible = True
            Case Is = 8
                Xp_buton1.Visible = True
                Xp_buton2.Visible = True
                Xp_buton3.Visible = True
                Xp_buton4.Visible = True
                Xp_buton5.Visible = True
                Xp_buton6.Visible = True
                Xp_buton7.Visible = True
                Xp_buton8.Visible = True
            Case Is = 9
                Xp_buton1.Visible = True
                Xp_buton2.Visible = True
                Xp_buton3.Visible = True
                Xp_buton4.Visible = True
                Xp_buton5.Visible = True
                Xp_buton6.Visible = True
                Xp_buton7.Visible = True
                Xp_buton8.Visible = True
                Xp_buton9.Visible = True
            Case Is = 10
                Xp_buton1.Visible = True
                Xp_buton2.Visible = True
                Xp_buton3.Visible = True
                Xp_buton4.Visible = True
                Xp_buton5.Visible = True
                Xp_buton6.Visible = True
                Xp_buton7.Visible = True
                Xp_buton8.Visible = True
                Xp_buton9.Visible = True
                Xp_buton10.Visible = True
            Case Is = 11
                Xp_buton1.Visible = True
                Xp_buton2.Visible = True
                Xp_buton3.Visible = True
                Xp_buton4.Visible = True
                Xp_buton5.Visible = True
                Xp_buton6.Visible = True
                Xp_buton7.Visible = True
                Xp_buton8.Visible = True
                Xp_buton9.Visible = True
                Xp_buton10.Visible = True
                Xp_buton11.Visible = True
            Case Is = 12
                Xp_buton1.Visible = True
                Xp_buton2.Visible = True
                Xp_buton3.Visible = True
                Xp_buton4.Visible = True
                Xp_buton5.Visible = True
                Xp_buton6.Visible = True
                Xp_buton7.Visible = True
                Xp_buton8.Visible = True
                Xp_buton9.Visible = True
                Xp_buton10.Visible = True
                Xp_buton11.Visible = True
                Xp_buton12.Visible = True
            Case Is = 13
                Xp_buton1.Visible = True
                Xp_buton2.Visible = True
                Xp_buton3.Visible = True
                Xp_buton4.Visible = True
                Xp_buton5.Visible = True
                Xp_buton6.Visible = True
                Xp_buton7.Visible = True
                Xp_buton8.Visible = True
                Xp_buton9.Visible = True
                Xp_buton10.Visible = True
                Xp_buton11.Visible = True
                Xp_buton12.Visible = True
                Xp_buton13.Visible = True
            Case Is = 14
                Xp_buton1.Visible = True
                Xp_buton2.Visible = True
                Xp_buton3.Visible = True
                Xp_buton4.Visible = True
                Xp_buton5.Visible = True
                Xp_buton6.Visible = True
                Xp_buton7.Visible = True
                Xp_buton8.Visible = True
                Xp_buton9.Visible = True
                Xp_buton10.Visible = True
                Xp_buton11.Visible = True
                Xp_buton12.Visible = True
                Xp_buton13.Visible = True
                Xp_buton14.Visible = True
            Case Is = 15
                Xp_buton1.Visible = True
                Xp_buton2.Visible = True
                Xp_buton3.Visible = True
                Xp_buton4.Visible = True
                Xp_buton5.Visible = True
                Xp_buton6.Visible = True
                Xp_buton7.Visible = True
                Xp_buton8.Visible = True
                Xp_buton9.Visible = True
                Xp_buton10.Visible = True
                Xp_buton11.Visible = True
                Xp_buton12.Visible = True
                Xp_buton13.Visible = True
                Xp_buton14.Visible = True
                Xp_buton15.Visible = True
            Case Is = 16
                Xp_buton1.Visible = True
                Xp_buton2.Visible = True
                Xp_buton3.Visible = True
                Xp_buton4.Visible = True
                Xp_buton5.Visible = True
                Xp_buton6.Visible = True
                Xp_buton7.Visible = True
                Xp_buton8.Visible = True
                Xp_buton9.Visible = True
                Xp_buton10.Visible = True
                Xp_buton11.Visible = True
                Xp_buton12.Visible = True
                Xp_buton13.Visible = True
                Xp_buton14.Visible = True
                Xp_buton15.Visible = True
                Xp_buton16.Visible = True
            Case Is = 17
                Xp_buton1.Visible = True
                Xp_buton2.Visible = True
                Xp_buton3.Visible = True
                Xp_buton4.Visible = True
                Xp_buton5.Visible = True
                Xp_buton6.Visible = True
                Xp_buton7.Visible = True
                Xp_buton8.Visible = True
                Xp_buton9.Visible = True
                Xp_buton10.Visible = True
                Xp_buton11.Visible = True
                Xp_buton12.Visible = True
                Xp_buton13.Visible = True
                Xp_buton14.Visible = True
                Xp_buton15.Visible = True
                Xp_buton16.Visible = True
                Xp_buton17.Visible = True
            Case Is = 18
                Xp_buton1.Visible = True
                Xp_buton2.Visible = True
                Xp_buton3.Visible = True
                Xp_buton4.Visible = True
                Xp_buton5.Visible = True
                Xp_buton6.Visible = True
                Xp_buton7.Visible = True
                Xp_buton8.Visible = True
                Xp_buton9.Visible = True
                Xp_buton10.Visible = True
                Xp_buton11.Visible = True
                Xp_buton12.Visible = True
                Xp_buton13.Visible = True
                Xp_buton14.Visible = True
                Xp_buton15.Visible = True
                Xp_buton16.Visible = True
                Xp_buton17.Visible = True
                Xp_buton18.Visible = True
            Case Is = 19
                Xp_buton1.Visible = True
                Xp_buton2.Visible = True
                Xp_buton3.Visible = True
                Xp_buton4.Visible = True
                Xp_buton5.Visible = True
                Xp_buton6.Visible = True
                Xp_buton7.Visible = True
                Xp_buton8.Visible = True
                Xp_buton9.Visible = True
                Xp_buton10.Visible = True
                Xp_buton11.Visible = True
                Xp_buton12.Visible = True
                Xp_buton13.Visible = True
                Xp_buton14.Visible = True
                Xp_buton15.Visible = True
                Xp_buton16.Visible = True
                Xp_buton17.Visible = True
                Xp_buton18.Visible = True
                Xp_buton19.Visible = True
            Case Is = 20
                Xp_buton1.Visible = True
                Xp_buton2.Visible = True
                Xp_buton3.Visible = True
                Xp_buton4.Visible = True
                Xp_buton5.Visible = True
                Xp_buton6.Visible = True
                Xp_buton7.Visible = True
                Xp_buton8.Visible = True
                Xp_buton9.Visible = True
                Xp_buton10.Visible = True
                Xp_buton11.Visible = True
                Xp_buton12.Visible = True
                Xp_buton13.Visible = True
                Xp_buton14.Visible = True
                Xp_buton15.Visible = True
                Xp_buton16.Visible = True
                Xp_buton17.Visible = True
                Xp_buton18.Visible = True
                Xp_buton19.Visible = True
                Xp_buton20.Visible = True
            Case Is = 21
                Xp_buton1.Visible = True
                Xp_buton2.Visible = True
                Xp_buton3.Visible = True
                Xp_buton4.Visible = True
                Xp_buton5.Visible = True
                Xp_buton6.Visible = True
                Xp_buton7.Visible = True
                Xp_buton8.Visible = True
                Xp_buton9.Visible = True
                Xp_buton10.Visible = True
                Xp_buton11.Visible = True
                Xp_buton12.Visible = True
                Xp_buton13.Visible = True
                Xp_buton14.Visible = True
                Xp_buton15.Visible = True
                Xp_buton16.Visible = True
                Xp_buton17.Visible = True
                Xp_buton18.Visible = True
                Xp_buton19.Visible = True
                Xp_buton20.Visible = True
                Xp_buton21.Visible = True
            Case Is = 22
                Xp_buton1.Visible = True
                Xp_buton2.Visible = True
                Xp_buton3.Visible = True
                Xp_buton4.Visible = True
                Xp_buton5.Visible = True
                Xp_buton6.Visible = True
                Xp_buton7.Visible = True
                Xp_buton8.Visible = True
                Xp_buton9.Visible = True
                Xp_buton10.Visible = True
                Xp_buton11.Visible = True
                Xp_buton12.Visible = True
                Xp_buton13.Visible = True
                Xp_buton14.Visible = True
                Xp_buton15.Visible = True
                Xp_buton16.Visible = True
                Xp_buton17.Visible = True
                Xp_buton18.Visible = True
                Xp_buton19.Visible = True
                Xp_buton20.Visible = True
                Xp_buton21.Visible = True
                Xp_buton22.Visible = True
            Case Is = 23
                Xp_buton1.Visible = True
                Xp_buton2.Visible = True
                Xp_buton3.Visible = True
                Xp_buton4.Visible = True
                Xp_buton5.Visible = True
                Xp_buton6.Visible = True
                Xp_buton7.Visible = True
                Xp_buton8.Visible = True
                Xp_buton9.Visible = True
                Xp_buton10.Visible = True
                Xp_buton11.Visible = True
                Xp_buton12.Visible = True
                Xp_buton13.Visible = True
                Xp_buton14.Visible = True
                Xp_buton15.Visible = True
                Xp_buton16.Visible = True
                Xp_buton17.Visible = True
                Xp_buton18.Visible = True
                Xp_buton19.Visible = True
                Xp_buton20.Visible = True
                Xp_buton21.Visible = True
                Xp_buton22.Visible = True
                Xp_buton23.Visible = True
            Case Is = 24
                Xp_buton1.Visible = True
                Xp_buton2.Visible = True
                Xp_buton3.Visible = True
                Xp_buton4.Visible = True
                Xp_buton5.Visible = True
                Xp_buton6.Visible = True
                Xp_buton7.Visible = True
                Xp_buton8.Visible = True
                Xp_buton9.Visible = True
                Xp_buton10.Visible = True
                Xp_buton11.Visible = True
                Xp_buton12.Visible = True
                Xp_buton13.Visible = True
                Xp_buton14.Visible = True
                Xp_buton15.Visible = True
                Xp_buton16.Visible = True
                Xp_buton17.Visible = True
                Xp_buton18.Visible = True
                Xp_buton19.Visible = True
                Xp_buton20.Visible = True
                Xp_buton21.Visible = True
                Xp_buton22.Visible = True
                Xp_buton23.Visible = True
                Xp_buton24.Visible = True
            Case Is = 25
                Xp_buton1.Visible = True
                Xp_buton2.Visible = True
                Xp_buton3.Visible = True
                Xp_buton4.Visible = True
                Xp_buton5.Visible = True
                Xp_buton6.Visible = True
                Xp_buton7.Visible = True
                Xp_buton8.Visible = True
                Xp_buton9.Visible = True
                Xp_buton10.Visible = True
                Xp_buton11.Visible = True
                Xp_buton12.Visible = True
                Xp_buton13.Visible = True
                Xp_buton14.Visible = True
                Xp_buton15.Visible = True
                Xp_buton16.Visible = True
                Xp_buton17.Visible = True
                Xp_buton18.Visible = True
                Xp_buton19.Visible = True
                Xp_buton20.Visible = True
                Xp_buton21.Visible = True
                Xp_buton22.Visible = True
                Xp_buton23.Visible = True
                Xp_buton24.Visible = True
                Xp_buton25.Visible = True
            Case Is = 26
                Xp_buton1.Visible = True
                Xp_buton2.Visible = True
                Xp_buton3.Visible = True
                Xp_buton4.Visible = True
                Xp_buton5.Visible = True
                Xp_buton6.Visible = True
                Xp_buton7.Visible = True
                Xp_buton8.Visible = True
                Xp_buton9.Visible = True
                Xp_buton10.Visible = True
                Xp_buton11.Visible = True
                Xp_buton12.Visible = True
                Xp_buton13.Visible = True
                Xp_buton14.Visible = True
                Xp_buton15.Visible = True
                Xp_buton16.Visible = True
                Xp_buton17.Visible = True
                Xp_buton18.Visible = True
                Xp_buton19.Visible = True
                Xp_buton20.Visible = True
                Xp_buton21.Visible = True
                Xp_buton22.Visible = True
                Xp_buton23.Visible = True
                Xp_buton24.Visible = True
                Xp_buton25.Visible = True
                Xp_buton26.Visible = True
            Case Is = 27
                Xp_buton1.Visible = True
                Xp_buton2.Visible = True
                Xp_buton3.Visible = True
                Xp_buton4.Visible = True
                Xp_buton5.Visible = True
                Xp_buton6.Visible = True
                Xp_buton7.Visible = True
                Xp_buton8.Visible = True
                Xp_buton9.Visible = True
                Xp_buton10.Visible = True
                Xp_buton11.Visible = True
                Xp_buton12.Visible = True
                Xp_buton13.Visible = True
                Xp_buton14.Visible = True
                Xp_buton15.Visible = True
                Xp_buton16.Visible = True
                Xp_buton17.Visible = True
                Xp_buton18.Visible = True
                Xp_buton19.Visible = True
                Xp_buton20.Visible = True
                Xp_buton21.Visible = True
                Xp_buton22.Visible = True
                Xp_buton23.Visible = True
                Xp_buton24.Visible = True
                Xp_buton25.Visible = True
                Xp_buton26.Visible = True
                Xp_buton27.Visible = True
            Case Is = 28
                Xp_buton1.Visible = True
                Xp_buton2.Visible = True
                Xp_buton3.Visible = True
                Xp_buton4.Visible = True
                Xp_buton5.Visible = True
                Xp_buton6.Visible = True
                Xp_buton7.Visible = True
                Xp_buton8.Visible = True
                Xp_buton9.Visible = True
                Xp_buton10.Visible = True
                Xp_buton11.Visible = True
                Xp_buton12.Visible = True
                Xp_buton13.Visible = True
                Xp_buton14.Visible = True
                Xp_buton15.Visible = True
                Xp_buton16.Visible = True
                Xp_buton17.Visible = True
                Xp_buton18.Visible = True
                Xp_buton19.Visible = True
                Xp_buton20.Visible = True
                Xp_buton21.Visible = True
                Xp_buton22.Visible = True
                Xp_buton23.Visible = True
                Xp_buton24.Visible = True
                Xp_buton25.Visible = True
                Xp_buton26.Visible = True
                Xp_buton27.Visible = True
                Xp_buton28.Visible = True
            Case Is = 29
                Xp_buton1.Visible = True
                Xp_buton2.Visible = True
                Xp_buton3.Visible = True
                Xp_buton4.Visible = True
                Xp_buton5.Visible = True
                Xp_buton6.Visible = True
                Xp_buton7.Visible = True
                Xp_buton8.Visible = True
                Xp_buton9.Visible = True
                Xp_buton10.Visible = True
                Xp_buton11.Visible = True
                Xp_buton12.Visible = True
                Xp_buton13.Visible = True
                Xp_buton14.Visible = True
                Xp_buton15.Visible = True
                Xp_buton16.Visible = True
                Xp_buton17.Visible = True
                Xp_buton18.Visible = True
                Xp_buton19.Visible = True
                Xp_buton20.Visible = True
                Xp_buton21.Visible = True
                Xp_buton22.Visible = True
                Xp_buton23.Visible = True
                Xp_buton24.Visible = True
                Xp_buton25.Visible = True
                Xp_buton26.Visible = True
                Xp_buton27.Visible = True
                Xp_buton28.Visible = True
                Xp_buton29.Visible = True
            Case Is = 30
                Xp_buton1.Visible = True
                Xp_buton2.Visible = True
                Xp_buton3.Visible = True
                Xp_buton4.Visible = True
                Xp_buton5.Visible = True
                Xp_buton6.Visible = True
                Xp_buton7.Visible = True
                Xp_buton8.Visible = True
                Xp_buton9.Visible = True
                Xp_buton10.Visible = True
                Xp_buton11.Visible = True
                Xp_buton12.Visible = True
                Xp_buton13.Visible = True
                Xp_buton14.Visible = True
                Xp_buton15.Visible = True
                Xp_buton16.Visible = True
                Xp_buton17.Visible = True
                Xp_buton18.Visible = True
                Xp_buton19.Visible = True
                Xp_buton20.Visible = True
                Xp_buton21.Visible = True
                Xp_buton22.Visible = True
                Xp_buton23.Visible = True
                Xp_buton24.Visible = True
                Xp_buton25.Visible = True
                Xp_buton26.Visible = True
                Xp_buton27.Visible = True
                Xp_buton28.Visible = True
                Xp_buton29.Visible = True
                Xp_buton30.Visible = True
            Case Is = 31
                Xp_buton1.Visible = True
                Xp_buton2.Visible = True
                Xp_buton3.Visible = True
                Xp_buton4.Visible = True
                Xp_buton5.Visible = True
                Xp_buton6.Visible = True
                Xp_buton7.Visible = True
                Xp_buton8.Visible = True
                Xp_buton9.Visible = True
                Xp_buton10.Visible = True
                Xp_buton11.Visible = True
                Xp_buton12.Visible = True
                Xp_buton13.Visible = True
                Xp_buton14.Visible = True
                Xp_buton15.Visible = True
                Xp_buton16.Visible = True
                Xp_buton17.Visible = True
                Xp_buton18.Visible = True
                Xp_buton19.Visible = True
                Xp_buton20.Visible = True
                Xp_buton21.Visible = True
                Xp_buton22.Visible = True
                Xp_buton23.Visible = True
                Xp_buton24.Visible = True
                Xp_buton25.Visible = True
                Xp_buton26.Visible = True
                Xp_buton27.Visible = True
                Xp_buton28.Visible = True
                Xp_buton29.Visible = True
                Xp_buton30.Visible = True
                Xp_buton31.Visible = True
            Case Is = 32
                Xp_buton1.Visible = True
                Xp_buton2.Visible = True
                Xp_buton3.Visible = True
                Xp_buton4.Visible = True
                Xp_buton5.Visible = True
                Xp_buton6.Visible = True
                Xp_buton7.Visible = True
                Xp_buton8.Visible = True
                Xp_buton9.Visible = True
                Xp_buton10.Visible = True
                Xp_buton11.Visible = True
                Xp_buton12.Visible = True
                Xp_buton13.Visible = True
                Xp_buton14.Visible = True
                Xp_buton15.Visible = True
                Xp_buton16.Visible = True
                Xp_buton17.Visible = True
                Xp_buton18.Visible = True
                Xp_buton19.Visible = True
                Xp_buton20.Visible = True
                Xp_buton21.Visible = True
                Xp_buton22.Visible = True
                Xp_buton23.Visible = True
                Xp_buton24.Visible = True
                Xp_buton25.Visible = True
                Xp_buton26.Visible = True
                Xp_buton27.Visible = True
                Xp_buton28.Visible = True
                Xp_buton29.Visible = True
                Xp_buton30.Visible = True
                Xp_buton31.Visible = True
                Xp_buton32.Visible = True
            Case Is = 33
                Xp_buton1.Visible = True
                Xp_buton2.Visible = True
                Xp_buton3.Visible = True
                Xp_buton4.Visible = True
                Xp_buton5.Visible = True
                Xp_buton6.Visible = True
                Xp_buton7.Visible = True
                Xp_buton8.Visible = True
                Xp_buton9.Visible = True
                Xp_buton10.Visible = True
                Xp_buton11.Visible = True
                Xp_buton12.Visible = True
                Xp_buton13.Visible = True
                Xp_buton14.Visible = True
                Xp_buton15.Visible = True
                Xp_buton16.Visible = True
                Xp_buton17.Visible = True
                Xp_buton18.Visible = True
                Xp_buton19.Visible = True
                Xp_buton20.Visible = True
                Xp_buton21.Visible = True
                Xp_buton22.Visible = True
                Xp_buton23.Visible = True
                Xp_buton24.Visible = True
                Xp_buton25.Visible = True
                Xp_buton26.Visible = True
                Xp_buton27.Visible = True
                Xp_buton28.Visible = True
                Xp_buton29.Visible = True
                Xp_buton30.Visible = True
                Xp_buton31.Visible = True
                Xp_buton32.Visible = True
                Xp_buton33.Visible = True
            Case Is = 34
                Xp_buton1.Visible = True
                Xp_buton2.Visible = True
                Xp_buton3.Visible = True
                Xp_buton4.Visible = True
                Xp_buton5.Visible = True
                Xp_buton6.Visible = True
                Xp_buton7.Visible = True
                Xp_buton8.Visible = True
                Xp_buton9.Visible = True
                Xp_buton10.Visible = True
                Xp_buton11.Visible = True
                Xp_buton12.Visible = True
                Xp_buton13.Visible = True
                Xp_buton14.Visible = True
                Xp_buton15.Visible = True
                Xp_buton16.Visible = True
                Xp_buton17.Visible = True
                Xp_buton18.Visible = True
                Xp_buton19.Visible = True
                Xp_buton20.Visible = True
                Xp_buton21.Visible = True
                Xp_buton22.Visible = True
                Xp_buton23.Visible = True
                Xp_buton24.Visible = True
                Xp_buton25.Visible = True
                Xp_buton26.Visible = True
                Xp_buton27.Visible = True
                Xp_buton28.Visible = True
                Xp_buton29.Visible = True
                Xp_buton30.Visible = True
                Xp_buton31.Visible = True
                Xp_buton32.Visible = True
                Xp_buton33.Visible = True
                Xp_buton34.Visible = True
            Case Is = 35
                Xp_buton1.Visible = True
                Xp_buton2.Visible = True
                Xp_buton3.Visible = True
                Xp_buton4.Visible = True
                Xp_buton5.Visible = True
                Xp_buton6.Visible = True
                Xp_buton7.Visible = True
                Xp_buton8.Visible = True
                Xp_buton9.Visible = True
                Xp_buton10.Visible = True
                Xp_buton11.Visible = True
                Xp_buton12.Visible = True
                Xp_buton13.Visible = True
                Xp_buton14.Visible = True
                Xp_buton15.Visible = True
                Xp_buton16.Visible = True
                Xp_buton17.Visible = True
                Xp_buton18.Visible = True
                Xp_buton19.Visible = True
                Xp_buton20.Visible = True
                Xp_buton21.Visible = True
                Xp_buton22.Visible = True
                Xp_buton23.Visible = True
                Xp_buton24.Visible = True
                Xp_buton25.Visible = True
                Xp_buton26.Visible = True
                Xp_buton27.Visible = True
                Xp_buton28.Visible = True
                Xp_buton29.Visible = True
                Xp_buton30.Visible = True
                Xp_buton31.Visible = True
                Xp_buton32.Visible = True
                Xp_buton33.Visible = True
                Xp_buton34.Visible = True
                Xp_buton35.Visible = True
            Case Is = 36
                Xp_buton1.Visible = True
                Xp_buton2.Visible = True
                Xp_buton3.Visible = True
                Xp_buton4.Visible = True
                Xp_buton5.Visible = True
                Xp_buton6.Visible = True
                Xp_buton7.Visible = True
                Xp_buton8.Visible = True
                Xp_buton9.Visible = True
                Xp_buton10.Visible = True
                Xp_buton11.Visible = True
                Xp_buton12.Visible = True
                Xp_buton13.Visible = True
                Xp_buton14.Visible = True
                Xp_buton15.Visible = True
                Xp_buton16.Visible = True
                Xp_buton17.Visible = True
                Xp_buton18.Visible = True
                Xp_buton19.Visible = True
                Xp_buton20.Visible = True
                Xp_buton21.Visible = True
                Xp_buton22.Visible = True
                Xp_buton23.Visible = True
                Xp_buton24.Visible = True
                Xp_buton25.Visible = True
                Xp_buton26.Visible = True
                Xp_buton27.Visible = True
                Xp_buton28.Visible = True
                Xp_buton29.Visible = True
                Xp_buton30.Visible = True
                Xp_buton31.Visible = True
                Xp_buton32.Visible = True
                Xp_buton33.Visible = True
                Xp_buton34.Visible = True
                Xp_buton35.Visible = True
                Xp_buton36.Visible = True
            Case Is = 37
                Xp_buton1.Visible = True
                Xp_buton2.Visible = True
                Xp_buton3.Visible = True
                Xp_buton4.Visible = True
                Xp_buton5.Visible = True
                Xp_buton6.Visible = True
                Xp_buton7.Visible = True
                Xp_buton8.Visible = True
                Xp_buton9.Visible = True
                Xp_buton10.Visible = True
                Xp_buton11.Visible = True
                Xp_buton12.Visible = True
                Xp_buton13.Visible = True
                Xp_buton14.Visible = True
                Xp_buton15.Visible = True
                Xp_buton16.Visible = True
                Xp_buton17.Visible = True
                Xp_buton18.Visible = True
                Xp_buton19.Visible = True
                Xp_buton20.Visible = True
                Xp_buton21.Visible = True
                Xp_buton22.Visible = True
                Xp_buton23.Visible = True
                Xp_buton24.Visible = True
                Xp_buton25.Visible = True
                Xp_buton26.Visible = True
                Xp_buton27.Visible = True
                Xp_buton28.Visible = True
                Xp_buton29.Visible = True
                Xp_buton30.Visible = True
                Xp_buton31.Visible = True
                Xp_buton32.Visible = True
                Xp_buton33.Visible = True
                Xp_buton34.Visible = True
                Xp_buton35.Visible = True
                Xp_buton36.Visible = True
                Xp_buton37.Visible = True
            Case Is = 38
                Xp_buton1.Visible = True
                Xp_buton2.Visible = True
                Xp_buton3.Visible = True
                Xp_buton4.Visible = True
                Xp_buton5.Visible = True
                Xp_buton6.Visible = True
                Xp_buton7.Visible = True
                Xp_buton8.Visible = True
                Xp_buton9.Visible = True
                Xp_buton10.Visible = True
                Xp_buton11.Visible = True
                Xp_buton12.Visible = True
                Xp_buton13.Visible = True
                Xp_buton14.Visible = True
                Xp_buton15.Visible = True
                Xp_buton16.Visible = True
                Xp_buton17.Visible = True
                Xp_buton18.Visible = True
                Xp_buton19.Visible = True
                Xp_buton20.Visible = True
                Xp_buton21.Visible = True
                Xp_buton22.Visible = True
                Xp_buton23.Visible = True
                Xp_buton24.Visible = True
                Xp_buton25.Visible = True
                Xp_buton26.Visible = True
                Xp_buton27.Visible = True
                Xp_buton28.Visible = True
                Xp_buton29.Visible = True
                Xp_buton30.Visible = True
                Xp_buton31.Visible = True
                Xp_buton32.Visible = True
                Xp_buton33.Visible = True
                Xp_buton34.Visible = True
                Xp_buton35.Visible = True
                Xp_buton36.Visible = True
                Xp_buton37.Visible = True
                Xp_buton38.Visible = True
            Case Is = 39
                Xp_buton1.Visible = True
                Xp_buton2.Visible = True
                Xp_buton3.Visible = True
                Xp_buton4.Visible = True
                Xp_buton5.Visible = True
                Xp_buton6.Visible = True
                Xp_buton7.Visible = True
                Xp_buton8.Visible = True
                Xp_buton9.Visible = True
                Xp_buton10.Visible = True
                Xp_buton11.Visible = True
                Xp_buton12.Visible = True
                Xp_buton13.Visible = True
                Xp_buton14.Visible = True
                Xp_buton15.Visible = True
                Xp_buton16.Visible = True
                Xp_buton17.Visible = True
                Xp_buton18.Visible = True
                Xp_buton19.Visible = True
                Xp_buton20.Visible = True
                Xp_buton21.Visible = True
                Xp_buton22.Visible = True
                Xp_buton23.Visible = True
                Xp_buton24.Visible = True
                Xp_buton25.Visible = True
                Xp_buton26.Visible = True
                Xp_buton27.Visible = True
                Xp_buton28.Visible = True
                Xp_buton29.Visible = True
                Xp_buton30.Visible = True
                Xp_buton31.Visible = True
                Xp_buton32.Visible = True
                Xp_buton33.Visible = True
                Xp_buton34.Visible = True
                Xp_buton35.Visible = True
                Xp_buton36.Visible = True
                Xp_buton37.Visible = True
                Xp_buton38.Visible = True
                Xp_buton39.Visible = True
            Case Is = 40
                Xp_buton1.Visible = True
                Xp_buton2.Visible = True
                Xp_buton3.Visible = True
                Xp_buton4.Visible = True
                Xp_buton5.Visible = True
                Xp_buton6.Visible = True
                Xp_buton7.Visible = True
                Xp_buton8.Visible = True
                Xp_buton9.Visible = True
                Xp_buton10.Visible = True
                Xp_buton11.Visible = True
                Xp_buton12.Visible = True
                Xp_buton13.Visible = True
                Xp_buton14.Visible = True
                Xp_buton15.Visible = True
                Xp_buton16.Visible = True
                Xp_buton17.Visible = True
                Xp_buton18.Visible = True
                Xp_buton19.Visible = True
                Xp_buton20.Visible = True
                Xp_buton21.Visible = True
                Xp_buton22.Visible = True
                Xp_buton23.Visible = True
                Xp_buton24.Visible = True
                Xp_buton25.Visible = True
                Xp_buton26.Visible = True
                Xp_buton27.Visible = True
                Xp_buton28.Visible = True
                Xp_buton29.Visible = True
                Xp_buton30.Visible = True
                Xp_buton31.Visible = True
                Xp_buton32.Visible = True
                Xp_buton33.Visible = True
                Xp_buton34.Visible = True
                Xp_buton35.Visible = True
                Xp_buton36.Visible = True
                Xp_buton37.Visible = True
                Xp_buton38.Visible = True
                Xp_buton39.Visible = True
                Xp_buton40.Visible = True
            Case Is = 41
                Xp_buton1.Visible = True
                Xp_buton2.Visible = True
                Xp_buton3.Visible = True
                Xp_buton4.Visible = True
                Xp_buton5.Visible = True
                Xp_buton6.Visible = True
                Xp_buton7.Visible = True
                Xp_buton8.Visible = True
                Xp_buton9.Visible = True
                Xp_buton10.Visible = True
                Xp_buton11.Visible = True
                Xp_buton12.Visible = True
                Xp_buton13.Visible = True
                Xp_buton14.Visible = True
                Xp_buton15.Visible = True
                Xp_buton16.Visible = True
                Xp_buton17.Visible = True
                Xp_buton18.Visible = True
                Xp_buton19.Visible = True
                Xp_buton20.Visible = True
                Xp_buton21.Visible = True
                Xp_buton22.Visible = True
                Xp_buton23.Visible = True
                Xp_buton24.Visible = True
                Xp_buton25.Visible = True
                Xp_buton26.Visible = True
                Xp_buton27.Visible = True
                Xp_buton28.Visible = True
                Xp_buton29.Visible = True
                Xp_buton30.Visible = True
                Xp_buton31.Visible = True
                Xp_buton32.Visible = True
                Xp_buton33.Visible = True
                Xp_buton34.Visible = True
                Xp_buton35.Visible = True
                Xp_buton36.Visible = True
                Xp_buton37.Visible = True
                Xp_buton38.Visible = True
                Xp_buton39.Visible = True
                Xp_buton40.Visible = True
                Xp_buton41.Visible = True
            ' A full page from Yukle, such as rows 1..42 or rows 43..84, arrives here with A = 42
            ' and shows every slot.
            Case Is = 42
                Xp_buton1.Visible = True
                Xp_buton2.Visible = True
                Xp_buton3.Visible = True
                Xp_buton4.Visible = True
                Xp_buton5.Visible = True
                Xp_buton6.Visible = True
                Xp_buton7.Visible = True
                Xp_buton8.Visible = True
                Xp_buton9.Visible = True
                Xp_buton10.Visible = True
                Xp_buton11.Visible = True
                Xp_buton12.Visible = True
                Xp_buton13.Visible = True
                Xp_buton14.Visible = True
                Xp_buton15.Visible = True
                Xp_buton16.Visible = True
                Xp_buton17.Visible = True
                Xp_buton18.Visible = True
                Xp_buton19.Visible = True
                Xp_buton20.Visible = True
                Xp_buton21.Visible = True
                Xp_buton22.Visible = True
                Xp_buton23.Visible = True
                Xp_buton24.Visible = True
                Xp_buton25.Visible = True
                Xp_buton26.Visible = True
                Xp_buton27.Visible = True
                Xp_buton28.Visible = True
                Xp_buton29.Visible = True
                Xp_buton30.Visible = True
                Xp_buton31.Visible = True
                Xp_buton32.Visible = True
                Xp_buton33.Visible = True
                Xp_buton34.Visible = True
                Xp_buton35.Visible = True
                Xp_buton36.Visible = True
                Xp_buton37.Visible = True
                Xp_buton38.Visible = True
                Xp_buton39.Visible = True
                Xp_buton40.Visible = True
                Xp_buton41.Visible = True
                Xp_buton42.Visible = True

            ' Any A outside 0..42, including a negative one, shows all 42 buttons.
            Case Else


                ' These slots keep whatever Text, Tag, font and colour they had, because GOSTER
                ' changes visibility only. Which slots are written afterwards depends on Yukle's
                ' own loop, not on this case.
                Xp_buton1.Visible = True
                Xp_buton2.Visible = True
                Xp_buton3.Visible = True
                Xp_buton4.Visible = True
                Xp_buton5.Visible = True
                Xp_buton6.Visible = True
                Xp_buton7.Visible = True
                Xp_buton8.Visible = True
                Xp_buton9.Visible = True
                Xp_buton10.Visible = True
                Xp_buton11.Visible = True
                Xp_buton12.Visible = True
                Xp_buton13.Visible = True
                Xp_buton14.Visible = True
                Xp_buton15.Visible = True
                Xp_buton16.Visible = True
                Xp_buton17.Visible = True
                Xp_buton18.Visible = True
                Xp_buton19.Visible = True
                Xp_buton20.Visible = True
                Xp_buton21.Visible = True
                Xp_buton22.Visible = True
                Xp_buton23.Visible = True
                Xp_buton24.Visible = True
                Xp_buton25.Visible = True
                Xp_buton26.Visible = True
                Xp_buton27.Visible = True
                Xp_buton28.Visible = True
                Xp_buton29.Visible = True
                Xp_buton30.Visible = True
                Xp_buton31.Visible = True
                Xp_buton32.Visible = True
                Xp_buton33.Visible = True
                Xp_buton34.Visible = True
                Xp_buton35.Visible = True
                Xp_buton36.Visible = True
                Xp_buton37.Visible = True
                Xp_buton38.Visible = True
                Xp_buton39.Visible = True
                Xp_buton40.Visible = True
                Xp_buton41.Visible = True
                Xp_buton42.Visible = True
        End Select

    End Sub

    ''' <summary>
    ''' Loads rows B to S of DTX into buttons 1 to S-B+1. B and S are 1-based and inclusive. Callers
    ''' keep the span at 42 rows or fewer, and S = B - 1 shows no buttons. Example: B=43, S=84 fills
    ''' all 42 buttons with rows 43..84.
    ''' </summary>
    Public Sub Yukle(ByVal B As Integer, ByVal S As Integer)
        ' GOSTER hides every button first, so slots left over from a fuller previous page do not
        ' stay visible.
        GOSTER(S - B + 1)
        Dim J As Integer
        Dim I As Integer = 0
        Dim X As New xp_buton

        ' When S is less than B, as with B=1 and S=0 for an empty branch, the loop body never runs
        ' and no slot is written. The arrow checks and X_Eyaz_Olay below still run in that case.
        For J = B To S
            I = I + 1
            Select Case I
                Case Is = 1
                    X = Xp_buton1
                Case Is = 2
                    X = Xp_buton2
                Case Is = 3
                    X = Xp_buton3
                Case Is = 4
                    X = Xp_buton4
                Case Is = 5
                    X = Xp_buton5
                Case Is = 6
                    X = Xp_buton6
                Case Is = 7
                    X = Xp_buton7
                Case Is = 8
                    X = Xp_buton8
                Case Is = 9
                    X = Xp_buton9
                Case Is = 10
                    X = Xp_buton10
                Case Is = 11
                    X = Xp_buton11
                Case Is = 12
                    X = Xp_buton12
                Case Is = 13
                    X = Xp_buton13
                Case Is = 14
                    X = Xp_buton14
                Case Is = 15
                    X = Xp_buton15
                Case Is = 16
                    X = Xp_buton16
                Case Is = 17
                    X = Xp_buton17
                Case Is = 18
                    X = Xp_buton18
                Case Is = 19
                    X = Xp_buton19
                Case Is = 20
                    X = Xp_buton20
                Case Is = 21
                    X = Xp_buton21
                Case Is = 22
                    X = Xp_buton22
                Case Is = 23
                    X = Xp_buton23
                Case Is = 24
                    X = Xp_buton24
                Case Is = 25
                    X = Xp_buton25
                Case Is = 26
                    X = Xp_buton26
                Case Is = 27
                    X = Xp_buton27
                Case Is = 28
                    X = Xp_buton28
                Case Is = 29
                    X = Xp_buton29
                Case Is = 30
                    X = Xp_buton30
                Case Is = 31
                    X = Xp_buton31
                Case Is = 32
                    X = Xp_buton32
                Case Is = 33
                    X = Xp_buton33
                Case Is = 34
                    X = Xp_buton34
                Case Is = 35
                    X = Xp_buton35
                Case Is = 36
                    X = Xp_buton36
                Case Is = 37
                    X = Xp_buton37
                Case Is = 38
                    X = Xp_buton38
                Case Is = 39
                    X = Xp_buton39
                Case Is = 40
                    X = Xp_buton40
                Case Is = 41
                    X = Xp_buton41
                Case Is = 42
                    X = Xp_buton42

            End Select

            ' J - 1 turns the 1-based row number into the zero-based DataTable row index. Tag
            ' holds the a_id that X_Click later passes on.
            X.Button1.Text = NULA(DTX, J - 1, "a_adi")
            ' Tag receives the NULA reading of a_id in the same way that Text receives a_adi.
            ' X_Click turns that Tag back into a number with Val. The Enter lookup in
            ' TextBox1_KeyPress reads a_id with NULN instead, so the two paths reach the id in
            ' different ways.
            X.Button1.Tag = NULA(DTX, J - 1, "a_id")

            ' "BOŞ" and "REZERVE" rows are drawn regular on Transparent, which X_Click reads as free
            ' and reports as "B". The same 42 buttons are reused for every page, so each style
            ' X_Click reads has to be set again on every load.
            If NULA(DTX, J - 1, "a_durum") = "BOŞ" Or NULA(DTX, J - 1, "a_durum") = "REZERVE" Then
                ' A Static local is created once per ButMasa instance, on the first pass that
                ' reaches this line. The same Font object is then shared by every free-looking
                ' slot on this load and on all later loads, instead of a new Font being built for
                ' each row.
                Static xFont As New Font("Arial", 10, FontStyle.Regular)
                X.Button1.Font = xFont
                X.Button1.BackColor = Color.Transparent


            End If
            ' "DOLU" rows are drawn bold on Yellow, which X_Click reports as "D". A row whose
            ' status is none of these values keeps the font and colour its button had from an
            ' earlier load.
            If NULA(DTX, J - 1, "a_durum") = "DOLU" Then
                ' As with xFont, this bold Font is made once per ButMasa instance and reused for
                ' every occupied row on every page.
                Static xFontKalin As New Font("Arial", 10, FontStyle.Bold)
                X.Button1.Font = xFontKalin
                ' Both Font and BackColor are written here. A slot that showed a free row on the
                ' previous page therefore takes on both parts of the occupied look.
                X.Button1.BackColor = Color.Yellow
            End If
        Next J

        ' With 42 rows or fewer everything fits on one page, so both arrows are hidden.
        If MX <= 42 Then
            ' Hiding both arrows covers any branch that fits on one page, including an empty one.
            ' It also covers a reload through Sec_Click or Yukle_0Sifir after a larger branch had
            ' left an arrow visible.
            Sola.Visible = False
            Saga.Visible = False
        End If

        ' The right arrow shows only while rows remain after PS. The left arrow shows only when
        ' the page does not start at row 1. Example: MX=100, PB=43, PS=84 shows both.
        If MX > 42 Then
            ' PS < MX holds while any row lies after the current page. Example with MX=100: PS=84
            ' shows Saga, and PS=100 on the last page hides it, so Saga_Click is not offered where
            ' it would only redraw the same page.
            If PS < MX Then
                Saga.Visible = True
            Else
                ' Saga.Visible is written in both branches, so a right arrow left visible by the
                ' previous page is cleared once the last page is reached.
                Saga.Visible = False
            End If
            ' Page starts are 1, 43, 85 and so on, so PB > 1 holds on every page except the first.
            ' Example: after one Saga_Click, PB=43 shows Sola, and a Sola_Click back to PB=1 hides
            ' it again.
            If PB > 1 Then
                Sola.Visible = True
            Else
                Sola.Visible = False
            End If
        End If

        ' Veri is ByRef, so a handler may replace the table DTX refers to. The buttons drawn above
        ' are not redrawn from it.
        RaiseEvent X_Eyaz_Olay(DTX)

    End Sub

    ''' <summary>
    ''' Reads every table of branch xSube, ordered by a_sira, into DTX and shows the first page.
    ''' xSube is kept so Sec can reload the same branch.
    ''' </summary>
    Public Sub Yukle_0Sifir(ByVal xSube As Long)
        ' xlsube is written before the query runs, so from here on it names this branch for
        ' Sec_Click, whatever the query returns.
        xlsube = xSube
        Dim Yazi As String = ""
        Dim SQLTAB As New DataTable
        Dim I As Integer = 0
        Dim X As Integer = 0

        Yazi = ""
        Yazi = ""
        ' Yukle reads a_adi, a_id and a_durum from these columns. a_sira orders the rows, and
        ' a_kod is the column that the Enter lookup in TextBox1_KeyPress searches.
        Yazi = "SELECT a_id, a_kod, a_adi, a_sira, a_durum"
        ' KUL.tfrm is put in front of the table name, so the queried table depends on that prefix.
        Yazi = Yazi & " FROM " & KUL.tfrm & "men_masa"
        ' xSube is a Long, so only its digits go into the SQL text.
        Yazi = Yazi & " WHERE(a_sube = " & xSube & ")"
        ' ORDER BY a_sira fixes which rows fall on which page, because pages are cut from DTX in
        ' row order. Rows that share an a_sira value may come back in either order, since SQL
        ' leaves ties unordered.
        Yazi = Yazi & " ORDER BY a_sira"
        ' DTX is replaced here, and all page indexes below are rebuilt from its row count.
        DTX = SQL_TABLO(Yazi, "v", False, False, False)
        ' X is the row count of the new DTX. Every page bound set below comes from it.
        X = DTX.Rows.Count
        ' The first page is rows 1 to the smaller of the count and 42. Example: 100 rows gives
        ' PB=1, PS=42, MX=100. No rows gives PB=1, PS=0, which Yukle shows as no buttons with both
        ' arrows hidden.
        If X > 42 Then
            PB = 1
            ' PS = 42 caps the first page at the number of slots. Example: with 100 rows, this
            ' page holds rows 1..42, and Saga_Click then gives 43..84 and 85..100.
            PS = 42
        Else
            ' This branch also takes a branch of exactly 42 rows. That gives PB=1 and PS=42, the
            ' same as a full first page, and with MX=42 Yukle then hides both arrows.
            PB = 1
            PS = X

        End If
        ' MX is set before the call to Yukle because Yukle judges the arrows by it. If it were set
        ' after the call, the arrows would be chosen from the previous branch's row count.
        MX = X
        ' This draws the first page and, at the end of Yukle, raises X_Eyaz_Olay with the newly
        ' read DTX.
        Yukle(PB, PS)
    End Sub

    ''' <summary>
    ''' Toggles the code-lookup box. Focus moves into the text box so typed or keypad input lands
    ''' there.
    ''' </summary>
    Private Sub Klavye_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Klavye.Click
        ' The two tests cover both values Visible can take, so each click flips the box exactly
        ' once.
        If GroupBox1.Visible = True Then
            GroupBox1.Visible = False
        ElseIf GroupBox1.Visible = False Then
            GroupBox1.Visible = True
            ' Focus is called only after the box has been made visible. A hidden control cannot
            ' take focus, so these two lines have to stay in this order.
            TextBox1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Only the event is raised here. The panel, DTX and the page indexes are left as they are, and
    ''' what happens next is up to the handler of X_Eyaz_Kirmizi_Cik.
    ''' </summary>
    Private Sub Kapat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Kapat.Click
        RaiseEvent X_Eyaz_Kirmizi_Cik("S")
    End Sub

    ''' <summary>
    ''' Steps one page back. Page starts are 1, 43, 85 and so on, so PB - 42 lands on the previous
    ''' page start and PS becomes that page's last row. Example: PB=85, PS=100 becomes PB=43, PS=84.
    ''' </summary>
    Private Sub Sola_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sola.Click
        ' The PB > 1 guard keeps the first page from stepping back. From any later page start,
        ' subtracting 42 lands on the page start before it and never goes below 1. Example: PB=85
        ' becomes 43, and PB=43 becomes 1.
        If PB > 1 Then
            PB = PB - 42
            ' PS is set to a full 42-row page because every page before the current one is full;
            ' only the last page of a branch can be short. Example: PB=43 gives PS=84.
            PS = PB + 41
        End If

        ' A PB of 0 would come from PB = 42 before the step. This check moves it to row 1, which
        ' keeps PB a valid 1-based row number for Yukle.
        If PB = 0 Then
            PB = 1
        End If
        ' On the first page PB stays 1, PS is unchanged, and the same page is redrawn.
        Yukle(PB, PS)

    End Sub

    ''' <summary>
    ''' Steps one page forward from the row after PS. The new page ends at the smaller of PB + 41
    ''' and MX. Example with MX=100: PS=42 gives rows 43..84, then PS=84 gives rows 85..100.
    ''' </summary>
    Private Sub Saga_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Saga.Click
        ' PS < MX means rows remain after the page. Otherwise PB and PS stay as they are.
        If PS < MX Then
            PB = PS + 1
            ' MX - PB is one less than the number of rows from PB to MX, so this test asks for at
            ' least 43 remaining rows. When exactly 42 remain, both branches give the same end.
            ' Example: MX=84, PB=43 gives MX - PB = 41, so PS = MX = 84, which equals PB + 41.
            If MX - PB >= 42 Then
                PS = PB + 41
            Else
                PS = MX
            End If
        End If
        ' On the last page PB and PS are unchanged and the same page is redrawn.
        Yukle(PB, PS)
    End Sub

    ''' <summary>
    ''' ButMasa_Load attaches this handler to the Button1 of each of the 42 slots. One method
    ''' therefore serves every slot and tells them apart only by sender. The Tag and Text it reads
    ''' are those written by the last Yukle, so a click reports the row that was in that slot when
    ''' the page was drawn, not the row's current status in the database.
    ''' </summary>
    Private Sub X_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The button colour is the only record of table status here. Transparent raises "B",
        ' Yellow raises "D", and any other colour raises nothing, so changing the colours set in
        ' Yukle changes which event fires. sender is the inner Button1 of an xp_buton, reached
        ' late-bound.
        If CType(sender.BackColor, Color) = Color.Transparent Then
            ' Val turns the Tag text back into a number. Tag text that does not start with digits
            ' gives 0.
            RaiseEvent X_Eyaz_Sec("B", Val(sender.TAG), sender.TEXT)

        ElseIf CType(sender.BackColor, Color) = Color.Yellow Then
            ' A slot whose row had none of the known statuses keeps its colour from an earlier
            ' load. If it never held a known status, it keeps its starting colour, and a click on
            ' it raises nothing.
            RaiseEvent X_Eyaz_Sec("D", Val(sender.TAG), sender.TEXT)
        End If

    End Sub

    ''' <summary>
    ''' Button1 is a child of each xp_buton, so its Click is wired here by hand instead of through
    ''' Handles. Adding a button slot means adding it here as well as in GIZLE, GOSTER and Yukle.
    ''' </summary>
    Private Sub ButMasa_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' AddHandler adds a subscription each time it runs, so a click calls X_Click once only as
        ' long as these lines run once per control. The sender passed is Button1 itself, which is
        ' why X_Click reads BackColor, Tag and Text straight from sender.
        AddHandler Xp_buton1.Button1.Click, AddressOf X_Click
        AddHandler Xp_buton2.Button1.Click, AddressOf X_Click
        AddHandler Xp_buton3.Button1.Click, AddressOf X_Click
        AddHandler Xp_buton4.Button1.Click, AddressOf X_Click
        AddHandler Xp_buton5.Button1.Click, AddressOf X_Click
        AddHandler Xp_buton6.Button1.Click, AddressOf X_Click
        AddHandler Xp_buton7.Button1.Click, AddressOf X_Click
        AddHandler Xp_buton8.Button1.Click, AddressOf X_Click
        AddHandler Xp_buton9.Button1.Click, AddressOf X_Click
        AddHandler Xp_buton10.Button1.Click, AddressOf X_Click
        AddHandler Xp_buton11.Button1.Click, AddressOf X_Click
        AddHandler Xp_buton12.Button1.Click, AddressOf X_Click
        AddHandler Xp_buton13.Button1.Click, AddressOf X_Click
        AddHandler Xp_buton14.Button1.Click, AddressOf X_Click
        AddHandler Xp_buton15.Button1.Click, AddressOf X_Click
        AddHandler Xp_buton16.Button1.Click, AddressOf X_Click
        AddHandler Xp_buton17.Button1.Click, AddressOf X_Click
        AddHandler Xp_buton18.Button1.Click, AddressOf X_Click
        AddHandler Xp_buton19.Button1.Click, AddressOf X_Click
        AddHandler Xp_buton20.Button1.Click, AddressOf X_Click
        AddHandler Xp_buton21.Button1.Click, AddressOf X_Click
        AddHandler Xp_buton22.Button1.Click, AddressOf X_Click
        AddHandler Xp_buton23.Button1.Click, AddressOf X_Click
        AddHandler Xp_buton24.Button1.Click, AddressOf X_Click
        AddHandler Xp_buton25.Button1.Click, AddressOf X_Click
        AddHandler Xp_buton26.Button1.Click, AddressOf X_Click
        AddHandler Xp_buton27.Button1.Click, AddressOf X_Click
        AddHandler Xp_buton28.Button1.Click, AddressOf X_Click
        AddHandler Xp_buton29.Button1.Click, AddressOf X_Click
        AddHandler Xp_buton30.Button1.Click, AddressOf X_Click
        AddHandler Xp_buton31.Button1.Click, AddressOf X_Click
        AddHandler Xp_buton32.Button1.Click, AddressOf X_Click
        AddHandler Xp_buton33.Button1.Click, AddressOf X_Click
        AddHandler Xp_buton34.Button1.Click, AddressOf X_Click
        AddHandler Xp_buton35.Button1.Click, AddressOf X_Click
        AddHandler Xp_buton36.Button1.Click, AddressOf X_Click
        AddHandler Xp_buton37.Button1.Click, AddressOf X_Click
        AddHandler Xp_buton38.Button1.Click, AddressOf X_Click
        AddHandler Xp_buton39.Button1.Click, AddressOf X_Click
        AddHandler Xp_buton40.Button1.Click, AddressOf X_Click
        AddHandler Xp_buton41.Button1.Click, AddressOf X_Click
        AddHandler Xp_buton42.Button1.Click, AddressOf X_Click
    End Sub

    ''' <summary>
    ''' Re-reads the current branch from the database, so status changes show up and the view
    ''' returns to page 1. Before any Yukle_0Sifir call, xlsube is 0 and this queries branch 0.
    ''' </summary>
    Private Sub Sec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sec.Click
        ' This goes through the full Yukle_0Sifir path. DTX is replaced, PB, PS and MX are
        ' rebuilt, the first page is drawn, and X_Eyaz_Olay fires again.
        Yukle_0Sifir(xlsube)
    End Sub

    ''' <summary>
    ''' Enter looks up a single table by its exact a_kod and reports it through X_Eyaz_Sec. Other
    ''' keys only type into the box.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Chr(13) is the carriage return that the Enter key delivers to KeyPress. Any other key
        ' skips the whole block.
        If e.KeyChar = Chr(13) Then
            Dim DT As New DataTable
            Dim Yazi As String = ""
            Yazi = ""
            Yazi = ""
            Yazi = "SELECT a_id, a_kod, a_adi, a_sira, a_durum"
            ' The table name is built with the same KUL.tfrm prefix as in Yukle_0Sifir, so both
            ' read the same table. The filter below is on a_kod alone, with no a_sube condition.
            Yazi = Yazi & " FROM " & KUL.tfrm & "men_masa"
            ' Single quotes are doubled so the typed code stays inside the SQL string literal.
            Yazi = Yazi & " WHERE(a_kod = '" & Replace(TextBox1.Text, "'", "''") & "')"
            Yazi = Yazi & " ORDER BY a_sira"

            ' DT is local, so this lookup leaves DTX, PB, PS, MX and the buttons untouched. The
            ' panel is not redrawn, and no X_Eyaz_Olay is raised.
            DT = SQL_TABLO(Yazi, "v", False, False, False)

            ' No match raises nothing and leaves the typed text in place.
            If DT.Rows.Count = 0 Then
            Else
                ' Only the first matching row by a_sira is used. "REZERVE" is reported as "B"
                ' here, as Yukle also draws it as free.
                If NULA(DT, 0, "a_durum") = "BOŞ" Or NULA(DT, 0, "a_durum") = "REZERVE" Then
                    ' NULN supplies a_id for the Long parameter here, while X_Click reaches the id
                    ' through Val on the Tag text.
                    RaiseEvent X_Eyaz_Sec("B", NULN(DT, 0, "a_id"), NULA(DT, 0, "a_adi"))
                End If
                ' A status that matches neither test raises nothing, as with an unknown colour in
                ' X_Click. The status here comes straight from the database when Enter is pressed,
                ' not from the colours on the panel.
                If NULA(DT, 0, "a_durum") = "DOLU" Then
                    RaiseEvent X_Eyaz_Sec("D", NULN(DT, 0, "a_id"), NULA(DT, 0, "a_adi"))
                End If
            End If
            ' Handled stays False, so the Enter key is not suppressed and the TextBox still
            ' processes it.
            e.Handled = False
        End If
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub
End Class
