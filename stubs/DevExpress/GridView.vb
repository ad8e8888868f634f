' Stand-in for the DevExpress grid (DevExpress.XtraGrid), which no registry serves: the grid view
' options that the program sets through eyaz.XGrid, applied to the DataGridView that XGrid shows,
' and the event arguments of XGrid's grid events.
Namespace DevExpress.XtraGrid.Views.Grid
    Public Enum GridMultiSelectMode
        RowSelect
        CellSelect
    End Enum

    Public Class GridView
        Private ReadOnly Izgara As DataGridView
        Public ReadOnly OptionsView As New GridOptionsView
        Public ReadOnly OptionsSelection As GridOptionsSelection
        Public ReadOnly Appearance As New GridViewAppearances
        Public Sub New(ByVal Izgara As DataGridView)
            Me.Izgara = Izgara
            OptionsSelection = New GridOptionsSelection(Izgara)
            AddHandler Appearance.SelectedRow.Changed, AddressOf SelectedRow_Changed
        End Sub
        Public Property RowHeight As Integer
            Get
                Return Izgara.RowTemplate.Height
            End Get
            Set(ByVal value As Integer)
                Izgara.RowTemplate.Height = value
                For Each R As DataGridViewRow In Izgara.Rows
                    R.Height = value
                Next
            End Set
        End Property
        Private Sub SelectedRow_Changed(ByVal sender As Object, ByVal e As EventArgs)
            Izgara.DefaultCellStyle.SelectionBackColor = Appearance.SelectedRow.BackColor
        End Sub
    End Class

    Public Class GridViewAppearances
        Public ReadOnly SelectedRow As New DevExpress.Utils.AppearanceObject
    End Class

    ''' <summary>The stand-in has no grouping, so there is never a group panel to show.</summary>
    Public Class GridOptionsView
        Public Property ShowGroupPanel As Boolean = True
    End Class

    ''' <summary>
    ''' The focused row is highlighted whole; cells are selected one by one only when several may
    ''' be selected in CellSelect mode.
    ''' </summary>
    Public Class GridOptionsSelection
        Private ReadOnly Izgara As DataGridView
        Private _MultiSelect As Boolean
        Private _MultiSelectMode As GridMultiSelectMode
        Friend Sub New(ByVal Izgara As DataGridView)
            Me.Izgara = Izgara
            Uygula()
        End Sub
        Public Property MultiSelect As Boolean
            Get
                Return _MultiSelect
            End Get
            Set(ByVal value As Boolean)
                _MultiSelect = value
                Uygula()
            End Set
        End Property
        Public Property MultiSelectMode As GridMultiSelectMode
            Get
                Return _MultiSelectMode
            End Get
            Set(ByVal value As GridMultiSelectMode)
                _MultiSelectMode = value
                Uygula()
            End Set
        End Property
        Private Sub Uygula()
            Izgara.MultiSelect = _MultiSelect
            Izgara.SelectionMode = If(_MultiSelect AndAlso _MultiSelectMode = GridMultiSelectMode.CellSelect, DataGridViewSelectionMode.CellSelect, DataGridViewSelectionMode.FullRowSelect)
        End Sub
    End Class

    Public Class RowCellClickEventArgs
        Inherits EventArgs
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Base
    Public Class FocusedRowChangedEventArgs
        Inherits EventArgs
    End Class

    Public Class FocusedColumnChangedEventArgs
        Inherits EventArgs
    End Class
End Namespace
