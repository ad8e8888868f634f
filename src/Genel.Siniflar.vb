' Gathers shared WinForms helpers for a database-backed program: it recreates report views, fills
' ComboBoxes from lookup tables, builds grid columns, and reads and writes ticket header rows in
' the company-prefixed men_adisyonmas table. Every query is assembled as text and passed to the
' module's SQL_KOS, SQL_TABLO or SQL_TABLO_2005 helpers. IZGARA keeps one table style in the field
' SEKIL, so Yeni, then Kolon_Ekle for each column, then Yukle must run in that order.
' Adisyon_Fisleri keeps a ticket's columns in private fields: Gunluk_Sayac_Hesapla fills the daily
' sequence before Ekle inserts, Kontrol supplies defaults and checks required ids, and Bul_Id
' loads a row plus joined display names.
Imports System.Data
Imports System.Data.SqlClient
Imports eyaz.eyazdll4
Imports System.Text.RegularExpressions 'Numara Ve NoktaElimine Eder..
Imports AxCIDV5CALLERIDLib
Imports System.Drawing.Drawing2D
Imports System.Drawing
Imports System.ComponentModel
Imports System
Imports System.Runtime.InteropServices
Imports FastReport
Imports FastReport.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Partial Module Genel
    ''' <summary>
    ''' Recreates a view in the report database by dropping any existing view of that name and then
    ''' running the caller's statement.
    ''' </summary>
    Public Class RAPOR_YARAT
        ''' <summary>
        ''' Works only on the view named VIEW1; the second overload takes the view name as a
        ''' parameter.
        ''' </summary>
        Public Sub OLUSTUR(ByVal SQL As String)
            Dim S1 As String = ""
            S1 = ""
            ' USE switches the batch to the report database, so the unqualified DROP VIEW below
            ' acts on the view there and not in the current database.
            S1 = "USE " & KUL.PRM_RaporDB & " " & vbCrLf
            S1 += "IF EXISTS ("
            S1 += "SELECT * "
            S1 += "FROM " & KUL.PRM_RaporDB & ".dbo.sysobjects "
            ' The TYPE = 'v' filter matches views only, so a table or procedure that happens to be
            ' named VIEW1 is never dropped.
            S1 += "WHERE Name = 'VIEW1' "
            S1 += "AND TYPE = 'v')" & vbCrLf
            S1 += "BEGIN" & vbCrLf
            S1 += "DROP VIEW VIEW1" & vbCrLf
            S1 += "END"
            ' The drop and the caller's SQL go out as two separate executions because SQL Server
            ' requires CREATE VIEW to be the first statement in its batch.
            SQL_KOS(S1, False)
            S1 = ""
            SQL_KOS(SQL, False)
        End Sub
        Public Sub OLUSTUR(ByVal SQL As String, ByVal Goruntu_Adi As String)
            Dim S1 As String = ""
            S1 = "USE " & KUL.PRM_RaporDB & " " & vbCrLf
            S1 += "IF EXISTS ("
            S1 += "SELECT * "
            S1 += "FROM " & KUL.PRM_RaporDB & ".dbo.sysobjects "
            ' Doubling apostrophes keeps a name such as O'Rapor from ending the string literal
            ' early; the name is used unchanged as the view identifier in DROP VIEW.
            S1 += "WHERE Name = '" & Replace(Goruntu_Adi, "'", "''") & "' "
            S1 += "AND TYPE = 'v')" & vbCrLf
            S1 += "BEGIN" & vbCrLf
            S1 += "DROP VIEW " & Goruntu_Adi & vbCrLf
            S1 += "END"
            SQL_KOS(S1, False)
            S1 = ""
            SQL_KOS(SQL, False)
        End Sub
    End Class

    ''' <summary>
    ''' Binds a ComboBox to every row of tbl_ulke, ordered by the a_sira column instead of
    ''' alphabetically, so SelectedValue yields a_id and the text shows a_adi.
    ''' </summary>
    Sub ULKE_YUKLE(ByVal CB As ComboBox)
        Dim SQL = ""
        Dim Tablo As New DataTable
        Dim S3 As Integer = 0
        SQL = ""
        SQL = "SELECT a_id, a_adi, a_sira"
        SQL += " FROM tbl_ulke"
        SQL += " ORDER BY a_sira"
        Tablo = SQL_TABLO(SQL, "T", False, False, False)
        ' ValueMember and DisplayMember are set before DataSource so the control binds once with
        ' the right columns instead of first binding with defaults.
        CB.ValueMember = "a_id"
        CB.DisplayMember = "a_adi"
        CB.DataSource = Tablo
    End Sub

    ''' <summary>
    ''' Loads only the provinces whose a_ulkeid matches the given country id; an id with no rows
    ''' leaves the ComboBox bound to an empty table.
    ''' </summary>
    Sub IL_YUKLE(ByVal CB As ComboBox, ByVal ULKEID As Integer)
        Dim SQL = ""
        Dim Tablo As New DataTable
        Dim S3 As Integer = 0
        SQL = ""
        SQL = "SELECT a_id, a_adi, a_sira"
        SQL += " FROM tbl_il"
        SQL += " WHERE(a_ulkeid = " & ULKEID & ")"
        SQL += " ORDER BY a_sira"
        Tablo = SQL_TABLO(SQL, "T", False, False, False)
        CB.ValueMember = "a_id"
        CB.DisplayMember = "a_adi"
        CB.DataSource = Tablo
    End Sub

    ''' <summary>
    ''' Districts are filtered on the a_bid column, which holds the parent province id passed in as
    ''' ILID.
    ''' </summary>
    Sub ILCE_YUKLE(ByVal CB As ComboBox, ByVal ILID As Integer)
        Dim SQL = ""
        Dim Tablo As New DataTable
        Dim S3 As Integer = 0
        SQL = ""
        SQL = "SELECT a_id, a_adi, a_sira"
        SQL += " FROM tbl_ilce"
        SQL += " WHERE(a_bid = " & ILID & ")"
        SQL += " ORDER BY a_sira"
        Tablo = SQL_TABLO(SQL, "T", False, False, False)
        CB.ValueMember = "a_id"
        CB.DisplayMember = "a_adi"
        CB.DataSource = Tablo
    End Sub

    ''' <summary>
    ''' Reads branches from a table whose name is built from the company number, because each
    ''' company has its own set of tables.
    ''' </summary>
    Sub SUBE_YUKLE(ByVal CB As ComboBox, ByVal Sirket As Long)
        Dim SQL = ""
        Dim Tablo As New DataTable
        Dim S3 As Integer = 0
        Dim TABLO_ADI As String

        TABLO_ADI = ""

        ' Str puts a leading space in front of non-negative numbers, and Trim removes it before
        ' the length check.
        TABLO_ADI = Trim(Str(Sirket))
        ' Pads to three digits: company 7 gives "007" and the table tbl_007_sube, while 1234 stays
        ' "1234" and gives tbl_1234_sube.
        If Len(TABLO_ADI) < 3 Then TABLO_ADI = New String("0"c, 3 - Len(TABLO_ADI)) & TABLO_ADI
        TABLO_ADI = "tbl_" & TABLO_ADI & "_"

        SQL = ""
        SQL = "SELECT a_id, a_adi"
        SQL += " FROM " & TABLO_ADI & "sube"
        SQL += " ORDER BY a_adi"
        Tablo = SQL_TABLO(SQL, "T", False, False, False)
        CB.ValueMember = "a_id"
        CB.DisplayMember = "a_adi"
        CB.DataSource = Tablo
    End Sub

    ''' <summary>
    ''' Binds a ComboBox to all companies in tbl_firma, sorted by name, with a_id as the value.
    ''' </summary>
    Sub SIRKET_YUKLE(ByVal CB As ComboBox)
        Dim SQL = ""
        Dim Tablo As New DataTable
        Dim S3 As Integer = 0
        SQL = ""
        SQL = "SELECT a_id, a_adi"
        SQL += " FROM tbl_firma"
        SQL += " ORDER BY a_adi"
        Tablo = SQL_TABLO(SQL, "T", False, False, False)
        CB.ValueMember = "a_id"
        CB.DisplayMember = "a_adi"
        CB.DataSource = Tablo
    End Sub

    ''' <summary>
    ''' Builds typed DataGridView columns from a type code and a long list of display settings, in
    ''' three overloads that differ in which codes and settings they accept.
    ''' </summary>
    Public Class IZGARA2
        ' Presets for a code and a name column (caption, field, width, max length, null text,
        ' format, alignment), in the order X_Kolon_Ekle takes them.
        Public T_Kod As String = "Kodu"
        Public AD_Kod As String = "a_kod"
        Public G_Kod As Integer = 150
        Public WG_Kod As Integer = 10
        Public T_Adi As String = "Adı"
        Public AD_adi As String = "a_adi"
        Public G_Adi As Integer = 400
        Public WG_adi As Integer = 100
        Public F_Kod As String = ""
        Public CF_kod As String = ""
        Public TR_Kod As Integer = 0
        ''' <summary>
        ''' CT chooses the column kind: "T" is text limited to SahaBoy characters, "TZ" is frozen
        ''' text limited to 10, "CH" is a checkbox, "C" is a combo with "", 1, 2 and 3, and "CEH" is
        ''' a combo with "", Evet and Hayır. Any other code adds no column.
        ''' </summary>
        Public Sub Kolon_Ekle(ByRef DGV As DataGridView, ByVal CT As String, ByVal Sira As Integer, ByVal Baslik As String, ByVal Alan As String, ByVal Boy As Integer, ByVal SahaBoy As Integer, ByVal Bos As String, ByVal _Format As String, ByVal Yon As Integer, ByVal TBoxSaltOku As Boolean, ByVal Goster As Boolean, ByVal FR As System.Drawing.Color, ByVal YR As System.Drawing.Color, ByVal Siralama As DataGridViewColumnSortMode, ByVal Fnt As Font)
            ' A width under the column's minimum (5) is raised to it, as .NET does; Mono would throw.
            If Boy < 5 Then Boy = 5

            ' A new style is created for each column, so changing one column's colours or font
            ' never affects the others.
            Dim style As DataGridViewCellStyle = New DataGridViewCellStyle()
            style.BackColor = FR
            style.ForeColor = YR
            ' Yon is an integer converted to DataGridViewContentAlignment; for example 16 aligns
            ' MiddleLeft and 64 aligns MiddleRight.
            style.Alignment = Yon
            style.Format = _Format
            ' Bos is shown in place of DBNull, and an entry equal to the null value is written
            ' back to the data source as Bos.
            style.DataSourceNullValue = Bos
            style.NullValue = Bos
            style.Font = Fnt

            ' All three column objects are created on every call, but only the one matching CT is
            ' added to the grid.
            Dim CBCol As New DataGridViewComboBoxColumn
            Dim TextCol As New DataGridViewTextBoxColumn
            Dim CBox As New DataGridViewCheckBoxColumn

            If CT = "T" Then
                TextCol.Name = Alan
                TextCol.DataPropertyName = Alan
                ' The cell value type is forced to String, so bound numbers are shown and edited
                ' as text in "T" columns.
                TextCol.CellTemplate.ValueType = GetType(String)
                TextCol.HeaderText = Baslik
                TextCol.DisplayIndex = Sira
                TextCol.Width = Boy
                TextCol.Visible = Goster
                TextCol.ReadOnly = TBoxSaltOku
                TextCol.MaxInputLength = SahaBoy
                TextCol.SortMode = Siralama
                TextCol.DefaultCellStyle = style
                DGV.Columns.Add(TextCol)
            End If

            If CT = "TZ" Then
                TextCol.Name = Alan
                TextCol.DataPropertyName = Alan
                TextCol.HeaderText = Baslik
                TextCol.DisplayIndex = Sira
                TextCol.Width = Boy
                TextCol.Visible = Goster
                TextCol.ReadOnly = TBoxSaltOku
                TextCol.MaxInputLength = 10
                TextCol.SortMode = Siralama
                ' A frozen column stays in place during horizontal scrolling, together with every
                ' column to its left.
                TextCol.Frozen = True
                TextCol.DefaultCellStyle = style
                DGV.Columns.Add(TextCol)
            End If


            If CT = "CH" Then
                CBox.Name = Alan
                CBox.DataPropertyName = Alan
                ' TrueValue 1 makes a bound integer 1 show as checked.
                CBox.TrueValue = 1
                CBox.HeaderText = Baslik
                CBox.DisplayIndex = Sira
                CBox.Width = Boy
                CBox.Visible = Goster
                CBox.ReadOnly = TBoxSaltOku
                CBox.DefaultCellStyle = style
                CBox.SortMode = Siralama
                DGV.Columns.Add(CBox)
            End If

            If CT = "C" Then
                CBCol.Name = Alan
                CBCol.DataPropertyName = Alan
                CBCol.HeaderText = Baslik
                CBCol.DisplayIndex = Sira
                CBCol.Width = Boy
                CBCol.Visible = Goster
                CBCol.ReadOnly = TBoxSaltOku
                ' A combo cell whose bound value is not among these items raises the grid's
                ' DataError event, so the empty item lets blank values display.
                CBCol.Items.Add("")
                CBCol.Items.Add("1")
                CBCol.Items.Add("2")
                CBCol.Items.Add("3")
                CBCol.DefaultCellStyle = style
                DGV.Columns.Add(CBCol)
            End If

            If CT = "CEH" Then ' Evet Hayır
                CBCol.Name = Alan
                CBCol.DataPropertyName = Alan
                CBCol.HeaderText = Baslik
                CBCol.DisplayIndex = Sira
                CBCol.Width = Boy
                CBCol.Visible = Goster
                CBCol.ReadOnly = TBoxSaltOku
                CBCol.Items.Add("")
                CBCol.Items.Add("Evet")
                CBCol.Items.Add("Hayır")
                CBCol.DefaultCellStyle = style
                DGV.Columns.Add(CBCol)
            End If

        End Sub
        ''' <summary>
        ''' Same as the first overload, but without a length parameter: "T" columns are capped at 10
        ''' characters, cell text wraps, and "CEH" is not supported.
        ''' </summary>
        Public Sub Kolon_Ekle(ByRef DGV As DataGridView, ByVal CT As String, ByVal Sira As Integer, ByVal Baslik As String, ByVal Alan As String, ByVal Boy As Integer, ByVal Bos As String, ByVal _Format As String, ByVal Yon As Integer, ByVal TBoxSaltOku As Boolean, ByVal Goster As Boolean, ByVal FR As System.Drawing.Color, ByVal YR As System.Drawing.Color, ByVal Siralama As DataGridViewColumnSortMode, ByVal Fnt As Font)
            ' A width under the column's minimum (5) is raised to it, as .NET does; Mono would throw.
            If Boy < 5 Then Boy = 5

            Dim style As DataGridViewCellStyle = New DataGridViewCellStyle()
            style.BackColor = FR
            style.ForeColor = YR
            style.Alignment = Yon
            style.Format = _Format
            style.DataSourceNullValue = Bos
            style.NullValue = Bos
            style.Font = Fnt
            ' WrapMode True lets long text break over several lines inside a cell instead of being
            ' cut off.
            style.WrapMode = DataGridViewTriState.True

            Dim CBCol As New DataGridViewComboBoxColumn
            Dim TextCol As New DataGridViewTextBoxColumn
            Dim CBox As New DataGridViewCheckBoxColumn


            'sadece bas Kolonlar icin kullanilmistir.
            If CT = "TZ" Then
                TextCol.Name = Alan
                TextCol.DataPropertyName = Alan
                TextCol.HeaderText = Baslik
                TextCol.DisplayIndex = Sira
                TextCol.Width = Boy
                TextCol.Visible = Goster
                TextCol.ReadOnly = TBoxSaltOku
                TextCol.MaxInputLength = 10
                TextCol.SortMode = Siralama
                TextCol.Frozen = True
                TextCol.DefaultCellStyle = style
                DGV.Columns.Add(TextCol)
            End If

            If CT = "T" Then
                TextCol.Name = Alan
                TextCol.DataPropertyName = Alan
                TextCol.HeaderText = Baslik
                TextCol.DisplayIndex = Sira
                TextCol.Width = Boy
                TextCol.Visible = Goster
                TextCol.ReadOnly = TBoxSaltOku
                ' Unlike the first overload, every "T" column here is limited to 10 typed
                ' characters, whatever the field's width.
                TextCol.MaxInputLength = 10
                TextCol.SortMode = Siralama
                TextCol.DefaultCellStyle = style
                DGV.Columns.Add(TextCol)
            End If


            If CT = "CH" Then
                CBox.Name = Alan
                CBox.DataPropertyName = Alan
                CBox.TrueValue = 1
                CBox.HeaderText = Baslik
                CBox.DisplayIndex = Sira
                CBox.Width = Boy
                CBox.Visible = Goster
                CBox.ReadOnly = TBoxSaltOku
                CBox.DefaultCellStyle = style
                CBox.SortMode = Siralama
                DGV.Columns.Add(CBox)
            End If

            If CT = "C" Then
                CBCol.Name = Alan
                CBCol.DataPropertyName = Alan
                CBCol.HeaderText = Baslik
                CBCol.DisplayIndex = Sira
                CBCol.Width = Boy
                CBCol.Visible = Goster
                CBCol.ReadOnly = TBoxSaltOku
                CBCol.Items.Add("")
                CBCol.Items.Add("1")
                CBCol.Items.Add("2")
                CBCol.Items.Add("3")
                CBCol.DefaultCellStyle = style
                DGV.Columns.Add(CBCol)
            End If

        End Sub
        ''' <summary>
        ''' A short overload with no font or sort mode parameters, so columns keep the grid's
        ''' default font and sort mode; only "T" (capped at 10 characters) and "C" are handled.
        ''' </summary>
        Public Sub Kolon_Ekle(ByRef DGV As DataGridView, ByVal CT As String, ByVal Sira As Integer, ByVal Baslik As String, ByVal Alan As String, ByVal Boy As Integer, ByVal Bos As String, ByVal _Format As String, ByVal Yon As Integer, ByVal TBoxSaltOku As Boolean, ByVal Goster As Boolean, ByVal FR As System.Drawing.Color, ByVal YR As System.Drawing.Color)
            ' A width under the column's minimum (5) is raised to it, as .NET does; Mono would throw.
            If Boy < 5 Then Boy = 5
            Dim style As DataGridViewCellStyle = New DataGridViewCellStyle()
            style.BackColor = FR
            style.ForeColor = YR
            style.Alignment = Yon
            style.Format = _Format
            style.DataSourceNullValue = Bos
            style.NullValue = Bos

            Dim CBCol As New DataGridViewComboBoxColumn
            Dim TextCol As New DataGridViewTextBoxColumn

            If CT = "T" Then
                TextCol.Name = Alan
                TextCol.DataPropertyName = Alan
                TextCol.HeaderText = Baslik
                TextCol.DisplayIndex = Sira
                TextCol.Width = Boy
                TextCol.Visible = Goster
                TextCol.ReadOnly = TBoxSaltOku
                TextCol.MaxInputLength = 10
                TextCol.DefaultCellStyle = style
                DGV.Columns.Add(TextCol)
            End If

            If CT = "C" Then
                CBCol.Name = Alan
                CBCol.DataPropertyName = Alan
                CBCol.HeaderText = Baslik
                CBCol.DisplayIndex = Sira
                CBCol.Width = Boy
                CBCol.Visible = Goster
                CBCol.ReadOnly = TBoxSaltOku
                CBCol.Items.Add("")
                CBCol.Items.Add("1")
                CBCol.Items.Add("2")
                CBCol.Items.Add("3")
                CBCol.DefaultCellStyle = style
                DGV.Columns.Add(CBCol)
            End If
        End Sub
    End Class
    ''' <summary>
    ''' Styles a legacy DataGrid through a single DataGridTableStyle held by this instance, which is
    ''' built up by Yeni and Kolon_Ekle and then attached by Yukle.
    ''' </summary>
    Public Class IZGARA
        ''' <summary>
        ''' Shared by all three methods; calling Kolon_Ekle before Yeni still adds columns, but the
        ''' style has no MappingName yet.
        ''' </summary>
        Dim SEKIL As New DataGridTableStyle
        Public Sub Yeni(ByVal Tablo_adi As String, ByVal Satir_Yukseklik As Int64)

            With SEKIL
                .RowHeadersVisible = True
                .AlternatingBackColor = Color.WhiteSmoke
                .BackColor = Color.White
                .ForeColor = Color.MidnightBlue

                .GridLineColor = Color.RoyalBlue

                .HeaderBackColor = Color.MidnightBlue
                .HeaderFont = New Font("Tahoma", 8, FontStyle.Bold)
                .HeaderForeColor = Color.Lavender

                .SelectionBackColor = Color.DarkBlue
                .SelectionForeColor = Color.White

                ' A DataGrid applies a table style only when its MappingName equals the TableName
                ' of the bound DataTable, so Tablo_adi must match that name exactly.
                .MappingName = Tablo_adi
                .PreferredColumnWidth = 125
                .PreferredRowHeight = Satir_Yukseklik
                .AllowSorting = False
            End With
        End Sub
        ''' <summary>
        ''' Each call appends one text column mapped to the field Alan; columns appear in the order
        ''' they are added.
        ''' </summary>
        Public Sub Kolon_Ekle(ByVal Baslik As String, ByVal Alan As String, ByVal Boy As Integer, ByVal Bos As String, ByVal _Format As String, ByVal Yon As Integer, ByVal TBoxEnable As Boolean)

            Dim txtcolumn As New DataGridTextBoxColumn

            With txtcolumn
                .HeaderText = Baslik
                .MappingName = Alan
                .Width = Boy
                .NullText = Bos
                .Format = _Format
                .Alignment = Yon
                .TextBox.BackColor = Color.White
                .TextBox.ForeColor = Color.Black
                ' When TBoxEnable is False, the column's editing TextBox is disabled, so cells
                ' cannot be typed into even on an editable grid.
                .TextBox.Enabled = TBoxEnable
            End With

            ' Any exception from Add is shown through MKUTU instead of propagating, and that
            ' column is left out of the style.
            Try
                SEKIL.GridColumnStyles.Add(txtcolumn)
            Catch ex As Exception
                MKUTU(ex.Message, "T", "Hata")
            End Try

        End Sub
        ''' <summary>
        ''' Attaches the prepared style; the Siralama value set here overrides the AllowSorting
        ''' False that Yeni set.
        ''' </summary>
        Public Sub Yukle(ByRef DG As DataGrid, ByVal DG_ReadOnly As Boolean, ByVal Baslik As String, ByVal Siralama As Boolean)
            DG.ReadOnly = DG_ReadOnly
            DG.CaptionText = Baslik

            Try
                ' Removes only the grid's first table style; on a grid with no styles RemoveAt
                ' throws, and the error is ignored.
                DG.TableStyles.RemoveAt(0)
            Catch ex As Exception
            End Try

            ' Errors from Add, for instance a style with the same MappingName already on the grid,
            ' are swallowed, and the grid then shows without this style.
            Try
                SEKIL.AllowSorting = Siralama
                DG.TableStyles.Add(SEKIL)
            Catch ex As Exception
            End Try
        End Sub
    End Class

    Partial Public Class Adisyon_Fisleri
       ''' <summary>
       ''' Fields mirror the columns of men_adisyonmas one to one, and Ekle and Bul_Id use them in
       ''' the same order.
       ''' </summary>
       Private a_id As Long
       Private a_tarih, a_saat As String
       Private a_mid, a_subeid As Long
       Private a_not As String
       Private a_cari_id, a_gunsira As Long
       Private a_fisno As String
       Private a_kisi_sayisi, a_durum, a_userid As Long
       ''' <summary>
       ''' Read-only; only Bul_Id sets it, because Ekle returns the new id without storing it here.
       ''' </summary>
       Public ReadOnly Property Kayit_ID_Nosu As Long
            Get
                Return a_id
            End Get
        End Property
        Public Property Kayit_Tarihi As String
            Get
                Return a_tarih
            End Get
            Set(value As String)
                a_tarih = value
            End Set
        End Property
        Public Property Kayit_Saati As String
            Get
                Return a_saat
            End Get
            Set(value As String)
                a_saat = value
            End Set
        End Property
        Public Property Kayit_Masa_Id As Long
            Get
                Return a_mid
            End Get
            Set(value As Long)
                a_mid = value
            End Set
        End Property
        Public Property Kayit_Sube_Id As Long
            Get
                Return a_subeid
            End Get
            Set(value As Long)
                a_subeid = value
            End Set
        End Property
        Public Property Kayit_Notu As String
            Get
                Return a_not
            End Get
            Set(value As String)
                a_not = value
            End Set
        End Property
        Public Property Kayit_Cari_Id As Long
            Get
                Return a_cari_id
            End Get
            Set(value As Long)
                a_cari_id = value
            End Set
        End Property
        ''' <summary>
        ''' Read-only; the value comes from Gunluk_Sayac_Hesapla before an insert, or from Bul_Id
        ''' after a load.
        ''' </summary>
        Public ReadOnly Property Kayit_Gun_Sira As Long
            Get
                Return a_gunsira
            End Get
        End Property
        Public Property Kayit_Fis_Nosu As String
            Get
                Return a_fisno
            End Get
            Set(value As String)
                a_fisno = value
            End Set
        End Property
        Public Property Kayit_Kisi_Sayisi As Long
            Get
                Return a_kisi_sayisi
            End Get
            Set(value As Long)
                a_kisi_sayisi = value
            End Set
        End Property
        Public Property Kayit_Durum_Bilgisi As Long
            Get
                Return a_durum
            End Get
            Set(value As Long)
                a_durum = value
            End Set
        End Property
        Public Property Kayit_Kullanici_Bilgisi As Long
            Get
                Return a_userid
            End Get
            Set(value As Long)
                a_userid = value
            End Set
        End Property
        ''' <summary>
        ''' Display codes and names from joined tables; only Bul_Id fills them, and they are never
        ''' written back.
        ''' </summary>
        Private x_masakod As String = ""
        Private x_masaadi As String = ""
        Private x_subekod As String = ""
        Private x_subeadi As String = ""
        Private x_carikod As String = ""
        Private x_cariadi As String = ""
        Private x_userkod As String = ""
        Private x_useradi As String = ""

        Public ReadOnly Property XMasa_Kodu As String
            Get
                Return x_masakod
            End Get
        End Property
        Public ReadOnly Property XMasa_Adi As String
            Get
                Return x_masaadi
            End Get
         End Property
        Public ReadOnly Property XSube_Kodu As String
            Get
                Return x_subekod
            End Get
        End Property
        Public ReadOnly Property XSube_Adi As String
            Get
                Return x_subeadi
            End Get
        End Property
        Public ReadOnly Property XCari_Kodu As String
            Get
                Return x_carikod
            End Get
        End Property
        Public ReadOnly Property XCari_Adi As String
            Get
                Return x_cariadi
            End Get
        End Property
        Public ReadOnly Property XUser_Kodu As String
            Get
                Return x_userkod
            End Get
        End Property
        Public ReadOnly Property XUser_Adi As String
            Get
                Return x_useradi
            End Get
        End Property
        ''' <summary>
        ''' Fills in missing defaults and then checks the required ids; the defaults stay in place
        ''' even when it returns False.
        ''' </summary>
        Public Function Kontrol() As Boolean
            ' String fields without an initializer start as Nothing, and VB's = treats Nothing as
            ' equal to "", so a new object receives today's date and time.
            If a_tarih = "" Then a_tarih = TTAR.TARIH()
            If a_saat = "" Then a_saat = TTAR.SAAT()
            ' Val reads only leading digits, so a user code "12A" gives 12 and a non-numeric code
            ' gives 0, which leaves the user id at 0.
            If a_userid = 0 Then a_userid = CLng(Val(KUL.KOD))
            ' The table is checked before the branch, so when both are missing only the table
            ' warning is shown.
            If a_mid = 0 Then
                MKUTU("Masa Seçilmeden Adisyon Fişi Açılamaz.", "T", "Uyarı")
                Return False
            End If
            If a_subeid = 0 Then
                MKUTU("Şube Seçilmeden Adisyon Fişi Açılamaz.", "T", "Uyarı")
                Return False
            End If
            Return True
        End Function
        ''' <summary>
        ''' Sets the day's sequence number to one more than the highest already used today, for
        ''' example 42 when today's highest is 41.
        ''' </summary>
        Public Sub Gunluk_Sayac_Hesapla()
            Dim SQL As String = ""
            Dim TBL As New DataTable
            SQL = "SELECT MAX(a_gunsira) AS EB"
            SQL += " FROM " & KUL.tfrm & "men_adisyonmas"
            ' The filter is on the date only, so the counter runs across all branches and tables
            ' of the company; TR2UK is the same conversion Ekle applies to a_tarih, so both
            ' compare in the same stored form.
            SQL += " WHERE(a_tarih = N'" & TTAR.TR2UK(TTAR.TARIH()) & "')"
            TBL = SQL_TABLO_2005(B_SQL, SQL, "T", False, False, False, False)
            a_gunsira = NULN(TBL, 0, "EB") + 1
        End Sub
        ''' <summary>
        ''' Returns 0 when Kontrol fails, and otherwise the identity of the inserted row; call
        ''' Gunluk_Sayac_Hesapla first, or a_gunsira is saved as 0 or as an earlier value.
        ''' </summary>
        Public Function Ekle() As Long
            If Kontrol() = False Then Return 0
            Dim SQL As String = ""
            Dim TBL As New DataTable
            Dim Deger As Long = 0

            SQL = ""
            SQL = "INSERT INTO " & KUL.tfrm & "men_adisyonmas "
            SQL += " ("
            SQL += " a_tarih, a_saat, a_mid, a_subeid, a_not, a_cari_id, a_gunsira, a_fisno, a_kisi_sayisi, a_durum, a_userid "
            SQL += " )"
            SQL += " VALUES "
            SQL += " ("
            SQL += " N'" & TTAR.TR2UK(a_tarih) & "', "
            ' Text fields have apostrophes doubled inside N'' literals, while Long fields are
            ' joined in as plain digits.
            SQL += " N'" & Replace(a_saat, "'", "''") & "', "
            SQL += "  " & a_mid & " , "
            SQL += "  " & a_subeid & " , "
            SQL += " N'" & Replace(a_not, "'", "''") & "' , "
            SQL += "  " & a_cari_id & " , "
            SQL += "  " & a_gunsira & " , "
            SQL += "  N'" & Replace(a_fisno, "'", "''") & "' , "
            SQL += "  " & a_kisi_sayisi & " , "
            SQL += "  " & a_durum & ",  "
            SQL += "  " & a_userid & "  "
            SQL += " )"
            ' SCOPE_IDENTITY in the same batch returns the id created by this INSERT, not one
            ' created by a trigger or by another session.
            SQL += " SELECT SCOPE_IDENTITY() AS DEGER "

            TBL = SQL_TABLO_2005(B_SQL, SQL, "T", False, False, False, False)
            ' The new id is returned only; to fill Kayit_ID_Nosu and the display names, call
            ' Bul_Id with it.
            Deger = NULN(TBL, 0, "DEGER")
            Return Deger
        End Function
        ''' <summary>
        ''' Returns the tickets for a table whose a_durum is 0 without touching this object's
        ''' fields; the result may hold zero rows or more than one.
        ''' </summary>
        Public Function Bul_Masa(ByVal Masa_Id As Long) As DataTable
            Dim SQL As String = ""
            Dim TBL As New DataTable
            SQL = ""
            SQL = "SELECT a_id, a_tarih, a_saat, a_mid, a_subeid, a_not, a_cari_id, a_gunsira, a_fisno, a_kisi_sayisi, a_durum, a_userid"
            SQL += " FROM " & KUL.tfrm & "men_adisyonmas "
            SQL += " WHERE a_mid = " & Masa_Id & " and a_durum = 0 "
            TBL = SQL_TABLO(SQL, "T", False, False, False)
            Return TBL
        End Function
        ''' <summary>
        ''' Loads one ticket by id into the fields and returns True, or clears every field and
        ''' returns False when no row matches.
        ''' </summary>
        Public Function Bul_Id(ByVal Id As Long) As Boolean
            Dim SQL As String = ""
            Dim TBL As New DataTable
            SQL = ""
            SQL = "SELECT "
            SQL += " master.a_id, "
            SQL += " master.a_tarih, "
            SQL += " master.a_saat, "
            SQL += " master.a_mid, "
            SQL += " master.a_subeid, "
            SQL += " master.a_not, "
            SQL += " master.a_cari_id, "
            SQL += " master.a_gunsira, "
            SQL += " master.a_fisno, "
            SQL += " master.a_kisi_sayisi, "
            SQL += " master.a_durum, "
            SQL += " master.a_userid, "
            SQL += " tbl_user.a_kod AS Kul_Kodu, "
            SQL += " tbl_user.a_adi AS Kul_Adi, "
            SQL += " masa.a_kod AS Masa_Kod, "
            SQL += " masa.a_adi AS Masa_Adi, "
            SQL += " sube.a_kod AS Sube_Kodu, "
            SQL += " sube.a_adi AS Sube_Adi, "
            SQL += " cari.a_kod AS Cari_Kod, "
            SQL += " cari.a_adi AS Cari_Ad "
            SQL += " FROM "
            ' LEFT joins keep the ticket even when its customer, branch, table or user row is
            ' missing; those display names then come back empty.
            SQL += " " & KUL.tfrm & "men_adisyonmas AS master LEFT OUTER JOIN"
            SQL += " " & KUL.tfrm & "cari AS cari ON master.a_cari_id = cari.a_id LEFT OUTER JOIN"
            SQL += " " & KUL.tfrm & "sube AS sube ON master.a_subeid = sube.a_id LEFT OUTER JOIN"
            SQL += " " & KUL.tfrm & "men_masa AS masa ON master.a_mid = masa.a_id LEFT OUTER JOIN"
            ' tbl_user has no company prefix, unlike the other joined tables, so users are shared
            ' across companies.
            SQL += " tbl_user ON master.a_userid = tbl_user.a_id"
            SQL += " WHERE master.a_id = " & Id & ""
            TBL = SQL_TABLO(SQL, "T", False, False, False)
            If TBL.Rows.Count <> 0 Then


                a_id = NULN(TBL, 0, "a_id")
                a_tarih = NULA(TBL, 0, "a_tarih")
                a_saat = NULA(TBL, 0, "a_saat")
                a_mid = NULN(TBL, 0, "a_mid")
                a_subeid = NULN(TBL, 0, "a_subeid")
                a_not = NULA(TBL, 0, "a_not")
                a_cari_id = NULN(TBL, 0, "a_cari_id")
                a_gunsira = NULN(TBL, 0, "a_gunsira")
                a_fisno = NULA(TBL, 0, "a_fisno")
                a_kisi_sayisi = NULN(TBL, 0, "a_kisi_sayisi")
                a_durum = NULN(TBL, 0, "a_durum")
                a_userid = NULN(TBL, 0, "a_userid")
                x_masakod = NULA(TBL, 0, "Masa_Kod")
                x_masaadi = NULA(TBL, 0, "Masa_Adi")
                x_subekod = NULA(TBL, 0, "Sube_Kodu")
                x_subeadi = NULA(TBL, 0, "Sube_Adi")
                x_carikod = NULA(TBL, 0, "Cari_Kod")
                x_cariadi = NULA(TBL, 0, "Cari_Ad")
                x_userkod = NULA(TBL, 0, "Kul_Kodu")
                x_useradi = NULA(TBL, 0, "Kul_Adi")


                Return True
            Else
                ' Clearing on a miss means values from an earlier load never stay behind after a
                ' failed lookup.
                a_id = 0
                a_tarih = ""
                a_saat = ""
                a_mid = 0
                a_subeid = 0
                a_not = ""
                a_cari_id = 0
                a_gunsira = 0
                a_fisno = ""
                a_kisi_sayisi = 0
                a_durum = 0
                a_userid = 0

                x_masakod = ""
                x_masaadi = ""
                x_subekod = ""
                x_subeadi = ""
                x_carikod = ""
                x_cariadi = ""
                x_userkod = ""
                x_useradi = ""
                Return False
            End If
        End Function
        ''' <summary>
        ''' Deletes the ticket header by id and returns whatever SQL_KOS reports; rows in other
        ''' tables that refer to the ticket are not touched here.
        ''' </summary>
        Public Function Sil(ByVal Id As Long) As Boolean
            Dim SQL As String = ""
            SQL = "DELETE "
            SQL += " FROM " & KUL.tfrm & "men_adisyonmas "
            SQL += " WHERE a_id = " & Id & ""
            Return SQL_KOS(SQL, True)
        End Function
    End Class
End Module
