''' <summary>
''' Opens Form1 as soon as this form loads and does nothing else.
''' </summary>
Public Class FrmMain

    Private Sub FrmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Form1.Show()


    End Sub
End Class
