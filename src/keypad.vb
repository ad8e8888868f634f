''' <summary>
''' Numeric on-screen keypad. Its keys are Labels, which cannot take the focus, so a tap types into
''' the box that has the focus, as But_Keypad does. Kapat_Link, shown only by hosts that set it
''' visible, hides the pad.
''' </summary>
Public Class keypad

    Private Sub Tus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button0.Click, Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click, ButtonNOKTA.Click, LabelARTI.Click, LabelEKSI.Click, ButtonSIL.Click, ButtonENTER.Click
        Select Case sender.Name
            Case "ButtonSIL"
                System.Windows.Forms.SendKeys.Send("{BACKSPACE}")
            Case "ButtonENTER"
                System.Windows.Forms.SendKeys.Send("{ENTER}")
            Case "LabelARTI"
                ' "+" alone means Shift to SendKeys.
                System.Windows.Forms.SendKeys.Send("{+}")
            Case Else
                System.Windows.Forms.SendKeys.Send(sender.Text)
        End Select
    End Sub

    Private Sub Kapat_Link_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Kapat_Link.LinkClicked
        Me.Visible = False
    End Sub

End Class
