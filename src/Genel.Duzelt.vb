' Writes an edited adisyon record back to its table with a single UPDATE statement and returns the
' Boolean result of SQL_KOS.
Imports eyaz
Imports eyaz.eyazdll4

Partial Module Genel

    Partial Public Class Adisyon_Fisleri

        Public Function Duzelt(ByVal Id As Int64) As Boolean
            Dim Sorgu As String = ""
            Dim Tablo As DataTable = New DataTable()
            'Yenisini ekle
            Sorgu = "UPDATE " + eyazdll4.KUL.tfrm + "men_adisyonmas "
            Sorgu = Sorgu + " SET "
            ' Text fields double each single quote and take an N prefix so they stay valid Unicode
            ' string literals; numeric fields are concatenated as bare text.
            Sorgu = Sorgu + " a_not         = N'" + Replace(a_not, "'", "''") + "', "
            Sorgu = Sorgu + " a_cari_id     = " & a_cari_id & ", "
            Sorgu = Sorgu + " a_fisno       = N'" + Replace(a_fisno, "'", "''") + "', "
            Sorgu = Sorgu + " a_kisi_sayisi = " & a_kisi_sayisi & ", "
            Sorgu = Sorgu + " a_durum       = " & a_durum & " "
            ' Id restricts the update to the row whose a_id matches.
            Sorgu = Sorgu & " WHERE a_id = " & Id & ""
            Return SQL_KOS(Sorgu, True)
        End Function

    End Class

End Module
