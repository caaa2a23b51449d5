''' <summary>
''' Comprobante de saldo: Saldo.xml escrito por FrmDatos.
''' </summary>
Public Class CrSaldo
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property FullResourceName As String
        Get
            Return "BelbeTro.CrSaldo.rpt"
        End Get
        Set(value As String)
        End Set
    End Property
End Class
