''' <summary>
''' Lists the TBL_TASARIM designs whose first type equals TUR and whose second type is 'T-SET', then
''' launches DIZAYN.exe for the chosen one. TUR and IDD must be set before the form loads, since the
''' load query and the launch arguments both read them.
''' </summary>
Public Class A_GRPYAZDIR

    Public TUR As String = "", IDD As String = ""

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        Dim ix As Integer, ss As String = ""
        Dim ippp As Long = 0
        Try
            ' An empty or unconvertible selection throws here; the exception is swallowed and
            ' leaves 0, so the next check exits.
            ippp = ListBox1.SelectedValue
        Catch ex As Exception
        End Try
        If ippp = 0 Then Exit Sub
        ss = eyaz.eyazdll4.B_SQL.Replace("""", "'")

        ' WriteLine wraps the string in double quotes, so inner double quotes were turned into
        ' single quotes first.
        FileOpen(1, "ccon.ini", OpenMode.Output)
        WriteLine(1, ss)
        FileClose(1)

        Try
            ix = Shell("DIZAYN.exe " + eyaz.eyazdll4.KUL.KOD + " " + eyaz.eyazdll4.KUL.FIRMA + " " + eyaz.eyazdll4.KUL.tfrm + " " + eyaz.eyazdll4.KUL.tper + " " & ippp & " " & TUR & " " & IDD & " T-SET", AppWinStyle.NormalFocus)
        Catch ex As Exception
            eyaz.eyazdll4.SORU("Hata", ex.Message, "T")
        End Try

        ' The form closes whether or not the launch succeeded.
        Me.Dispose()
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Me.Dispose()
    End Sub

    Private Sub A_GRPYAZDIR_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim xas As String = ""

        Dim dy As New DataTable

        xas = ""

        xas = "SELECT a_id, a_adi"
        xas = xas & " FROM TBL_TASARIM"
        ' Single quotes in TUR are doubled to stay inside the SQL literal.
        xas = xas & " WHERE a_turid1 = '" & Replace(TUR, "'", "''") & "'"
        xas = xas & " AND a_turid2 = 'T-SET'"
        xas = xas & " GROUP BY a_id, a_adi"

        dy = eyaz.eyazdll4.SQL_TABLO(xas, "Tas", False, False, False)

        ListBox1.ValueMember = "a_id"
        ListBox1.DisplayMember = "a_adi"
        ListBox1.DataSource = dy

    End Sub
End Class
