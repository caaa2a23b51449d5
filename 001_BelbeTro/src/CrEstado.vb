''' <summary>
''' Estado de cuenta: Header.xml, Details.xml y Footer.xml escritos por FrmDatos.
''' </summary>
Public Class CrEstado
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property FullResourceName As String
        Get
            Return "BelbeTro.CrEstado.rpt"
        End Get
        Set(value As String)
        End Set
    End Property
End Class
