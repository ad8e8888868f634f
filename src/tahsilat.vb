Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class tahsilat
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call, not during finalization. Only then
        ' is it valid to touch other managed objects such as the components container. components
        ' stays Nothing when the designer added no non-visual components.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs whether or not disposing is True, so the form's own window handle and child
        ' controls are always released, after components.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents TNsayi2 As eyaz.TNsayi
    Friend WithEvents TNsayi1 As eyaz.TNsayi
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' bu değişken eğer doğru ise ödeme alındı yanlış ise ödeme alınmadı
    ''' </summary>
    Public SONUC As Boolean = False
    ''' <summary>
    ''' These public fields keep their defaults unless the caller assigns them before the form runs.
    ''' A caller that sets none of them leaves each at 0.
    ''' </summary>
    Public ADID As Int64 = 0
    Public ADSIRA As Int64 = 0
    Public MAID As Int64 = 0
    ''' <summary>
    ''' Defaults to 1 while the neighbouring ids default to 0, so a caller that never sets it gets 1
    ''' here.
    ''' </summary>
    Public ADBOL As Int64 = 1
    Public CID As Int64 = 0
    Public SID As Int64 = 0
    Public FIS_NO As Int64 = 0

    ''' <summary>
    ''' Starts False, so unless the caller sets it, this form instance begins with it off.
    ''' </summary>
    Public PUAN As Boolean = False
    Public PPUAN As Double = 0
    Public PYTL As Double = 0
    Public KPUAN As Double = 0

    ''' <summary>
    ''' InitializeComponent must run before anything else in the constructor, because every
    ''' WithEvents control field is Nothing until it creates them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
