' Stand-in for FastReport (report engine, preview and designer), which no registry serves. A
' Report loads a report file (.frx, XML) and takes the tables the program registers; Prepare
' renders them as plain text: the report's name, then each registered data source with its
' columns and rows. The preview control shows that text; the designer edits the file's XML.
Namespace FastReport
    Public Class Report
        Public Preview As FastReport.Preview.PreviewControl
        Friend FileName As String = ""
        Private ReadOnly Belge As New Xml.XmlDocument With {.PreserveWhitespace = True}
        Private ReadOnly Veriler As New Dictionary(Of String, DataTable)
        Private Hazir As String = ""

        Public Sub Load(ByVal Dosya As String)
            Belge.Load(Dosya)
            FileName = Dosya
        End Sub

        Public Sub Save(ByVal Dosya As String)
            Belge.Save(Dosya)
            FileName = Dosya
        End Sub

        ''' <summary>The report file's XML, as the designer edits it.</summary>
        Friend Property Xml As String
            Get
                Return Belge.OuterXml
            End Get
            Set(ByVal value As String)
                Belge.LoadXml(value)
            End Set
        End Property

        Public Sub RegisterData(ByVal Tablo As DataTable, ByVal Ad As String)
            Veriler(Ad) = Tablo
        End Sub

        ''' <summary>The report object with this Name (e.g. its data connection), or Nothing.</summary>
        Public Function FindObject(ByVal Ad As String) As Object
            Dim E As Xml.XmlElement = TryCast(Belge.SelectSingleNode("//*[@Name='" & Ad & "']"), Xml.XmlElement)
            If E Is Nothing Then Return Nothing
            Return New ReportItem(E)
        End Function

        Private ReadOnly Property Name As String
            Get
                If Belge.DocumentElement IsNot Nothing AndAlso Belge.DocumentElement.GetAttribute("ReportInfo.Name") <> "" Then Return Belge.DocumentElement.GetAttribute("ReportInfo.Name")
                Return IO.Path.GetFileNameWithoutExtension(FileName)
            End Get
        End Property

        Public Function Prepare() As Boolean
            Dim S As New Text.StringBuilder(Name & vbCrLf)
            For Each V As KeyValuePair(Of String, DataTable) In Veriler
                S.AppendLine().AppendLine(V.Key)
                Dim Alanlar As New List(Of String)
                For Each K As DataColumn In V.Value.Columns
                    Alanlar.Add(K.ColumnName)
                Next
                S.AppendLine(String.Join(" | ", Alanlar.ToArray()))
                For Each R As DataRow In V.Value.Rows
                    Alanlar.Clear()
                    For Each D As Object In R.ItemArray
                        Alanlar.Add(Convert.ToString(D))
                    Next
                    S.AppendLine(String.Join(" | ", Alanlar.ToArray()))
                Next
            Next
            Hazir = S.ToString()
            Return True
        End Function

        ''' <summary>Shows the prepared report in Preview, or in a window of its own when there is none.</summary>
        Public Sub ShowPrepared()
            If Preview Is Nothing Then
                Dim F As New Form With {.Text = Name, .Size = New Size(800, 600)}
                Preview = New FastReport.Preview.PreviewControl With {.Dock = DockStyle.Fill}
                F.Controls.Add(Preview)
                F.Show()
            End If
            Preview.Goster(Hazir)
        End Sub

        ''' <summary>Opens the designer on this report and returns when it is closed.</summary>
        Public Sub Design()
            Using F As New FastReport.Design.StandardDesigner.DesignerWindow With {.Text = Name, .Size = New Size(800, 600)}
                F.Designer.Report = Me
                F.ShowDialog()
            End Using
        End Sub
    End Class

    ''' <summary>An object of the report file, e.g. its data connection.</summary>
    Public Class ReportItem
        Private ReadOnly Oge As Xml.XmlElement
        Friend Sub New(ByVal Oge As Xml.XmlElement)
            Me.Oge = Oge
        End Sub
        Public Property ConnectionString As String
            Get
                Return Oge.GetAttribute("ConnectionString")
            End Get
            Set(ByVal value As String)
                Oge.SetAttribute("ConnectionString", value)
            End Set
        End Property
    End Class
End Namespace

Namespace FastReport.Utils
    Public Enum UIStyle
        Office2007Blue
        Office2007Black
    End Enum
End Namespace
