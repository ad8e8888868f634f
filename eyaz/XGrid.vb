''' <summary>
''' A grid over a DataTable: the columns are queued by X_Kolon_Ekle and built by X_Tasarim_Yukle,
''' rows are addressed by their displayed index, and the focused row is X_Secili_Satir
''' (-2147483648 when there is none).
''' </summary>
Public Class XGrid
    Inherits UserControl

    ''' <summary>
    ''' The value X_Secili_Satir gives when no cell is current. It is also the first OncekiSatir, so
    ''' the first real focus counts as a change.
    ''' </summary>
    Private Const GecersizSatir As Integer = Integer.MinValue
    Public ReadOnly Izgara As New DataGridView
    Public ReadOnly GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Public WithEvents MenuItem28 As New MenuItem("Filtrele")
    ''' <summary>
    ''' Stored as set. Unlike RowCount, it neither reads nor changes the grid's rows.
    ''' </summary>
    Public Property X_RowCount As Integer

    Public Event XGrid_Click(ByVal sender As Object, ByVal e As EventArgs)
    Public Event XGrid_DoubleClick(ByVal sender As Object, ByVal e As EventArgs)
    Public Event XGrid_RowCellClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs)
    Public Event XGrid_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs)
    Public Event XGrid_FocusedColumnChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs)

    Private _DataSource As Object
    ''' <summary>
    ''' A new view is made for each DataTable given to DataSource, and Nothing for any other source.
    ''' The filter menu does nothing without it.
    ''' </summary>
    Private Gorunum As DataView
    ''' <summary>
    ''' Columns wait here from X_Kolon_Ekle until X_Tasarim_Yukle moves them into the grid.
    ''' </summary>
    Private ReadOnly Kolonlar As New List(Of DataGridViewColumn)
    ''' <summary>
    ''' The last row and column reported through the focus events. Each event fires only when the
    ''' current value differs from these.
    ''' </summary>
    Private OncekiSatir As Integer = GecersizSatir
    Private OncekiSutun As Integer = -1
    ''' <summary>
    ''' True while DataSource rebinds, so the grid's own CurrentCellChanged calls raise no events
    ''' meanwhile.
    ''' </summary>
    Private Yukleniyor As Boolean

    Public Sub New()
        With Izgara
            .Dock = DockStyle.Fill
            ' Only queued columns are shown. Fields without one stay bound and readable through
            ' Hucre.
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .ContextMenu = New ContextMenu(New MenuItem() {MenuItem28})
        End With
        GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView(Izgara)
        AddHandler Izgara.CurrentCellChanged, AddressOf Izgara_CurrentCellChanged
        AddHandler Izgara.CellClick, AddressOf Izgara_CellClick
        AddHandler Izgara.CellDoubleClick, AddressOf Izgara_CellDoubleClick
        ' Keys typed in the inner grid are raised as this control's own KeyDown and KeyPress, so
        ' handlers on XGrid see them.
        AddHandler Izgara.KeyDown, Sub(S As Object, E As KeyEventArgs) OnKeyDown(E)
        AddHandler Izgara.KeyPress, Sub(S As Object, E As KeyPressEventArgs) OnKeyPress(E)
        Controls.Add(Izgara)
    End Sub

    ''' <summary>
    ''' A DataTable is shown through a view of its own, which the filter acts on. New data focuses
    ''' its first row and raises the focus events once.
    ''' </summary>
    Public Property DataSource As Object
        Get
            Return _DataSource
        End Get
        Set(ByVal value As Object)
            _DataSource = value
            ' A fresh view means any earlier RowFilter is dropped whenever the data is reassigned,
            ' including by X_Tasarim_Yukle.
            Gorunum = If(TypeOf value Is DataTable, New DataView(CType(value, DataTable)), Nothing)
            Yukleniyor = True
            Izgara.DataSource = If(Gorunum, value)
            ' Focuses row 0 when binding left no current cell. This does nothing for an empty
            ' table or when no column is visible.
            If Izgara.CurrentCell Is Nothing Then X_Secili_Satir = 0
            Yukleniyor = False
            ' After binding, X_Secili_Satir is either a row index of 0 or more or GecersizSatir,
            ' and neither equals -1. So the call below always raises FocusedRowChanged exactly
            ' once. FocusedColumnChanged is raised only if the column differs.
            OncekiSatir = -1
            Izgara_CurrentCellChanged(Izgara, EventArgs.Empty)
        End Set
    End Property

    ''' <summary>The arguments are those of the project's IZGARA2.Kolon_Ekle; CT "T" is a text column.</summary>
    Public Sub X_Kolon_Ekle(ByVal CT As String, ByVal Sira As Integer, ByVal Baslik As String, ByVal Alan As String, ByVal Boy As Integer, ByVal SahaBoy As Integer, ByVal Bos As String, ByVal _Format As String, ByVal Yon As Integer, ByVal SaltOku As Boolean, ByVal Goster As Boolean, ByVal FR As Color, ByVal YR As Color, ByVal Siralama As DataGridViewColumnSortMode, ByVal Fnt As Font)
        ' Any other CT queues nothing, so that field gets no column.
        If CT <> "T" Then Exit Sub
        Dim K As New DataGridViewTextBoxColumn
        K.Name = Alan
        K.DataPropertyName = Alan
        K.HeaderText = Baslik
        ' Tag holds Sira so that X_Tasarim_Yukle can order the columns.
        K.Tag = Sira
        ' A width below MinimumWidth is not accepted by the column, so Boy 0 gives the minimum
        ' width instead.
        K.Width = Math.Max(Boy, K.MinimumWidth)
        ' When SahaBoy is 0 or less, the default input length stays.
        If SahaBoy > 0 Then K.MaxInputLength = SahaBoy
        K.ReadOnly = SaltOku
        K.Visible = Goster
        K.SortMode = Siralama
        K.DefaultCellStyle.NullValue = Bos
        K.DefaultCellStyle.Format = _Format
        ' Yon is used as a DataGridViewContentAlignment value.
        K.DefaultCellStyle.Alignment = Yon
        K.DefaultCellStyle.BackColor = FR
        K.DefaultCellStyle.ForeColor = YR
        K.DefaultCellStyle.Font = Fnt
        Kolonlar.Add(K)
    End Sub

    ''' <summary>Replaces the grid's columns with the queued ones, in their Sira order.</summary>
    Public Sub X_Tasarim_Yukle()
        Izgara.Columns.Clear()
        ' List.Sort is not stable, so columns with equal Sira may land in either order.
        Kolonlar.Sort(Function(A, B) CInt(A.Tag).CompareTo(CInt(B.Tag)))
        Izgara.Columns.AddRange(Kolonlar.ToArray())
        ' The queue is emptied, so the next design starts from nothing.
        Kolonlar.Clear()
        ' Rebinding lets the new columns show the data and refocuses the first row, raising the
        ' focus events.
        If _DataSource IsNot Nothing Then DataSource = _DataSource
    End Sub

    Public Property X_Secili_Satir As Integer
        Get
            If Izgara.CurrentCell Is Nothing Then Return GecersizSatir
            Return Izgara.CurrentCell.RowIndex
        End Get
        Set(ByVal value As Integer)
            Dim K As DataGridViewColumn = Izgara.Columns.GetFirstColumn(DataGridViewElementStates.Visible)
            If Izgara.CurrentCell IsNot Nothing Then K = Izgara.Columns(Izgara.CurrentCell.ColumnIndex)
            ' The current column is kept, or else the first visible one is used. A value outside 0
            ' to Rows.Count - 1 is ignored: with 5 rows, 5 or -1 leaves the focus as it is.
            If K IsNot Nothing AndAlso value >= 0 AndAlso value < Izgara.Rows.Count Then Izgara.CurrentCell = Izgara(K.Index, value)
        End Set
    End Property

    Public Property X_Secili_Sutun As String
        Get
            If Izgara.CurrentCell Is Nothing Then Return ""
            Return Izgara.Columns(Izgara.CurrentCell.ColumnIndex).Name
        End Get
        Set(ByVal value As String)
            ' A row must be focused. Unknown names are ignored, and so are hidden columns, since a
            ' hidden cell cannot be current.
            If Izgara.CurrentCell Is Nothing OrElse Not Izgara.Columns.Contains(value) Then Exit Property
            If Izgara.Columns(value).Visible Then Izgara.CurrentCell = Izgara(value, Izgara.CurrentCell.RowIndex)
        End Set
    End Property

    ''' <summary>The field Alan of displayed row Satir, or Nothing when either is not there.</summary>
    Friend Function Hucre(ByVal Satir As Integer, ByVal Alan As String) As Object
        If Satir < 0 OrElse Satir >= Izgara.Rows.Count Then Return Nothing
        ' The value is read from the bound row rather than from the cell, so fields without a
        ' column work too. A null field comes back as DBNull.
        Dim R As DataRowView = TryCast(Izgara.Rows(Satir).DataBoundItem, DataRowView)
        If R Is Nothing OrElse Not R.Row.Table.Columns.Contains(Alan) Then Return Nothing
        Return R(Alan)
    End Function

    Public Function X_NULA(ByVal Satir As Integer, ByVal Alan As String) As String
        ' Passes to the module's XGrid overload, which turns Nothing and DBNull into "" or 0.
        Return NULA(Me, Satir, Alan)
    End Function

    Public Function X_NULN(ByVal Satir As Integer, ByVal Alan As String) As Long
        Return NULN(Me, Satir, Alan)
    End Function

    Public Function X_NULD(ByVal Satir As Integer, ByVal Alan As String) As Double
        Return NULD(Me, Satir, Alan)
    End Function

    Public Property RowCount As Integer
        Get
            Return Izgara.Rows.Count
        End Get
        Set(ByVal value As Integer)
            ' A bound grid takes its row count from the data, so the value is ignored then.
            If Izgara.DataSource Is Nothing Then Izgara.RowCount = value
        End Set
    End Property

    Public ReadOnly Property ColumnCount As Integer
        Get
            Return Izgara.ColumnCount
        End Get
    End Property

    Public Class Satirlar
        ''' <summary>
        ''' A snapshot taken when Rows is read. It does not follow later changes.
        ''' </summary>
        Public ReadOnly Count As Integer
        Friend Sub New(ByVal Count As Integer)
            Me.Count = Count
        End Sub
    End Class

    Public ReadOnly Property Rows As Satirlar
        Get
            Return New Satirlar(Izgara.Rows.Count)
        End Get
    End Property

    Public ReadOnly Property CurrentCell As DataGridViewCell
        Get
            Return Izgara.CurrentCell
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal Alan As String, ByVal Satir As Integer) As DataGridViewCell
        Get
            Return Izgara(Alan, Satir)
        End Get
    End Property

    ''' <summary>Every other row is tinted.</summary>
    Public Property Renk_Tayfi As Boolean
        Get
            ' True for any alternating back colour, not only the one the setter uses.
            Return Not Izgara.AlternatingRowsDefaultCellStyle.BackColor.IsEmpty
        End Get
        Set(ByVal value As Boolean)
            Izgara.AlternatingRowsDefaultCellStyle.BackColor = If(value, Color.AliceBlue, Color.Empty)
        End Set
    End Property

    ''' <summary>Keeps only the rows whose focused column holds the focused cell's value.</summary>
    Private Sub MenuItem28_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem28.Click
        ' The column Name equals the field name (see X_Kolon_Ekle), so it addresses the DataTable
        ' field here and in the filter below.
        Dim D As Object = Hucre(X_Secili_Satir, X_Secili_Sutun)
        If Gorunum Is Nothing OrElse D Is Nothing Then Exit Sub
        ' Numbers are written in the invariant culture, so 12,5 under a comma culture becomes "=
        ' 12.5". The checks below replace this for null, text and dates.
        Dim Kosul As String = " = " & Convert.ToString(D, Globalization.CultureInfo.InvariantCulture)
        If IsDBNull(D) Then Kosul = " IS NULL"
        ' Quotes are doubled: the text a'b becomes 'a''b'.
        If TypeOf D Is String Then Kosul = " = '" & Replace(D, "'", "''") & "'"
        ' Dates use the #MM/dd/yyyy HH:mm:ss# form that DataView filter expressions read.
        If TypeOf D Is Date Then Kosul = " = #" & CDate(D).ToString("MM/dd/yyyy HH:mm:ss", Globalization.CultureInfo.InvariantCulture) & "#"
        Gorunum.RowFilter = "[" & X_Secili_Sutun & "]" & Kosul
    End Sub

    Public Sub Filtre_Kapat()
        ' An empty filter shows every row again.
        If Gorunum IsNot Nothing Then Gorunum.RowFilter = ""
    End Sub

    Protected Overrides Sub OnBackColorChanged(ByVal e As EventArgs)
        MyBase.OnBackColorChanged(e)
        Izgara.BackgroundColor = BackColor
    End Sub

    Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
        MyBase.OnGotFocus(e)
        ' Focus is passed on to the inner grid, where the keys and the current cell live.
        Izgara.Focus()
    End Sub

    Private Sub Izgara_CurrentCellChanged(ByVal sender As Object, ByVal e As EventArgs)
        If Yukleniyor Then Exit Sub
        ' -1 when nothing is focused, which matches the first OncekiSutun.
        Dim Sutun As Integer = If(Izgara.CurrentCell Is Nothing, -1, Izgara.CurrentCell.ColumnIndex)
        If X_Secili_Satir <> OncekiSatir Then
            OncekiSatir = X_Secili_Satir
            ' The event arguments are built without the positions, so handlers read X_Secili_Satir
            ' and X_Secili_Sutun.
            RaiseEvent XGrid_FocusedRowChanged(Me, New DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs)
        End If
        If Sutun <> OncekiSutun Then
            OncekiSutun = Sutun
            RaiseEvent XGrid_FocusedColumnChanged(Me, New DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs)
        End If
    End Sub

    ''' <summary>A click on a row focuses it, then the click events follow.</summary>
    Private Sub Izgara_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)
        ' Header clicks (RowIndex -1) raise nothing.
        If e.RowIndex < 0 Then Exit Sub
        ' Setting the row keeps the current column, and any focus event fires before the click
        ' events below.
        X_Secili_Satir = e.RowIndex
        RaiseEvent XGrid_RowCellClick(Me, New DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs)
        RaiseEvent XGrid_Click(Me, EventArgs.Empty)
    End Sub

    Private Sub Izgara_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)
        ' Header double-clicks are ignored.
        If e.RowIndex >= 0 Then RaiseEvent XGrid_DoubleClick(Me, EventArgs.Empty)
    End Sub
End Class
