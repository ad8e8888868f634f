''' <summary>
''' An on-screen Turkish keyboard form: Load wires one shared pair of mouse handlers to each key
''' button, and both handlers branch on the button's Name. Pressing a key swaps its picture for
''' PictureBox1's image. Releasing a key plays a click, then does one of two things: it switches the
''' letter captions between upper and lower case (ButtonZZ, ButtonAA), or it sends a keystroke
''' through SendKeys. Either way it then restores PictureBox2's image. The captions are the shared
''' state: a letter key sends whatever its Text holds when it is released, so a case key must be
''' released before the letters it should affect. Because sender is a plain Object, the Name, Image
''' and Text lookups are late-bound, and errors in the press handler and in sending are caught and
''' dropped.
''' </summary>
Public Class But_Keypad
   
    ''' <summary>
    ''' Runs on every key press. ENTER and SPACE keep their picture, which matches X_MouseUp leaving
    ''' before it restores the released picture for those two.
    ''' </summary>
    Private Sub X_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Try
            Select Case sender.name
                Case "ButtonENTER"
                Case "ButtonSPACE"
                Case Else
                    ' This is the pressed look; X_MouseUp puts PictureBox2's image back, so the
                    ' two pictures serve as the down and up states of each key.
                    sender.Image = PictureBox1.Image
            End Select
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs on every key release. The case keys change captions and send nothing; any other key
    ''' sends through SendKeys, which goes to the active application.
    ''' </summary>
    Private Sub X_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Try
            ' The click plays before any branch, so the case keys click too; the Try keeps a
            ' failure here from blocking the keystroke.
            Genel.PlaySound("tik.wav", 0, 131072)
        Catch ex As Exception

        End Try
        ' Upper case: only letter keys are relabelled, so digits, comma, dot and the function keys
        ' keep their captions in both modes.
        If sender.name = "ButtonZZ" Then
            ButtonQ.Text = "Q"
            ButtonW.Text = "W"
            ButtonE.Text = "E"
            ButtonR.Text = "R"
            ButtonT.Text = "T"
            ButtonY.Text = "Y"
            ButtonU.Text = "U"
            ButtonI.Text = "I"
            ButtonO.Text = "O"
            ButtonP.Text = "P"
            ButtonNG.Text = "Ğ"
            ButtonNU.Text = "Ü"

            ButtonA.Text = "A"
            ButtonS.Text = "S"
            ButtonD.Text = "D"
            ButtonF.Text = "F"
            ButtonG.Text = "G"
            ButtonH.Text = "H"
            ButtonJ.Text = "J"
            ButtonK.Text = "K"
            ButtonL.Text = "L"
            ButtonNS.Text = "Ş"
            ButtonNI.Text = "İ"

            ButtonZ.Text = "Z"
            ButtonX.Text = "X"
            ButtonC.Text = "C"
            ButtonV.Text = "V"
            ButtonB.Text = "B"
            ButtonN.Text = "N"
            ButtonM.Text = "M"
            ButtonNO.Text = "Ö"
            ButtonNC.Text = "Ç"
            ' The case key goes back to its released picture and nothing is sent. The captions
            ' stay as set until the other case key is released.
            sender.Image = PictureBox2.Image
        ElseIf sender.name = "ButtonAA" Then

            ' Lower case mirrors the block above key by key. A key added to one block needs its
            ' pair in the other, or it keeps the other mode's caption.
            ButtonQ.Text = "q"
            ButtonW.Text = "w"
            ButtonE.Text = "e"
            ButtonR.Text = "r"
            ButtonT.Text = "t"
            ButtonY.Text = "y"
            ButtonU.Text = "u"
            ButtonI.Text = "ı"
            ButtonO.Text = "o"
            ButtonP.Text = "p"
            ButtonNG.Text = "ğ"
            ButtonNU.Text = "ü"

            ButtonA.Text = "a"
            ButtonS.Text = "s"
            ButtonD.Text = "d"
            ButtonF.Text = "f"
            ButtonG.Text = "g"
            ButtonH.Text = "h"
            ButtonJ.Text = "j"
            ButtonK.Text = "k"
            ButtonL.Text = "l"
            ButtonNS.Text = "ş"
            ButtonNI.Text = "i"

            ButtonZ.Text = "z"
            ButtonX.Text = "x"
            ButtonC.Text = "c"
            ButtonV.Text = "v"
            ButtonB.Text = "b"
            ButtonN.Text = "n"
            ButtonM.Text = "m"
            ButtonNO.Text = "ö"
            ButtonNC.Text = "ç"
            sender.Image = PictureBox2.Image
        Else

        
        ' Every key that is not a case key ends up here and sends once per release, not on press,
        ' so holding a button down types nothing until it is let go.
        Try
            Select Case sender.name
                Case "ButtonENTER"
                    System.Windows.Forms.SendKeys.Send("{ENTER}")
                    ' Leaving here skips the picture reset below, which matches X_MouseDown never
                    ' changing the picture of ENTER or SPACE.
                    Exit Sub
                Case "ButtonSPACE"
                    System.Windows.Forms.SendKeys.Send(" ")
                    Exit Sub
                ' ESC and SIL send a key code and then fall through to the picture reset, like the
                ' letter keys.
                Case "ButtonESC"
                    System.Windows.Forms.SendKeys.Send("{ESC}")
                Case "ButtonSIL"
                    System.Windows.Forms.SendKeys.Send("{BACKSPACE}")
                Case Else
                    ' Letters, digits, "," and "." are no SendKeys codes, so they are sent as they
                    ' are (Mono refuses them in braces). For example, with lower case on,
                    ' ButtonNS sends "ş".
                    System.Windows.Forms.SendKeys.Send(sender.TEXT)
            End Select
        Catch ex As Exception

        End Try
        ' This sits outside the Try, so the released picture comes back even when sending failed.
        sender.Image = PictureBox2.Image
        End If
    End Sub

    ''' <summary>
    ''' Wires both handlers to each key in code rather than with Handles clauses. The handlers tell
    ''' keys apart only by Name, so renaming a button in the designer changes which branch it takes.
    ''' </summary>
    Private Sub But_Keypad_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        AddHandler ButtonESC.MouseDown, AddressOf X_MouseDown
        AddHandler ButtonESC.MouseUp, AddressOf X_MouseUp
        AddHandler Button1.MouseDown, AddressOf X_MouseDown
        AddHandler Button1.MouseUp, AddressOf X_MouseUp
        AddHandler Button2.MouseDown, AddressOf X_MouseDown
        AddHandler Button2.MouseUp, AddressOf X_MouseUp
        AddHandler Button3.MouseDown, AddressOf X_MouseDown
        AddHandler Button3.MouseUp, AddressOf X_MouseUp
        AddHandler Button4.MouseDown, AddressOf X_MouseDown
        AddHandler Button4.MouseUp, AddressOf X_MouseUp
        AddHandler Button5.MouseDown, AddressOf X_MouseDown
        AddHandler Button5.MouseUp, AddressOf X_MouseUp
        AddHandler Button6.MouseDown, AddressOf X_MouseDown
        AddHandler Button6.MouseUp, AddressOf X_MouseUp
        AddHandler Button7.MouseDown, AddressOf X_MouseDown
        AddHandler Button7.MouseUp, AddressOf X_MouseUp
        AddHandler Button8.MouseDown, AddressOf X_MouseDown
        AddHandler Button8.MouseUp, AddressOf X_MouseUp
        AddHandler Button9.MouseDown, AddressOf X_MouseDown
        AddHandler Button9.MouseUp, AddressOf X_MouseUp
        AddHandler Button0.MouseDown, AddressOf X_MouseDown
        AddHandler Button0.MouseUp, AddressOf X_MouseUp
        AddHandler ButtonSIL.MouseDown, AddressOf X_MouseDown
        AddHandler ButtonSIL.MouseUp, AddressOf X_MouseUp

        AddHandler ButtonQ.MouseDown, AddressOf X_MouseDown
        AddHandler ButtonQ.MouseUp, AddressOf X_MouseUp
        AddHandler ButtonW.MouseDown, AddressOf X_MouseDown
        AddHandler ButtonW.MouseUp, AddressOf X_MouseUp
        AddHandler ButtonE.MouseDown, AddressOf X_MouseDown
        AddHandler ButtonE.MouseUp, AddressOf X_MouseUp
        AddHandler ButtonR.MouseDown, AddressOf X_MouseDown
        AddHandler ButtonR.MouseUp, AddressOf X_MouseUp
        AddHandler ButtonT.MouseDown, AddressOf X_MouseDown
        AddHandler ButtonT.MouseUp, AddressOf X_MouseUp
        AddHandler ButtonY.MouseDown, AddressOf X_MouseDown
        AddHandler ButtonY.MouseUp, AddressOf X_MouseUp
        AddHandler ButtonU.MouseDown, AddressOf X_MouseDown
        AddHandler ButtonU.MouseUp, AddressOf X_MouseUp
        AddHandler ButtonI.MouseDown, AddressOf X_MouseDown
        AddHandler ButtonI.MouseUp, AddressOf X_MouseUp
        AddHandler ButtonO.MouseDown, AddressOf X_MouseDown
        AddHandler ButtonO.MouseUp, AddressOf X_MouseUp
        AddHandler ButtonP.MouseDown, AddressOf X_MouseDown
        AddHandler ButtonP.MouseUp, AddressOf X_MouseUp
        AddHandler ButtonNG.MouseDown, AddressOf X_MouseDown
        AddHandler ButtonNG.MouseUp, AddressOf X_MouseUp
        AddHandler ButtonNU.MouseDown, AddressOf X_MouseDown
        AddHandler ButtonNU.MouseUp, AddressOf X_MouseUp

        AddHandler ButtonA.MouseDown, AddressOf X_MouseDown
        AddHandler ButtonA.MouseUp, AddressOf X_MouseUp
        AddHandler ButtonS.MouseDown, AddressOf X_MouseDown
        AddHandler ButtonS.MouseUp, AddressOf X_MouseUp
        AddHandler ButtonD.MouseDown, AddressOf X_MouseDown
        AddHandler ButtonD.MouseUp, AddressOf X_MouseUp
        AddHandler ButtonF.MouseDown, AddressOf X_MouseDown
        AddHandler ButtonF.MouseUp, AddressOf X_MouseUp
        AddHandler ButtonG.MouseDown, AddressOf X_MouseDown
        AddHandler ButtonG.MouseUp, AddressOf X_MouseUp
        AddHandler ButtonH.MouseDown, AddressOf X_MouseDown
        AddHandler ButtonH.MouseUp, AddressOf X_MouseUp
        AddHandler ButtonJ.MouseDown, AddressOf X_MouseDown
        AddHandler ButtonJ.MouseUp, AddressOf X_MouseUp
        AddHandler ButtonK.MouseDown, AddressOf X_MouseDown
        AddHandler ButtonK.MouseUp, AddressOf X_MouseUp
        AddHandler ButtonL.MouseDown, AddressOf X_MouseDown
        AddHandler ButtonL.MouseUp, AddressOf X_MouseUp
        AddHandler ButtonNS.MouseDown, AddressOf X_MouseDown
        AddHandler ButtonNS.MouseUp, AddressOf X_MouseUp
        AddHandler ButtonNI.MouseDown, AddressOf X_MouseDown
        AddHandler ButtonNI.MouseUp, AddressOf X_MouseUp
        ' The comma key and ButtonNOKTA further down are not relabelled by the case keys, so they
        ' send the same caption in both modes.
        AddHandler ButtonVIRGUL.MouseDown, AddressOf X_MouseDown
        AddHandler ButtonVIRGUL.MouseUp, AddressOf X_MouseUp

        AddHandler ButtonZ.MouseDown, AddressOf X_MouseDown
        AddHandler ButtonZ.MouseUp, AddressOf X_MouseUp
        AddHandler ButtonX.MouseDown, AddressOf X_MouseDown
        AddHandler ButtonX.MouseUp, AddressOf X_MouseUp
        AddHandler ButtonC.MouseDown, AddressOf X_MouseDown
        AddHandler ButtonC.MouseUp, AddressOf X_MouseUp
        AddHandler ButtonV.MouseDown, AddressOf X_MouseDown
        AddHandler ButtonV.MouseUp, AddressOf X_MouseUp
        AddHandler ButtonB.MouseDown, AddressOf X_MouseDown
        AddHandler ButtonB.MouseUp, AddressOf X_MouseUp
        AddHandler ButtonN.MouseDown, AddressOf X_MouseDown
        AddHandler ButtonN.MouseUp, AddressOf X_MouseUp
        AddHandler ButtonM.MouseDown, AddressOf X_MouseDown
        AddHandler ButtonM.MouseUp, AddressOf X_MouseUp

        AddHandler ButtonNO.MouseDown, AddressOf X_MouseDown
        AddHandler ButtonNO.MouseUp, AddressOf X_MouseUp

        AddHandler ButtonNC.MouseDown, AddressOf X_MouseDown
        AddHandler ButtonNC.MouseUp, AddressOf X_MouseUp

        AddHandler ButtonNOKTA.MouseDown, AddressOf X_MouseDown
        AddHandler ButtonNOKTA.MouseUp, AddressOf X_MouseUp
        AddHandler ButtonENTER.MouseDown, AddressOf X_MouseDown
        AddHandler ButtonENTER.MouseUp, AddressOf X_MouseUp
        AddHandler ButtonSPACE.MouseDown, AddressOf X_MouseDown
        AddHandler ButtonSPACE.MouseUp, AddressOf X_MouseUp
        ' The case keys get the same pair of handlers. X_MouseUp checks their names before the
        ' send branch, so they never reach SendKeys.
        AddHandler ButtonZZ.MouseDown, AddressOf X_MouseDown
        AddHandler ButtonZZ.MouseUp, AddressOf X_MouseUp
        AddHandler ButtonAA.MouseDown, AddressOf X_MouseDown
        AddHandler ButtonAA.MouseUp, AddressOf X_MouseUp
    End Sub

  
End Class
