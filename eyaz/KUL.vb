Partial Public Module eyazdll4

    ''' <summary>
    ''' The working user and company. tfrm / tper are the table-name prefixes of the company
    ''' ("tbl_001_") and of its period ("tbl_001_01_"); the start fills them and screens switch them.
    ''' </summary>
    Public Class KUL
        Public Shared tfrm As String = ""
        Public Shared tper As String = ""
        ''' <summary>The user's id (tbl_user.a_id) as text, and name.</summary>
        Public Shared KOD As String = ""
        Public Shared ADI As String = ""
        ''' <summary>The company's id (tbl_firma.a_id) as text, and name.</summary>
        Public Shared FIRMA As String = ""
        Public Shared FIRAD As String = ""
        ''' <summary>The user's branch, warehouse, cash box and bank in this company.</summary>
        Public Shared ID_SUBE As Long = 0
        Public Shared ID_DEPO As Long = 0
        Public Shared ID_KASA As Long = 0
        Public Shared ID_BANKA As Long = 0
        ''' <summary>The user's settings: user type, report server address and database, delete and cancel rights ("Evet").</summary>
        Public Shared PRM_Tipi As String = ""
        Public Shared PRM_RaporIP As String = ""
        Public Shared PRM_RaporDB As String = ""
        Public Shared PRM_Silme As String = ""
        Public Shared PRM_BelgeIptal As String = ""
    End Class

    ''' <summary>Dates and times as the screens show them and as the SQL takes them.</summary>
    Public Class TTAR

        ''' <summary>Today as dd.MM.yyyy.</summary>
        Public Shared Function TARIH() As String
            Return Now.ToString("dd.MM.yyyy", Globalization.CultureInfo.InvariantCulture)
        End Function

        ''' <summary>The time now as HH:mm:ss.</summary>
        Public Shared Function SAAT() As String
            Return Now.ToString("HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
        End Function

        ''' <summary>The time now as HH:mm (to the minute, as a smalldatetime keeps it).</summary>
        Public Shared Function SAT() As String
            Return Now.ToString("HH:mm", Globalization.CultureInfo.InvariantCulture)
        End Function

        ' Reads a date written as dd.MM.yyyy (a time after it is allowed) or in the current
        ' culture's form.
        Friend Shared Function Coz(ByVal Tarih As String, ByRef Sonuc As Date) As Boolean
            Dim S As String = Trim(Tarih)
            If S.Length >= 10 AndAlso Date.TryParseExact(S.Substring(0, 10), "dd.MM.yyyy", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, Sonuc) Then Return True
            Return Date.TryParse(S, Sonuc)
        End Function

        ''' <summary>
        ''' A date given as text (dd.MM.yyyy, or the culture's short date) as the body of an SQL
        ''' date literal: yyyyMMdd, which SQL Server reads alike under every language, and after
        ''' which callers may add " HH:mm:ss". Text that is no date comes back as it is.
        ''' </summary>
        Public Shared Function TR2UK(ByVal Tarih As String) As String
            Dim D As Date
            If Tarih Is Nothing Then Return ""
            If Not Coz(Tarih, D) Then Return Tarih
            Return D.ToString("yyyyMMdd", Globalization.CultureInfo.InvariantCulture)
        End Function

        ''' <summary>The date part of a date read from the database, as dd.MM.yyyy.</summary>
        Public Shared Function KTAR(ByVal Tarih As String) As String
            Dim D As Date
            If Tarih Is Nothing Then Return ""
            If Not Coz(Tarih, D) Then Return Tarih
            Return D.ToString("dd.MM.yyyy", Globalization.CultureInfo.InvariantCulture)
        End Function

    End Class

End Module
