' One test a job of the kiosk, and the error paths those jobs rest on, through the program's own
' default forms in the order a customer uses them. Each test leaves the kiosk as a customer would.
Imports System.IO
Imports BelbeTro.My

Public Module KioskTests

    Private Const Holder As String = "8-123-456"

    Public Sub Start()
        Forms.FrmMain.Show()
        WaitFor(Function() Forms.Form1.Visible, "Form1")
        Equal("Tienda Central", Field(Forms.Form1, "sStore"), "store name")
        Equal("01", Forms.Form1.KioscoID, "kiosk from params.ini")
        Equal("1", Forms.Form1.StoreID, "store from params.ini")
        Check(Forms.Form1.Panel1.Controls.Contains(Forms.FrmOfertas), "offers are not in Panel1")
    End Sub

    Private Function Picture() As String
        Return Forms.FrmOfertas.PB1.ImageLocation
    End Function

    Public Sub Offers()
        WaitFor(Function() Forms.FrmOfertas.PB1.Image IsNot Nothing, "the first picture")
        For i As Integer = 1 To 3
            Check(File.Exists("C:\Imagenes\" & i & ".jpg"), "picture " & i & " was not downloaded")
        Next
        Click(Forms.FrmOfertas.BtForward)
        Do Until Picture() = "C:\Imagenes\3.jpg"
            Check(Picture() <> "C:\Imagenes\1.jpg", "forward came back to 1 before 3")
            Click(Forms.FrmOfertas.BtForward)
        Loop
        Click(Forms.FrmOfertas.BtForward)
        Equal("C:\Imagenes\1.jpg", Picture(), "forward from the last picture")
        Equal("Oferta #1", Forms.Form1.LblStatus.Text, "status")
        Click(Forms.FrmOfertas.btBack)
        Equal("C:\Imagenes\3.jpg", Picture(), "back from the first picture")
        Click(Forms.FrmOfertas.PB1)
        Check(Shown(Of BelbeTro.FrmTarjeta)() AndAlso Not Shown(Of BelbeTro.FrmOfertas)(), "a click on the picture did not open the card screen")
        Check(Forms.Form1.TmrVerOfertas.Enabled, "the offers will not come back")
        Click(Forms.Form1.btOfertas)
        Check(Shown(Of BelbeTro.FrmOfertas)() AndAlso Not Shown(Of BelbeTro.FrmTarjeta)(), "btOfertas did not bring the offers back")
        Check(Not Forms.Form1.TmrVerOfertas.Enabled, "the offers timer still runs under the offers")
    End Sub

    Public Sub Survey()
        Dim sql As String = "SELECT COUNT(*) FROM Verifica.dbo.SurveyStats WHERE KioscoID = @p0 AND StoreID = @p1 AND ActionID = @p2"
        Dim before As Object = Scalar(sql, "01", "1", "2")
        Click(Forms.Form1.btTarjeta)
        Click(Forms.Form1.BtEncuesta)
        Check(Forms.Form1.Panel1.Controls.Contains(Forms.FrmEncuesta) AndAlso Forms.FrmEncuesta.Visible, "the survey is not shown")
        Check(Not Forms.Form1.TmrVerOfertas.Enabled, "the offers timer still runs under the survey")
        Equal(Scalar("SELECT Question FROM Verifica.dbo.SurveyQuest WHERE KioscoID = @p0", "01"), Forms.FrmEncuesta.lblQuestion.Text, "question")
        Click(Forms.FrmEncuesta.BT2)
        Equal(CLng(before) + 1, CLng(Scalar(sql, "01", "1", "2")), "SurveyStats rows")
        Check(Not Forms.FrmEncuesta.BT1.Visible, "the thanks panel is not shown")
    End Sub

    Public Sub SurveyWithoutQuestion()
        Forms.Form1.KioscoID = "99"
        Try
            Click(Forms.Form1.BtEncuesta)
            Equal("No hay encuesta disponible", Forms.Form1.LblStatus.Text, "status")
        Finally
            Forms.Form1.KioscoID = "01"
        End Try
    End Sub

    ''' <summary>btTarjeta, the ID typed on the card screen's number pad, btSearch.</summary>
    Private Sub OpenCard(ByVal id As String)
        Click(Forms.Form1.btTarjeta)
        Check(Forms.Form1.Panel1.Controls.Contains(Forms.FrmTarjeta) AndAlso Forms.FrmTarjeta.Visible, "the card screen is not shown")
        Forms.FrmTarjeta.TextBox1.Text = ""
        For Each key As Char In id
            Click(Forms.FrmTarjeta.pKeyboard.Controls.OfType(Of Button)().First(Function(b) b.Text = key))
        Next
        Equal(id, Forms.FrmTarjeta.TextBox1.Text, "typed ID")
        Click(Forms.FrmTarjeta.btSearch)
    End Sub

    Private Function Shown(Of T As Form)() As Boolean
        Return Application.OpenForms.OfType(Of T)().Any()
    End Function

    Public Sub Card()
        Dim sql As String = "SELECT COUNT(*) FROM Verifica.dbo.KioscoStats WHERE CustomerID = @p0 AND KioscoID = @p1 AND StoreID = @p2"
        Dim before As Long = CLng(Scalar(sql, Holder, "01", "1"))
        OpenCard(Holder)
        Check(Shown(Of BelbeTro.FrmDatos)() AndAlso Forms.Form1.Panel1.Controls.Contains(Forms.FrmDatos), "FrmDatos is not in Panel1")
        Check(Not Shown(Of BelbeTro.FrmTarjeta)(), "the card screen is still open")
        Equal("ANA CASTILLO", Forms.FrmDatos.lblName.Text, "name")
        Equal("4001-0001", Forms.FrmDatos.lblAccount.Text, "account")
        Equal("B/. 1,500.00", Forms.FrmDatos.lblLimit.Text, "limit")
        Equal("B/. 1,179.50", Forms.FrmDatos.LblDispo.Text, "available")
        Equal("B/. 320.50", Forms.FrmDatos.LblUltSaldo.Text, "last balance")
        Equal("B/. 25.00", Forms.FrmDatos.lblMinimo.Text, "minimum")
        Equal("Estado de cuenta disponible", Forms.FrmDatos.lblStatus.Text, "statement")
        Equal(before + 1, CLng(Scalar(sql, Holder, "01", "1")), "KioscoStats rows")
        Click(Forms.FrmDatos.btCerrar)
        Check(Not Shown(Of BelbeTro.FrmDatos)() AndAlso Forms.FrmTarjeta.Visible, "btCerrar did not go back to the card screen")
    End Sub

    Public Sub CardNotFound()
        OpenCard("")
        Equal("Ingrese su cédula", Forms.FrmTarjeta.lblError.Text, "empty ID")
        OpenCard("9-999-999")
        Equal("Tarjeta no encontrada", Forms.FrmTarjeta.lblError.Text, "unknown ID")
        Check(Forms.FrmTarjeta.lblError.Visible AndAlso Not Shown(Of BelbeTro.FrmDatos)(), "FrmDatos opened")
        Equal(0L, CLng(Scalar("SELECT COUNT(*) FROM Verifica.dbo.KioscoStats WHERE CustomerID = @p0", "9-999-999")), "KioscoStats rows")
    End Sub

    ''' <summary>The text of the print job that the button leaves in the stand-in printer.</summary>
    Private Function Print(ByVal button As Button) As String
        Directory.CreateDirectory("Impresora")
        Dim before As Integer = Directory.GetFiles("Impresora").Length
        Click(button)
        Dim jobs As String() = Directory.GetFiles("Impresora")
        Equal(before + 1, jobs.Length, "print jobs")
        Return File.ReadAllText(jobs.Max())
    End Function

    Private Function LastAction(ByVal id As String) As Long
        Return CLng(Scalar("SELECT TOP 1 ActionID FROM Verifica.dbo.KioscoStats WHERE CustomerID = @p0 ORDER BY StatsID DESC", id))
    End Function

    Public Sub PrintStatement()
        OpenCard(Holder)
        Dim job As String = Print(Forms.FrmDatos.Bt_Print)
        For Each text As String In {"ESTADO DE CUENTA", "ANA CASTILLO", "4001-0001", "PG-0091", "PAGO", "FC-1207", "COMPRA TIENDA CENTRAL", "Gracias por su pago"}
            Check(job.Contains(text), "the statement lacks " & text & ":" & vbLf & job)
        Next
        Equal(2L, LastAction(Holder), "KioscoStats.ActionID")
    End Sub

    Public Sub PrintBalance()
        OpenCard(Holder)
        Dim job As String = Print(Forms.FrmDatos.Bt_ImpSaldo)
        For Each text As String In {"SALDO DE TARJETA", "Cedula: " & Holder, "Nombre: ANA CASTILLO", "Cuenta: 4001-0001", "FecCorte: 11/30/2026"}
            Check(job.Contains(text), "the slip lacks " & text & ":" & vbLf & job)
        Next
        Equal(3L, LastAction(Holder), "KioscoStats.ActionID")
    End Sub

    Public Sub PrintFailed()
        Scalar("INSERT INTO TAR.ATC.dbo.REP_CLIENTE_PARA_CORREO_KIOSCO (identificacion, fecha_tran, n_documento, descrip_documento, credito, saldo) VALUES (@p0, '11/25/2026', 'AJ-0001', 'AJUSTE', 0, 320.5)", Holder)
        Try
            OpenCard(Holder)
            Directory.CreateDirectory("Impresora")
            Dim jobs As Integer = Directory.GetFiles("Impresora").Length
            Click(Forms.FrmDatos.Bt_Print)
            Equal(jobs, Directory.GetFiles("Impresora").Length, "print jobs")
            Equal("No se pudo imprimir", Forms.FrmDatos.lblStatus.Text, "status")
        Finally
            Scalar("DELETE FROM TAR.ATC.dbo.REP_CLIENTE_PARA_CORREO_KIOSCO WHERE n_documento = 'AJ-0001'")
        End Try
    End Sub

    Public Sub NoStatement()
        OpenCard("4-555-777")
        Equal("PEDRO RIOS", Forms.FrmDatos.lblName.Text, "name")
        Equal("Su estado de cuenta aun no esta disponible", Forms.FrmDatos.lblStatus.Text, "status")
        Check(Not Forms.FrmDatos.Bt_Print.Enabled, "Bt_Print is enabled")
    End Sub

    Private Function Requests() As Long
        Return CLng(Scalar("SELECT COUNT(*) FROM Verifica.dbo.SolicitudTarjeta"))
    End Function

    Public Sub Request()
        Click(Forms.Form1.btSolicitud)
        Check(Forms.Form1.Panel1.Controls.Contains(Forms.FrmSolicitud) AndAlso Forms.FrmSolicitud.Visible, "the request form is not shown")
        Dim before As Long = Requests()
        Directory.CreateDirectory(MailFolder)
        Dim mails As Integer = Directory.GetFiles(MailFolder).Length
        Forms.FrmSolicitud.tbID.Text = "3-222-111"
        Click(Forms.FrmSolicitud.tbName)
        Equal("Luis Mendoza", Forms.FrmSolicitud.tbName.Text, "customer's name")
        Click(Forms.FrmSolicitud.btRequest)
        Equal(before + 1, Requests(), "SolicitudTarjeta rows")
        Equal("Luis Mendoza", Scalar("SELECT CustomerName FROM Verifica.dbo.SolicitudTarjeta WHERE CustomerID = @p0 AND StoreID = @p1", "3-222-111", "1"), "saved name")
        Check(Forms.FrmSolicitud.pFinal.Visible, "pFinal is not shown")
        Dim received As String() = Directory.GetFiles(MailFolder)
        Equal(mails + 1, received.Length, "messages received")
        Dim mail As String = File.ReadAllText(received.Max())
        For Each text As String In {"tarjetas@belbetro.test", "Tienda Central - Solicitud Tarjeta Luis Mendoza", "3-222-111 Luis Mendoza 6000-2222 luis@correo.test - Tienda Central"}
            Check(mail.Contains(text), "the mail lacks " & text & ":" & vbLf & mail)
        Next
        Click(Forms.FrmSolicitud.btClean)
        Forms.FrmSolicitud.tbID.Text = "3-222-111"
        Click(Forms.FrmSolicitud.tbName)
        Equal("Luis Mendoza", Forms.FrmSolicitud.tbName.Text, "customer's name after btClean")
    End Sub

    ''' <summary>A request the database can't save, then one whose mail can't go out.</summary>
    Public Sub RequestFailed()
        Dim connection As String = BelbeTro.Module_connect.ConnectionString
        Forms.FrmSolicitud.tbID.Text = "5-000-001"
        Forms.FrmSolicitud.tbName.Text = "Rosa Vega"
        Forms.FrmSolicitud.tbPhone.Text = "6000-3333"
        Try
            BelbeTro.Module_connect.ConnectionString = "Data Source=127.0.0.1,1;User ID=kiosco;Password=kiosco;Connect Timeout=5"
            Click(Forms.FrmSolicitud.btRequest)
        Finally
            BelbeTro.Module_connect.ConnectionString = connection
        End Try
        Check(Forms.FrmSolicitud.lblError.Visible, "lblError is not shown")
        Equal("No se pudo guardar la solicitud", Forms.FrmSolicitud.lblError.Text, "unsaved request")
        Scalar("UPDATE Verifica.dbo.SendMail SET Port = '1'")
        Try
            Click(Forms.FrmSolicitud.btRequest)
        Finally
            Scalar("UPDATE Verifica.dbo.SendMail SET Port = '2525'")
        End Try
        Equal(1L, CLng(Scalar("SELECT COUNT(*) FROM Verifica.dbo.SolicitudTarjeta WHERE CustomerID = @p0", "5-000-001")), "SolicitudTarjeta rows")
        Equal("No se pudo enviar la solicitud", Forms.Form1.LblStatus.Text, "unsent mail")
    End Sub

    Public Sub RequestEmpty()
        Click(Forms.Form1.btSolicitud)
        Check(Not Forms.Form1.TmrVerOfertas.Enabled, "the offers timer still runs under the request form")
        Click(Forms.FrmSolicitud.btClean)
        Dim before As Long = Requests()
        Click(Forms.FrmSolicitud.btRequest)
        Equal(Drawing.Color.Red, Forms.FrmSolicitud.tbID.BackColor, "ID field")
        Equal(Drawing.Color.Red, Forms.FrmSolicitud.tbName.BackColor, "name field")
        Equal(Drawing.Color.Red, Forms.FrmSolicitud.tbPhone.BackColor, "phone field")
        Check(Forms.FrmSolicitud.lblError.Visible, "lblError is not shown")
        Equal(before, Requests(), "SolicitudTarjeta rows")
    End Sub

    Public Sub RequestCardHolder()
        Click(Forms.Form1.btSolicitud)
        Click(Forms.FrmSolicitud.btClean)
        Forms.FrmSolicitud.tbID.Text = Holder
        Click(Forms.FrmSolicitud.tbName)
        Check(Forms.FrmSolicitud.pQuest.Visible AndAlso Not Forms.FrmSolicitud.pKeyboard.Visible, "pQuest is not shown")
        Click(Forms.FrmSolicitud.btSi)
        Check(Shown(Of BelbeTro.FrmDatos)(), "btSi did not open the card")
        Equal("ANA CASTILLO", Forms.FrmDatos.lblName.Text, "name")
    End Sub

End Module
