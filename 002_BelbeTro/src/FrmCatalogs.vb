''' <summary>
''' Sets the back and forward buttons' flat border width to zero when the form loads.
''' </summary>
Public Class FrmCatalogs
    Private Sub FrmCatalogs_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        btBack.FlatAppearance.BorderSize = 0
        btForward.FlatAppearance.BorderSize = 0
    End Sub
End Class
