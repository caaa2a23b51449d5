''' <summary>
''' Report form whose CrEstado1 InitReport handler does no work.
''' </summary>
Public Class FrmPrintEstado

    Private Sub CrEstado1_InitReport(ByVal sender As Object, ByVal e As System.EventArgs) Handles CrEstado1.InitReport

    End Sub
End Class
