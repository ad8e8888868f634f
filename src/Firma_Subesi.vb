''' <summary>
''' Asks which company and branch a package order or the order tracking works for. The caller
''' reads DURUM, Sec_Firma.SelectedValue (company id), Sec_Sube.SelectedValue (branch id) and
''' Sec_Sube.Text (branch name) after ShowDialog.
''' </summary>
Public Class Firma_Subesi
    ''' <summary>
    ''' 1 when the choice was confirmed with Tamam; 0 when the window was left any other way.
    ''' </summary>
    Public DURUM As Integer = 0

    Private Sub Firma_Subesi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DURUM = 0
        Genel.SIRKET_YUKLE(Me.Sec_Firma)
        Genel.SUBE_YUKLE(Me.Sec_Sube, Val(Me.Sec_Firma.SelectedValue))
    End Sub

    Private Sub Sec_Firma_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sec_Firma.SelectedIndexChanged
        ' Each company keeps its branches in its own tbl_NNN_sube.
        Genel.SUBE_YUKLE(Me.Sec_Sube, Val(Me.Sec_Firma.SelectedValue))
    End Sub

    Private Sub B_Tamam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Tamam.Click
        If Val(Me.Sec_Firma.SelectedValue) = 0 Or Val(Me.Sec_Sube.SelectedValue) = 0 Then
            MKUTU("Firma ve Şube seçilmeden devam edilemez.", "T", "Uyarı")
            Exit Sub
        End If
        DURUM = 1
        Me.Close()
    End Sub

    Private Sub B_Vazgec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Vazgec.Click
        DURUM = 0
        Me.Close()
    End Sub
End Class
