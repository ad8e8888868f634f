' Stand-in for the caller-ID device's ActiveX control (namespace AxCIDV5CALLERIDLib), which no
' registry serves and which needs the device itself. It is a plain component: instead of a phone
' line it watches a text file, and every line appended to that file is one incoming call whose
' text is the caller's number. The program's listener (Dinleyici) sets the file from its settings
' (appSettings key CallerIdFile) and starts it, so a person or a test can ring the program by
' appending a line. Only the members Dinleyici uses are here.

Namespace AxCIDV5CALLERIDLib

    Public Class CallerIDEventArgs
        Inherits EventArgs
        Public ReadOnly Number As String
        Public Sub New(ByVal Number As String)
            Me.Number = Number
        End Sub
    End Class

    Public Class AxCIDv5
        Inherits Component

        Private WithEvents Saat As New System.Windows.Forms.Timer
        Private Konum As Long = 0
        Private Kalan As String = ""

        ' The file watched for calls; each complete line appended to it is one call.
        Public Property FilePath As String = ""

        Public Event IncomingCall(ByVal sender As Object, ByVal e As CallerIDEventArgs)

        Public Sub New()
            Saat.Interval = 250
        End Sub

        Public Sub New(ByVal container As IContainer)
            Me.New()
            container.Add(Me)
        End Sub

        ' Starts listening. Lines already in the file are old calls and are skipped.
        Public Sub Start()
            Konum = 0
            Kalan = ""
            If FilePath <> "" AndAlso File.Exists(FilePath) Then Konum = New FileInfo(FilePath).Length
            Saat.Enabled = True
        End Sub

        Public Sub [Stop]()
            Saat.Enabled = False
        End Sub

        Private Sub Saat_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Saat.Tick
            If FilePath = "" OrElse Not File.Exists(FilePath) Then Exit Sub
            Dim Metin As String
            Try
                Using FS As New FileStream(FilePath, FileMode.Open, FileAccess.Read, FileShare.ReadWrite Or FileShare.Delete)
                    ' A file that got shorter was emptied or replaced: read it from the start.
                    If FS.Length < Konum Then Konum = 0 : Kalan = ""
                    If FS.Length = Konum Then Exit Sub
                    Dim Bayt(CInt(FS.Length - Konum) - 1) As Byte
                    FS.Seek(Konum, SeekOrigin.Begin)
                    Dim Okunan As Integer = FS.Read(Bayt, 0, Bayt.Length)
                    Konum += Okunan
                    Metin = System.Text.Encoding.UTF8.GetString(Bayt, 0, Okunan)
                End Using
            Catch ex As IOException
                Exit Sub
            End Try
            ' A line is a call only once its end of line has been written.
            Metin = Kalan & Metin.Replace(vbCr, "")
            Dim Satirlar() As String = Metin.Split(ChrW(10))
            Kalan = Satirlar(Satirlar.Length - 1)
            For I As Integer = 0 To Satirlar.Length - 2
                If Satirlar(I).Trim() <> "" Then RaiseEvent IncomingCall(Me, New CallerIDEventArgs(Satirlar(I).Trim()))
            Next
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Saat.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
