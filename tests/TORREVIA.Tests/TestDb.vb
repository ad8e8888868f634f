' The tests share eyaz's global state (B_SQL, KUL), so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Fresh stand-in database for a test, and the answers to the message boxes a job opens.
''' </summary>
Public Module TestDb

    ''' <summary>
    ''' Points eyaz at a new empty catalog in a new temporary folder (provider SQL_TUR from the
    ''' tests' App.config), with company 001 / period 01 as the working prefixes and the program's
    ''' culture (Turkish, "." decimal, "," group). Returns the folder.
    ''' </summary>
    Public Function Yeni(Optional ByVal Katalog As String = "TORREVIA") As String
        Dim KLASOR As String = Path.Combine(Path.GetTempPath(), "torrevia-test-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(KLASOR)
        eyaz.eyazdll4.SQL_TUR = System.Configuration.ConfigurationManager.AppSettings("SQL_TUR")
        eyaz.eyazdll4.B_SQL = "Data Source=" & KLASOR & ";Initial Catalog=" & Katalog
        eyaz.eyazdll4.KUL.tfrm = "tbl_001_"
        eyaz.eyazdll4.KUL.tper = "tbl_001_01_"
        Dim K As New Globalization.CultureInfo("tr-TR")
        K.NumberFormat.NumberDecimalSeparator = "."
        K.NumberFormat.NumberGroupSeparator = ","
        Threading.Thread.CurrentThread.CurrentCulture = K
        Cevaplar.Clear() : Mesajlar.Clear() : Beklenmeyen.Clear() : Bekleyenler.Clear()
        Return KLASOR
    End Function

    ''' <summary>
    ''' A new database with the program's tables, as ANA's "Tabloları Oluştur" then "Tabloları
    ''' Güncelle" make them. Returns the folder.
    ''' </summary>
    Public Function Kur() As String
        Dim KLASOR As String = Yeni()
        TORREVIA.dbmodul.Db_olustur()
        TORREVIA.dbmodul.Db_Guncelle()
        Return KLASOR
    End Function

    Private ReadOnly Bekleyenler As New List(Of KeyValuePair(Of Type, Action(Of Form)))

    ''' <summary>
    ''' Runs Islem once on the next form of type T that is shown (a dialog that a job opens with
    ''' ShowDialog), as a person would fill it in and press its buttons. Islem runs from the
    ''' dialog's own message loop, not in the watching timer's tick (Mono fires no tick while one
    ''' runs), so the message boxes and dialogs it opens in turn are answered too.
    ''' </summary>
    Public Sub Acilinca(Of T As Form)(ByVal Islem As Action(Of T))
        Bekleyenler.Add(New KeyValuePair(Of Type, Action(Of Form))(GetType(T), Sub(F) F.BeginInvoke(Islem, F)))
        Izle()
    End Sub

    ''' <summary>
    ''' Runs Ac, which opens the dialog of type T, and Islem on that dialog; what fails in Islem
    ''' closes the dialog and is thrown here.
    ''' </summary>
    Public Sub Diyalog(Of T As Form)(ByVal Ac As Action, ByVal Islem As Action(Of T))
        Dim HATA As Exception = Nothing
        Acilinca(Of T)(Sub(F)
                           Try
                               Islem(F)
                           Catch ex As Exception
                               HATA = ex
                               F.Dispose()
                           End Try
                       End Sub)
        Ac()
        Bekle()
        If HATA IsNot Nothing Then Throw New Exception("In " & GetType(T).Name, HATA)
    End Sub

    ''' <summary>Clicks a cell of a plain grid as the mouse does (CurrentCell, then CellClick).</summary>
    Public Sub Hucre_Tikla(ByVal G As DataGridView, ByVal Kolon As String, ByVal Satir As Integer)
        G.CurrentCell = G(Kolon, Satir)
        GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(G, {New DataGridViewCellEventArgs(G.Columns(Kolon).Index, Satir)})
    End Sub

    ''' <summary>
    ''' The main window, shown as the start shows it, with the working company's prefixes in Genel
    ''' (ApplicationEvents.vb); it opens the caller-ID listener as its MDI child.
    ''' </summary>
    Public Function Ana() As TORREVIA.ANA
        TORREVIA.Genel.AFRM = eyaz.KUL.tfrm
        TORREVIA.Genel.APER = eyaz.KUL.tper
        If Not TORREVIA.Genel.F_Ana.Visible Then TORREVIA.Genel.F_Ana.Show()
        Bekle(100)
        Return TORREVIA.Genel.F_Ana
    End Function

    ''' <summary>The open MDI child of the main window of type T.</summary>
    Public Function Acik(Of T As Form)() As T
        For Each F As Form In TORREVIA.Genel.F_Ana.MdiChildren
            If TypeOf F Is T AndAlso Not F.IsDisposed Then Return F
        Next
        Return Nothing
    End Function

    ''' <summary>Column D of a query's first row, on the main connection or on Baglanti.</summary>
    Public Function Deger(ByVal Sql As String, Optional ByVal Baglanti As String = Nothing) As String
        If Baglanti Is Nothing Then Return eyaz.NULA(eyaz.SQL_TABLO(Sql, "T", False, False, False), 0, "D")
        Return eyaz.NULA(eyaz.SQL_TABLO_2005(Baglanti, Sql, "T", False, False, False, False), 0, "D")
    End Function

    ''' <summary>Pumps the message loop for a while, so timers, dialogs and their answers run.</summary>
    Public Sub Bekle(Optional ByVal Ms As Integer = 300)
        Izle()
        Dim SON As Date = Now.AddMilliseconds(Ms)
        While Now < SON
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub

    Private ReadOnly Cevaplar As New Queue(Of String)
    <ThreadStatic> Private Saat As Timer
    ''' <summary>The texts of the message boxes answered so far.</summary>
    Public ReadOnly Mesajlar As New List(Of String)
    ''' <summary>The texts of the message boxes that opened with no answer queued.</summary>
    Public ReadOnly Beklenmeyen As New List(Of String)

    ''' <summary>
    ''' Queues answers: the next message boxes (eyaz.MesajKutusu) that open are answered, in
    ''' order, by clicking the button with that caption ("Tamam", "Evet", "Hayır").
    ''' </summary>
    Public Sub Cevapla(ByVal ParamArray Dugmeler() As String)
        For Each D As String In Dugmeler
            Cevaplar.Enqueue(D)
        Next
        Izle()
    End Sub

    ''' <summary>Starts watching for message boxes (Cevapla does it too).</summary>
    Public Sub Izle()
        If Saat Is Nothing Then
            Saat = New Timer With {.Interval = 50}
            AddHandler Saat.Tick, AddressOf Tikla
            Saat.Start()
        End If
    End Sub

    Private Sub Tikla(ByVal sender As Object, ByVal e As EventArgs)
        ' What Application.Idle does in the running program (ApplicationEvents.vb).
        TORREVIA.My.MyApplication.Modal_Bitti(Nothing, Nothing)
        For Each F As Form In Application.OpenForms
            For I As Integer = 0 To Bekleyenler.Count - 1
                If F.Visible AndAlso Bekleyenler(I).Key.IsInstanceOfType(F) Then
                    Dim ISLEM As Action(Of Form) = Bekleyenler(I).Value
                    Bekleyenler.RemoveAt(I)
                    ISLEM(F)
                    Return
                End If
            Next
        Next
        For Each F As Form In Application.OpenForms
            If TypeOf F Is eyaz.MesajKutusu AndAlso F.Visible Then
                Dim YAZI As String = "", DUGME As Button = Nothing
                For Each C As Control In F.Controls
                    If TypeOf C Is Label Then YAZI = C.Text
                    If TypeOf C Is Button AndAlso Cevaplar.Count > 0 AndAlso C.Text = Cevaplar.Peek() Then DUGME = C
                Next
                If DUGME IsNot Nothing Then
                    Cevaplar.Dequeue()
                    Mesajlar.Add(YAZI)
                    DUGME.PerformClick()
                Else
                    ' A box no answer was queued for is closed (answer XL_Hayir) so the test does
                    ' not hang, and noted for the test to see.
                    Beklenmeyen.Add(YAZI)
                    F.Close()
                End If
                Return
            End If
        Next
    End Sub

End Module

''' <summary>
''' A test class whose forms' handler exceptions fail the test: unhandled, they would open Mono's
''' error dialog and stop the run.
''' </summary>
Public MustInherit Class FormTestleri
    Implements IDisposable

    Private ReadOnly Hatalar As New List(Of Exception)
    Private Sub Hata(ByVal sender As Object, ByVal e As Threading.ThreadExceptionEventArgs)
        Hatalar.Add(e.Exception)
    End Sub
    Public Sub New()
        AddHandler Application.ThreadException, AddressOf Hata
    End Sub
    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        RemoveHandler Application.ThreadException, AddressOf Hata
        If Hatalar.Count > 0 Then Throw New Exception("Error in a form", Hatalar(0))
    End Sub
End Class
