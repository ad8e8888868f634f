' Stand-in for FastReport's preview and designer controls (see Report.vb).
Namespace FastReport.Preview
    ''' <summary>Shows the text of the last prepared report.</summary>
    Public Class PreviewControl
        Inherits UserControl
        ''' <summary>
        ''' Only stored; the text box looks the same whatever style is set, while FastReport's
        ''' preview restyles itself with it.
        ''' </summary>
        Public Property UIStyle As FastReport.Utils.UIStyle
        Private ReadOnly Sayfa As New TextBox With {.Multiline = True, .ReadOnly = True, .WordWrap = False, .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill, .BackColor = Color.White, .Font = New Font(FontFamily.GenericMonospace, 9)}
        Public Sub New()
            Controls.Add(Sayfa)
        End Sub
        Friend Sub Goster(ByVal Metin As String)
            Sayfa.Text = Metin
        End Sub
    End Class
End Namespace

Namespace FastReport.Design.StandardDesigner
    ''' <summary>The window Report.Design opens: the designer on the report.</summary>
    Public Class DesignerWindow
        Inherits Form
        Public ReadOnly Designer As New DesignerControl With {.Dock = DockStyle.Fill}
        Public Sub New()
            Controls.Add(Designer)
        End Sub
    End Class

    ''' <summary>Edits the report file's XML; Kaydet writes it back to the file.</summary>
    Public Class DesignerControl
        Inherits UserControl
        Implements System.ComponentModel.ISupportInitialize
        Public Property UIStyle As FastReport.Utils.UIStyle
        ''' <summary>
        ''' Only stored; closing never asks to save, and an edit not saved with Kaydet is lost,
        ''' while FastReport's designer asks when this is set.
        ''' </summary>
        Public Property AskSave As Boolean
        Public Property LayoutState As String
        Private _Report As Report
        Private ReadOnly Yazi As New TextBox With {.Multiline = True, .WordWrap = False, .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill, .Font = New Font(FontFamily.GenericMonospace, 9)}
        Private WithEvents Kaydet As New Button With {.Text = "Kaydet", .Dock = DockStyle.Top}

        Public Sub New()
            Controls.Add(Yazi)
            Controls.Add(Kaydet)
        End Sub

        Public Property Report As Report
            Get
                Return _Report
            End Get
            Set(ByVal value As Report)
                _Report = value
                Yazi.Text = If(value Is Nothing, "", value.Xml)
            End Set
        End Property

        Private Sub Kaydet_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Kaydet.Click
            If _Report Is Nothing Then Exit Sub
            _Report.Xml = Yazi.Text
            _Report.Save(_Report.FileName)
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
