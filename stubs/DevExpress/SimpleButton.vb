' Stand-in for the DevExpress editors (DevExpress.XtraEditors.SimpleButton and the appearance and
' look-and-feel objects it carries), which no registry serves. SimpleButton is a WinForms Button
' that applies what the Designer files set; the skin name is kept as given, since the program
' reads it back.
Namespace DevExpress.Utils
    Public Enum WordWrap
        [Default]
        Wrap
        NoWrap
    End Enum

    Public Class AppearanceObject
        ''' <summary>Raised when BackColor is set, so the owner can apply it.</summary>
        Public Event Changed As EventHandler
        Private _BackColor As Color
        Public Property Font As Font
        Public Property ForeColor As Color
        Public ReadOnly Options As New AppearanceOptions
        Public ReadOnly TextOptions As New TextOptions
        Public Property BackColor As Color
            Get
                Return _BackColor
            End Get
            Set(ByVal value As Color)
                _BackColor = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property
    End Class

    Public Class AppearanceOptions
        Public Property UseFont As Boolean
        Public Property UseForeColor As Boolean
        Public Property UseTextOptions As Boolean
    End Class

    Public Class TextOptions
        Public Property WordWrap As WordWrap
    End Class
End Namespace

Namespace DevExpress.LookAndFeel
    Public Class UserLookAndFeel
        Public Property SkinName As String = ""
        Public Property UseDefaultLookAndFeel As Boolean = True
    End Class
End Namespace

Namespace DevExpress.XtraEditors
    Public Enum ImageLocation
        [Default]
        TopCenter
    End Enum

    Public Class SimpleButton
        Inherits Button
        Public ReadOnly Appearance As New DevExpress.Utils.AppearanceObject
        Public ReadOnly LookAndFeel As New DevExpress.LookAndFeel.UserLookAndFeel
        Public Property ImageLocation As ImageLocation
        ''' <summary>Only has an effect inside a layout control, which the program has none of.</summary>
        Public Property AutoWidthInLayoutControl As Boolean

        ''' <summary>
        ''' The Designer sets each appearance value before its Use flag, so they are applied once,
        ''' when the button is first shown.
        ''' </summary>
        Protected Overrides Sub OnCreateControl()
            With Appearance
                If .Options.UseFont AndAlso .Font IsNot Nothing Then Font = .Font
                If .Options.UseForeColor Then ForeColor = .ForeColor
                If .Options.UseTextOptions Then AutoEllipsis = (.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap)
            End With
            If ImageLocation = ImageLocation.TopCenter Then
                ImageAlign = ContentAlignment.TopCenter
                TextAlign = ContentAlignment.BottomCenter
                TextImageRelation = TextImageRelation.ImageAboveText
            End If
            MyBase.OnCreateControl()
        End Sub
    End Class
End Namespace
