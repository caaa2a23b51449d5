Imports System.Data.SqlClient

''' <summary>
''' Card lookup: the customer types the card holder's ID and presses btSearch. A holder found in
''' View_ClienteTarjetaWEB gets a KioscoStats row for the visit and FrmDatos, shown in Form1.Panel1.
''' </summary>
Public Class FrmTarjeta

    Private Sub Teclado_Click(sender As Object, e As EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click,
        Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click, Button10.Click, Button11.Click
        TextBox1.Text = TextBox1.Text & CType(sender, Button).Text
        lblError.Visible = False
    End Sub

    Private Sub btBorrar_Click(sender As Object, e As EventArgs) Handles btBorrar.Click
        If TextBox1.TextLength > 0 Then
            TextBox1.Text = TextBox1.Text.Substring(0, TextBox1.Text.Length - 1)
        End If
    End Sub

    Private Sub btSearch_Click(sender As Object, e As EventArgs) Handles btSearch.Click
        Dim sID As String = Trim(TextBox1.Text)
        Dim encontrado As Boolean = False

        If sID = "" Then
            lblError.Text = "Ingrese su cédula"
            lblError.Visible = True
            Exit Sub
        End If

        Try
            If ConnSQL.State = ConnectionState.Closed Then
                ConnSQL = New SqlConnection(ConnectionString)
                ConnSQL.Open()
            End If

            SQLCmd = New SqlCommand("Select Cedula, Cuenta, Nombre, Limite, UltSaldo, pago_minimo, Corte From HQ1.dbo.View_ClienteTarjetaWEB Where Cedula = @Cedula", ConnSQL)
            SQLCmd.Parameters.AddWithValue("@Cedula", sID)
            SQLRead = SQLCmd.ExecuteReader
            While SQLRead.Read
                If sID = Trim(SQLRead.GetValue(0)) Then
                    encontrado = True
                    FrmDatos.sIdent = sID
                    FrmDatos.sCuenta = Trim(SQLRead.GetValue(1))
                    FrmDatos.sNombre = Trim(SQLRead.GetValue(2))
                    FrmDatos.sLimite = SQLRead.GetValue(3)
                    FrmDatos.sUltSaldo = SQLRead.GetValue(4)
                    ' Available credit is the limit less the last balance, as FrmDatos prints it.
                    FrmDatos.sDispo = SQLRead.GetValue(3) - SQLRead.GetValue(4)
                    FrmDatos.sMin = SQLRead.GetValue(5)
                    FrmDatos.sDia = Trim(SQLRead.GetValue(6))
                End If
            End While
            SQLRead.Close()

            ' ActionID 1 is the lookup; FrmDatos.UpdateStats turns this row into 2 or 3.
            If encontrado Then
                SQLCmd2 = New SqlCommand("Insert into Verifica.dbo.KioscoStats (CustomerID, KioscoID, StoreID, ActionID) values (@CustomerID, @KioscoID, @StoreID, @ActionID)", ConnSQL)
                SQLCmd2.Parameters.AddWithValue("@CustomerID", sID)
                SQLCmd2.Parameters.AddWithValue("@KioscoID", Form1.KioscoID & "")
                SQLCmd2.Parameters.AddWithValue("@StoreID", Form1.StoreID & "")
                SQLCmd2.Parameters.AddWithValue("@ActionID", "1")
                SQLCmd2.ExecuteNonQuery()
            End If
            ConnSQL.Close()
        Catch ex As Exception
            encontrado = False
            ConnSQL.Dispose()
        End Try

        If Not encontrado Then
            lblError.Text = "Tarjeta no encontrada"
            lblError.Visible = True
            Exit Sub
        End If

        FrmDatos.TopLevel = False
        Form1.Panel1.Controls.Add(FrmDatos)
        FrmDatos.Location = New Point(0, 0)
        FrmDatos.Show()
        FrmDatos.BringToFront()
        FrmDatos.DatosEncabezado("B")
        Me.Close()
    End Sub
End Class
