' Stand-in for the Crystal Reports runtime (CrystalDecisions.CrystalReports.Engine and
' CrystalDecisions.Windows.Forms), which can't be had here. It holds only the members that
' BelbeTro calls. A report definition is an XML resource of the report's own assembly:
'   <Report><Section Data="xml file" Records="XPath" Fields="Field1 Field2 ..." />...</Report>
' Refresh reads every record of every section from its data file; PrintToPrinter prints what it
' read to the stand-in printer: one text file a print job in the folder that the appSettings key
' CrystalPrinterFolder names.
Imports System.Configuration
Imports System.IO
Imports System.Text
Imports System.Xml

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Implements IDisposable

        Public Event InitReport(ByVal sender As Object, ByVal e As EventArgs)

        Private definition As XmlDocument
        Private rendered As String

        ''' <summary>Loads the report definition named by FullResourceName.</summary>
        Public Overridable Sub Load()
            definition = New XmlDocument()
            Using stream As Stream = Me.GetType().Assembly.GetManifestResourceStream(FullResourceName)
                If stream Is Nothing Then Throw New IOException("Report not found: " & FullResourceName)
                definition.Load(stream)
            End Using
            rendered = Nothing
            RaiseEvent InitReport(Me, EventArgs.Empty)
        End Sub

        Public Overridable Property FullResourceName As String

        ''' <summary>Reads the data of every section again.</summary>
        Public Overridable Sub Refresh()
            If definition Is Nothing Then Load()
            Dim text As New StringBuilder()
            text.AppendLine(definition.DocumentElement.GetAttribute("Name"))
            For Each section As XmlElement In definition.DocumentElement.SelectNodes("Section")
                Dim data As New XmlDocument()
                data.Load(section.GetAttribute("Data"))
                For Each record As XmlNode In data.SelectNodes(section.GetAttribute("Records"))
                    text.AppendLine()
                    For Each field As String In section.GetAttribute("Fields").Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
                        Dim value As XmlNode = record.SelectSingleNode(field)
                        text.AppendLine(field & ": " & If(value Is Nothing, "", value.InnerText))
                    Next
                Next
            Next
            rendered = text.ToString()
        End Sub

        ''' <summary>Prints nCopies of the report as one job; the pages are not counted here.</summary>
        Public Overridable Sub PrintToPrinter(ByVal nCopies As Integer, ByVal collated As Boolean, ByVal startPageN As Integer, ByVal endPageN As Integer)
            If rendered Is Nothing Then Refresh()
            Dim folder As String = If(ConfigurationManager.AppSettings("CrystalPrinterFolder"), "Printer")
            Directory.CreateDirectory(folder)
            Dim job As String = Path.Combine(folder, DateTime.Now.ToString("yyyyMMdd-HHmmss-fffffff") & ".txt")
            For copy As Integer = 1 To Math.Max(nCopies, 1)
                File.AppendAllText(job, rendered, Encoding.UTF8)
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            definition = Nothing
        End Sub
    End Class

    Public Class ReportClass
        Inherits ReportDocument
    End Class

End Namespace

Namespace CrystalDecisions.Windows.Forms

    Public Enum ToolPanelViewType
        None
    End Enum

    ''' <summary>Shows no report: a blank control that keeps the settings it is given.</summary>
    Public Class CrystalReportViewer
        Inherits System.Windows.Forms.UserControl

        Public Property ActiveViewIndex As Integer
        Public Property DisplayStatusBar As Boolean
        Public Property DisplayToolbar As Boolean
        Public Property ReportSource As Object
        Public Property ToolPanelView As ToolPanelViewType
    End Class

End Namespace
