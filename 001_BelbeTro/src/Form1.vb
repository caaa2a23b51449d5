' Runs a kiosk screen that embeds one child form at a time (card, offers, survey, request) inside
' Panel1 and looks up its survey, store name and mail settings in SQL Server. Each view routine
' docks its form at the panel origin, stops or starts TmrVerOfertas, then closes whichever other
' view it finds first. Every query shares the module-level ConnSQL, SQLCmd and SQLRead and reopens
' ConnSQL when it is closed. KioscoID and StoreID come from params at load and drive the survey
' query; sStore and the SendMail fields are read before EnviarCorreo builds the message.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Public Class Form1
    Dim parametros() As String
    Public KioscoID As String
    Public StoreID As String
    ''' <summary>
    ''' Shared by SendMailParams and storeName (writers) and EnviarCorreo (reader); a failed lookup
    ''' leaves the previous values in place.
    ''' </summary>
    Dim sServer, sMainEmail, sPass, sFrom, sTo, sMessage, sSubject, sStore As String
    Dim iPort As Integer

    Private Sub btTarjeta_Click(sender As Object, e As EventArgs) Handles btTarjeta.Click

        LblStatus.Text = ""

        tarjetas()

    End Sub

    Sub tarjetas()

        ' A form must stop being top-level before it can be added as a child control of Panel1;
        ' WinForms rejects a top-level form there.
        FrmTarjeta.TopLevel = False
        Panel1.Controls.Add(FrmTarjeta)
        FrmTarjeta.Show()
        FrmTarjeta.Location = New Point(0, 0)


        ' Only the first open view in this chain is closed, because the tests are ElseIf.
        If Application.OpenForms.OfType(Of FrmOfertas).Any = True Then
            FrmOfertas.Close()
        ElseIf Application.OpenForms.OfType(Of FrmEncuesta).Any = True Then
            FrmEncuesta.Close()
        ElseIf Application.OpenForms.OfType(Of FrmSolicitud).Any = True Then
            FrmSolicitud.Close()
        End If

        ' The timer is 60000 ms, so offers return after a minute. Offers, the survey and the request
        ' form stop it, so it runs only while the card view is shown.
        TmrVerOfertas.Enabled = True

    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        LblStatus.Text = ""
        btTarjeta.FlatAppearance.BorderSize = 0
        btSolicitud.FlatAppearance.BorderSize = 0
        btCatalogo.FlatAppearance.BorderSize = 0
        btOfertas.FlatAppearance.BorderSize = 0
        BtEncuesta.FlatAppearance.BorderSize = 0

        btTarjeta.BackColor = Color.Transparent
        btSolicitud.BackColor = Color.Transparent
        btCatalogo.BackColor = Color.Transparent
        btOfertas.BackColor = Color.Transparent
        BtEncuesta.BackColor = Color.Transparent
        Panel1.BackColor = Color.Transparent
        LblVer.BackColor = Color.Transparent

        ' Offers are the start view, so FrmOfertas is embedded here before the timer ever runs.
        FrmOfertas.TopLevel = False

        Try
            ' If reading the assembly version fails, the error is ignored and LblVer keeps its
            ' designer text.
            Me.LblVer.Text = "v" + Me.GetType().Assembly.GetName.Version.ToString() + "-FHD"
        Catch ex As Exception
        End Try

        Panel1.Controls.Add(FrmOfertas)
        FrmOfertas.Show()

        ' params must hold at least two space-separated tokens: the kiosk ID, then the store ID.
        ' For "K7 S2", KioscoID is "K7" and StoreID is "S2". With only one token, reading
        ' parametros(1) throws.
        parametros = params.Split(" ")
        KioscoID = parametros(0)
        StoreID = parametros(1)
        ' Loads sStore once at startup; the subject and body of every later mail use it.
        storeName(StoreID)

    End Sub

    Private Sub Form1_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated


    End Sub

    ''' <summary>
    ''' A click on the form's own surface, outside its child controls, switches to the card view and
    ''' restarts the return timer.
    ''' </summary>
    Private Sub Form1_Click(sender As Object, e As EventArgs) Handles MyBase.Click
        tarjetas()
    End Sub

    Sub VerOfertas()
        'You can change the size or location here.

        FrmOfertas.TopLevel = False
        Panel1.Controls.Add(FrmOfertas)
        FrmOfertas.Show()
        FrmOfertas.Location = New Point(0, 0)
        ' Offers are the view the timer returns to, so the timer is stopped once they are shown.
        TmrVerOfertas.Enabled = False

        If Application.OpenForms.OfType(Of FrmTarjeta).Any = True Then
            FrmTarjeta.Close()
        ElseIf Application.OpenForms.OfType(Of FrmEncuesta).Any = True Then
            FrmEncuesta.Close()
        ElseIf Application.OpenForms.OfType(Of FrmSolicitud).Any = True Then
            FrmSolicitud.Close()
        End If

        ' FrmDatos is closed on every switch to offers, survey or request, apart from the
        ' single-view chain above.
        CloseSubForms()

    End Sub

    Private Sub BtEncuesta_Click(sender As Object, e As EventArgs) Handles BtEncuesta.Click
        BuscarPregunta()
    End Sub

    Private Sub btOfertas_Click(sender As Object, e As EventArgs) Handles btOfertas.Click
        VerOfertas()
    End Sub

    Private Sub TmrVerOfertas_Tick(sender As Object, e As EventArgs) Handles TmrVerOfertas.Tick
        VerOfertas()
    End Sub

    ''' <summary>
    ''' Copies the question and four button captions into FrmEncuesta's fields before showing it, so
    ''' the survey form holds this row's values.
    ''' </summary>
    Private Sub Encuesta(KioscoID As String, StoreID As String, pregunta As String, pregID As String, bt01 As String, bt02 As String, bt03 As String, bt04 As String)

        FrmEncuesta.sKioscoID = KioscoID
        FrmEncuesta.sStoreID = StoreID
        FrmEncuesta.sQuestion = pregunta
        FrmEncuesta.sQuestID = pregID
        FrmEncuesta.sBt01 = bt01
        FrmEncuesta.sBt02 = bt02
        FrmEncuesta.sBt03 = bt03
        FrmEncuesta.sBt04 = bt04
        FrmEncuesta.TopLevel = False

        Panel1.Controls.Add(FrmEncuesta)
        FrmEncuesta.Show()
        FrmEncuesta.Location = New Point(0, 0)
        TmrVerOfertas.Enabled = False


        If Application.OpenForms.OfType(Of FrmTarjeta).Any = True Then
            FrmTarjeta.Close()
        ElseIf Application.OpenForms.OfType(Of FrmOfertas).Any = True Then
            FrmOfertas.Close()
        ElseIf Application.OpenForms.OfType(Of FrmSolicitud).Any = True Then
            FrmSolicitud.Close()
        End If

        CloseSubForms()

    End Sub

    Private Sub btSolicitud_Click(sender As Object, e As EventArgs) Handles btSolicitud.Click
        Solicitud()
    End Sub

    Private Sub Solicitud()


        FrmSolicitud.TopLevel = False
        Panel1.Controls.Add(FrmSolicitud)
        FrmSolicitud.Show()
        FrmSolicitud.Location = New Point(0, 0)
        TmrVerOfertas.Enabled = False


        If Application.OpenForms.OfType(Of FrmTarjeta).Any = True Then
            FrmTarjeta.Close()
        ElseIf Application.OpenForms.OfType(Of FrmOfertas).Any = True Then
            FrmOfertas.Close()
        ElseIf Application.OpenForms.OfType(Of FrmEncuesta).Any = True Then
            FrmEncuesta.Close()
        End If

        CloseSubForms()

    End Sub

    ''' <summary>
    ''' Closes FrmDatos when it is open; tarjetas does not call this, so FrmDatos can stay open
    ''' beside the card view.
    ''' </summary>
    Private Sub CloseSubForms()
        If Application.OpenForms.OfType(Of FrmDatos).Any = True Then
            FrmDatos.Close()
        End If
    End Sub

    ''' <summary>
    ''' Fetches the one survey question that fits this kiosk and store and shows it; all fields
    ''' start empty so a missing row is detectable.
    ''' </summary>
    Private Sub BuscarPregunta()

        Dim pregunta, pregID As String
        Dim bt01, bt02, bt03, bt04 As String
        Dim iError As Integer

        pregunta = ""
        pregID = ""
        bt01 = ""
        bt02 = ""
        bt03 = ""
        bt04 = ""
        iError = 0

        Try

            ' Reuses ConnSQL when it is already open; a closed one is replaced with a new
            ' connection.
            If ConnSQL.State = ConnectionState.Closed Then
                ConnSQL = New SqlConnection(ConnectionString) : ConnSQL.Open()
            End If

            ' Rows may match this kiosk and store, this kiosk in any store, or every kiosk; among
            ' those, TOP 1 with QuestID DESC keeps the highest QuestID, whichever of the three
            ' scopes it belongs to.
            SQLCmd = New SqlClient.SqlCommand("Select TOP 1 KioscoID, StoreID, Question, QuestID, Button1, Button2, Button3, Button4 From Verifica.dbo.SurveyQuest " _
                        + "Where (KioscoID = @KioscoID and StoreID = @StoreID) or " _
                        + "(KioscoID = @KioscoID and StoreID = 'all') or " _
                        + "(KioscoID = 'all' and StoreID = 'all') " _
                        + "Order by QuestID DESC", ConnSQL)
            SQLCmd.Parameters.AddWithValue("@KioscoID", KioscoID)
            SQLCmd.Parameters.AddWithValue("@StoreID", StoreID)

            SQLRead = SQLCmd.ExecuteReader

            ' With TOP 1 this loop runs at most once.
            While SQLRead.Read

                ' Re-checks the SQL filter in code after trimming, so a row whose padded keys fail
                ' the trimmed comparison leaves pregunta empty and is treated as no survey.
                If (KioscoID = Trim(SQLRead.GetValue(0)) And StoreID = Trim(SQLRead.GetValue(1))) Or
                    (KioscoID = Trim(SQLRead.GetValue(0)) And "all" = Trim(SQLRead.GetValue(1))) Or
                    ("all" = Trim(SQLRead.GetValue(0)) And "all" = Trim(SQLRead.GetValue(1))) Then
                    pregunta = Trim(SQLRead.GetValue(2))
                    pregID = Trim(SQLRead.GetValue(3))
                    bt01 = Trim(SQLRead.GetValue(4))
                    bt02 = Trim(SQLRead.GetValue(5))
                    bt03 = Trim(SQLRead.GetValue(6))
                    bt04 = Trim(SQLRead.GetValue(7))

                End If

            End While

            SQLRead.Close() : ConnSQL.Close()

        Catch ex As Exception
            iError = 1
            ' On any failure the shared connection is disposed; the next call sees it closed and
            ' builds a new one.
            ConnSQL.Dispose()
        End Try

        ' With no matching row the survey stays closed and Form1 tells so. A database error also
        ' keeps it closed.
        If iError = 0 And pregunta <> "" Then
            Encuesta(KioscoID, StoreID, pregunta, pregID, bt01, bt02, bt03, bt04)
        ElseIf iError = 0 Then
            LblStatus.Text = "No hay encuesta disponible"
            LblStatus.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Loads the SMTP settings and, only if that query raised no error, sends the card request
    ''' built from the four values passed in.
    ''' </summary>
    Public Sub SendMailParams(ByVal sID As String, ByVal sName As String, ByVal sPhone As String, ByVal sEmail As String)

        Dim iError As Integer

        iError = 0

        Try

            If ConnSQL.State = ConnectionState.Closed Then
                ConnSQL = New SqlConnection(ConnectionString) : ConnSQL.Open()
            End If

            ' The query reads every row of SendMail and the loop keeps the last row's values; with
            ' no rows the fields keep whatever they held before, and EnviarCorreo still runs.
            SQLCmd = New SqlClient.SqlCommand("Select Server, Port, Email, Pass, FromE, ToE, MessageE From Verifica.dbo.SendMail", ConnSQL)

            SQLRead = SQLCmd.ExecuteReader

            While SQLRead.Read

                sServer = Trim(SQLRead.GetValue(0))
                ' Port is trimmed as text and converted implicitly to Integer; a non-numeric value
                ' throws, sets iError and no mail is sent.
                iPort = Trim(SQLRead.GetValue(1))
                sMainEmail = Trim(SQLRead.GetValue(2))
                sPass = Trim(SQLRead.GetValue(3))
                sFrom = Trim(SQLRead.GetValue(4))
                sTo = Trim(SQLRead.GetValue(5))
                sMessage = Trim(SQLRead.GetValue(6))

            End While

            SQLRead.Close()
            ConnSQL.Close()

        Catch ex As Exception
            iError = 1
            ConnSQL.Dispose()
        End Try

        If iError = 0 Then
            EnviarCorreo(sID, sName, sPhone, sEmail)
        End If

    End Sub

    Private Sub storeName(ByVal storeID As String)

        Try

            If ConnSQL.State = ConnectionState.Closed Then
                ConnSQL = New SqlConnection(ConnectionString) : ConnSQL.Open()
            End If

            ' Looks up the display name of the store given at startup; with no matching row sStore
            ' keeps its earlier value.
            SQLCmd = New SqlClient.SqlCommand("Select Name From HQ1.dbo.Store where ID = @ID", ConnSQL)
            SQLCmd.Parameters.AddWithValue("@ID", storeID)

            SQLRead = SQLCmd.ExecuteReader

            While SQLRead.Read

                sStore = Trim(SQLRead.GetValue(0))

            End While

            SQLRead.Close()
            ConnSQL.Close()

        Catch ex As Exception
            ' Errors are swallowed here with no status message, leaving sStore as it was.
            ConnSQL.Dispose()
        End Try

    End Sub

    Public Sub EnviarCorreo(ByVal sID As String, ByVal sName As String, ByVal sPhone As String, ByVal sEmail As String)

        Try

            Dim server As System.Net.Mail.SmtpClient = New System.Net.Mail.SmtpClient()
            Dim email As System.Net.Mail.MailMessage = New System.Net.Mail.MailMessage()

            server.UseDefaultCredentials = False
            ' Logs in with the account and password from SendMail over SSL, on the host and port
            ' from the same row.
            server.Credentials = New System.Net.NetworkCredential(sMainEmail, sPass)
            server.Port = iPort
            server.EnableSsl = True
            server.Host = sServer
            email = New System.Net.Mail.MailMessage()


            email.From = New System.Net.Mail.MailAddress(sFrom)
            email.[To].Add(sTo)

            ' For store "Centro" and name "N" the subject reads "Centro - Solicitud Tarjeta N".
            email.Subject = sStore + " - Solicitud Tarjeta " + sName
            email.IsBodyHtml = False
            ' The body is the stored message followed by ID, name, phone and email separated by
            ' spaces, then " - " and the store name.
            email.Body = sMessage + " " + sID + " " + sName + " " + sPhone + " " + sEmail + " - " + sStore

            ' A send failure is caught here and told on LblStatus.
            server.Send(email)

        Catch ex As Exception
            ' Any failure in this block, including a badly formed From or To address, shows the
            ' same status text.
            LblStatus.Text = "No se pudo enviar la solicitud"
            LblStatus.Visible = True
        End Try

    End Sub

End Class
