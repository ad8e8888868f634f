' Stand-in for DIZAYN.exe, the maker's graphic document program (it prints a record on a
' pre-printed form from a design), which can't be had. A_GRPYAZDIR leaves the connection string
' in ccon.ini in the working folder and starts it with: user code, company code, company and
' period table prefixes, design id (TBL_TASARIM.a_id), document type, record id, product. This
' stand-in prints nothing: it appends those arguments and ccon.ini's text to DIZAYN.log beside
' itself, and exits.
Module Dizayn
    Sub Main(ByVal Args() As String)
        Dim Kayit As String = Now.ToString("dd.MM.yyyy HH:mm:ss") & " " & String.Join(" ", Args) & vbCrLf
        If IO.File.Exists("ccon.ini") Then Kayit &= "ccon.ini: " & IO.File.ReadAllText("ccon.ini").Trim() & vbCrLf
        IO.File.AppendAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DIZAYN.log"), Kayit)
    End Sub
End Module
