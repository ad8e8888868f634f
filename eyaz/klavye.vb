Namespace Global.klavye
    ''' <summary>
    ''' The on-screen keyboard. Each key is a Label, which cannot take the focus, so a tap types
    ''' into the control that has it, as the project's But_Keypad does.
    ''' </summary>
    Public Class UserControl1
        Inherits UserControl

        Private ReadOnly Satirlar()() As Label

        Public Sub New()
            Dim Dizi() As String = {"1 2 3 4 5 6 7 8 9 0 SİL", "Q W E R T Y U I O P Ğ Ü ESC", "A S D F G H J K L Ş İ , ENTER", "Z X C V B N M Ö Ç . BOŞLUK"}
            ReDim Satirlar(Dizi.Length - 1)
            SuspendLayout()
            For I As Integer = 0 To Dizi.Length - 1
                Dim Tuslar() As String = Dizi(I).Split(" "c)
                ReDim Satirlar(I)(Tuslar.Length - 1)
                For J As Integer = 0 To Tuslar.Length - 1
                    Dim L As New Label
                    L.Text = Tuslar(J)
                    L.TextAlign = ContentAlignment.MiddleCenter
                    L.BorderStyle = BorderStyle.FixedSingle
                    L.BackColor = Color.WhiteSmoke
                    L.Font = New Font("Arial", 12, FontStyle.Bold)
                    AddHandler L.MouseUp, AddressOf Tus_MouseUp
                    Satirlar(I)(J) = L
                    Controls.Add(L)
                Next
            Next
            ResumeLayout()
        End Sub

        ''' <summary>Each row of keys shares the width; the rows share the height.</summary>
        Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
            MyBase.OnLayout(e)
            Dim Boy As Integer = ClientSize.Height \ Satirlar.Length
            For I As Integer = 0 To Satirlar.Length - 1
                Dim En As Integer = ClientSize.Width \ Satirlar(I).Length
                For J As Integer = 0 To Satirlar(I).Length - 1
                    Satirlar(I)(J).SetBounds(J * En, I * Boy, En - 2, Boy - 2)
                Next
            Next
        End Sub

        ''' <summary>
        ''' Letters, digits, the space and SİL go straight into the focused text box (SendKeys can't
        ''' send letters outside ASCII on Mono, and reaches no window without a window manager);
        ''' ENTER and ESC are sent as keys, so the form's key handlers see them.
        ''' </summary>
        Private Sub Tus_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)
            Dim Tus As String = sender.Text
            If Tus = "ENTER" Or Tus = "ESC" Then SendKeys.Send("{" & Tus & "}") : Exit Sub
            Dim K As Control = FindForm()
            Do While TypeOf K Is ContainerControl AndAlso CType(K, ContainerControl).ActiveControl IsNot Nothing
                K = CType(K, ContainerControl).ActiveControl
            Loop
            If Not TypeOf K Is TextBoxBase Then Exit Sub
            Dim T As TextBoxBase = K
            If Tus = "BOŞLUK" Then Tus = " "
            If Tus <> "SİL" Then
                T.SelectedText = Tus
            ElseIf T.SelectionLength = 0 And T.SelectionStart > 0 Then
                T.Select(T.SelectionStart - 1, 1)
                T.SelectedText = ""
            Else
                T.SelectedText = ""
            End If
        End Sub
    End Class
End Namespace
