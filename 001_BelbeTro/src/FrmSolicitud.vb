' Runs a kiosk form where a customer requests a card by typing an ID, name, phone and email on
' on-screen keyboard buttons. The checked radio button decides which text box receives keystrokes
' and backspaces. When a field other than the ID is clicked, an ID must be present, and while
' Validado is 0 the ID is looked up. validarTarjeta checks one table first; on a match it offers
' the question panel that leads to FrmTarjeta. Otherwise validarUsuario prefills the fields from a
' customer table. The request button checks the required fields, inserts a row through ConnSQL,
' shows the final panel and hands the data to Form1.SendMailParams.
Imports System.Globalization
Public Class FrmSolicitud
    ''' <summary>
    ''' Lookup flag: 0 means the ID has not yet matched the customer table. validarUsuario sets it
    ''' to 1 on a match, which stops field clicks from repeating the queries. limpiar resets it to
    ''' 0. A match in validarTarjeta leaves it at 0.
    ''' </summary>
    Dim Validado As Integer
    Private Sub FrmSolicitud_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        btClean.FlatAppearance.BorderSize = 0
        btClean.BackColor = Color.Transparent
        btRequest.FlatAppearance.BorderSize = 0
        btRequest.BackColor = Color.Transparent
        tbID.BackColor = Color.LightBlue
        Validado = 0
        ' limpiar puts the form in its starting state: all fields empty, ID selected and
        ' highlighted, and the keyboard panel shown instead of the question panel.
        limpiar()
    End Sub
    ''' <summary>
    ''' Appends the key text to the box whose radio button is checked; if none is checked, the
    ''' keystroke is dropped.
    ''' </summary>
    Private Sub Screenkeyboard(text As String)
        ' Turning the timer off and on restarts its interval, so TmrSolOfertas only ticks after
        ' the keyboard has been idle for a full interval.
        TmrSolOfertas.Enabled = False
        If rbID.Checked Then
            tbID.Text = tbID.Text & text
        ElseIf rbName.Checked Then
            tbName.Text = tbName.Text & text
        ElseIf rbPhone.Checked Then
            tbPhone.Text = tbPhone.Text & text
        ElseIf rbEmail.Checked Then
            tbEmail.Text = tbEmail.Text & text
        End If
        TmrSolOfertas.Enabled = True
    End Sub
    ''' <summary>
    ''' Selecting the name field needs a non-empty ID. While Validado is still 0, every click reruns
    ''' the ID lookup, so an ID that matched nothing is queried again on each click.
    ''' </summary>
    Private Sub tbName_Click(sender As Object, e As EventArgs) Handles tbName.Click
        If tbID.Text <> "" Then
            rbName.Checked = True
            tbName.BackColor = Color.LightBlue
            tbID.BackColor = Color.White
            tbPhone.BackColor = Color.White
            tbEmail.BackColor = Color.White
            lblError.Visible = False
            If Validado = 0 Then
                validarTarjeta(tbID.Text)
            End If
        Else
            ' With no ID, the field is not selected and the ID box is flagged red instead.
            validar()
        End If
    End Sub
    Private Sub validar()
        lblError.Text = "Ingrese su ID"
        lblError.Visible = True
        tbID.BackColor = Color.Red
    End Sub
    Private Sub btClean_Click(sender As Object, e As EventArgs) Handles btClean.Click
        limpiar()
    End Sub
    ''' <summary>
    ''' Shared by the clear button, the No answer and form load. It also clears Validado so the next
    ''' field click runs a fresh lookup.
    ''' </summary>
    Private Sub limpiar()
        tbID.Text = ""
        tbName.Text = ""
        tbPhone.Text = ""
        tbEmail.Text = ""
        Validado = 0
        rbID.Checked = True
        lblError.Text = "CAMPOS OBLIGATORIOS"
        lblError.Visible = False
        lblAct.Visible = False
        tbID.Focus()
        ' ResetID repeats the ID selection and colours, so the ID box is highlighted even if a
        ' field was left red by a failed request.
        ResetID()
        ' Restores the keyboard panel and hides the question panel that validarTarjeta may have
        ' brought up.
        keyBack()
    End Sub
    Private Sub ResetID()
        rbID.Checked = True
        tbName.BackColor = Color.White
        tbID.BackColor = Color.LightBlue
        tbPhone.BackColor = Color.White
        tbEmail.BackColor = Color.White
        lblError.Visible = False
        lblAct.Visible = False
    End Sub
    Private Sub keyBack()
        pKeyboard.Visible = True
        pQuest.Visible = False
    End Sub
    ''' <summary>
    ''' Unlike the other field clicks, selecting the ID needs no prior input and triggers no lookup.
    ''' </summary>
    Private Sub tbID_Click(sender As Object, e As EventArgs) Handles tbID.Click
        rbID.Checked = True
        tbName.BackColor = Color.White
        tbID.BackColor = Color.LightBlue
        tbPhone.BackColor = Color.White
        tbEmail.BackColor = Color.White
        lblError.Visible = False
    End Sub
    ''' <summary>
    ''' Same rule as tbName_Click: an ID is required, and the lookup runs while Validado is 0.
    ''' </summary>
    Private Sub tbPhone_Click(sender As Object, e As EventArgs) Handles tbPhone.Click
        If tbID.Text <> "" Then
            rbPhone.Checked = True
            tbName.BackColor = Color.White
            tbID.BackColor = Color.White
            tbPhone.BackColor = Color.LightBlue
            tbEmail.BackColor = Color.White
            lblError.Visible = False
            If Validado = 0 Then
                validarTarjeta(tbID.Text)
            End If
        Else
            validar()
        End If
    End Sub
    ''' <summary>
    ''' Same rule as tbName_Click, with the email box selected and highlighted.
    ''' </summary>
    Private Sub tbEmail_Click(sender As Object, e As EventArgs) Handles tbEmail.Click
        If tbID.Text <> "" Then
            rbEmail.Checked = True
            tbName.BackColor = Color.White
            tbID.BackColor = Color.White
            tbPhone.BackColor = Color.White
            tbEmail.BackColor = Color.LightBlue
            lblError.Visible = False
            If Validado = 0 Then
                validarTarjeta(tbID.Text)
            End If
        Else
            validar()
        End If
    End Sub
    ''' <summary>
    ''' Every letter and digit key passes its own caption, so the button's Text is the character
    ''' typed.
    ''' </summary>
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        Screenkeyboard(Button11.Text)
    End Sub
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        Screenkeyboard(Button10.Text)
    End Sub
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Screenkeyboard(Button9.Text)
    End Sub
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Screenkeyboard(Button8.Text)
    End Sub
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Screenkeyboard(Button7.Text)
    End Sub
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Screenkeyboard(Button6.Text)
    End Sub
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Screenkeyboard(Button5.Text)
    End Sub
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Screenkeyboard(Button4.Text)
    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Screenkeyboard(Button3.Text)
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Screenkeyboard(Button2.Text)
    End Sub
    Private Sub Button22_Click(sender As Object, e As EventArgs) Handles Button22.Click
        Screenkeyboard(Button22.Text)
    End Sub
    Private Sub Button21_Click(sender As Object, e As EventArgs) Handles Button21.Click
        Screenkeyboard(Button21.Text)
    End Sub
    Private Sub Button20_Click(sender As Object, e As EventArgs) Handles Button20.Click
        Screenkeyboard(Button20.Text)
    End Sub
    Private Sub Button19_Click(sender As Object, e As EventArgs) Handles Button19.Click
        Screenkeyboard(Button19.Text)
    End Sub
    Private Sub Button18_Click(sender As Object, e As EventArgs) Handles Button18.Click
        Screenkeyboard(Button18.Text)
    End Sub
    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles Button17.Click
        Screenkeyboard(Button17.Text)
    End Sub
    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        Screenkeyboard(Button16.Text)
    End Sub
    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        Screenkeyboard(Button15.Text)
    End Sub
    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        Screenkeyboard(Button14.Text)
    End Sub
    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        Screenkeyboard(Button13.Text)
    End Sub
    Private Sub Button32_Click(sender As Object, e As EventArgs) Handles Button32.Click
        Screenkeyboard(Button32.Text)
    End Sub
    Private Sub Button31_Click(sender As Object, e As EventArgs) Handles Button31.Click
        Screenkeyboard(Button31.Text)
    End Sub
    Private Sub Button30_Click(sender As Object, e As EventArgs) Handles Button30.Click
        Screenkeyboard(Button30.Text)
    End Sub
    Private Sub Button29_Click(sender As Object, e As EventArgs) Handles Button29.Click
        Screenkeyboard(Button29.Text)
    End Sub
    Private Sub Button28_Click(sender As Object, e As EventArgs) Handles Button28.Click
        Screenkeyboard(Button28.Text)
    End Sub
    Private Sub Button27_Click(sender As Object, e As EventArgs) Handles Button27.Click
        Screenkeyboard(Button27.Text)
    End Sub
    Private Sub Button26_Click(sender As Object, e As EventArgs) Handles Button26.Click
        Screenkeyboard(Button26.Text)
    End Sub
    Private Sub Button25_Click(sender As Object, e As EventArgs) Handles Button25.Click
        Screenkeyboard(Button25.Text)
    End Sub
    Private Sub Button24_Click(sender As Object, e As EventArgs) Handles Button24.Click
        Screenkeyboard(Button24.Text)
    End Sub
    Private Sub Button23_Click(sender As Object, e As EventArgs) Handles Button23.Click
        Screenkeyboard(Button23.Text)
    End Sub
    Private Sub Button38_Click(sender As Object, e As EventArgs) Handles Button38.Click
        Screenkeyboard(Button38.Text)
    End Sub
    Private Sub Button37_Click(sender As Object, e As EventArgs) Handles Button37.Click
        Screenkeyboard(Button37.Text)
    End Sub
    Private Sub Button36_Click(sender As Object, e As EventArgs) Handles Button36.Click
        Screenkeyboard(Button36.Text)
    End Sub
    Private Sub Button35_Click(sender As Object, e As EventArgs) Handles Button35.Click
        Screenkeyboard(Button35.Text)
    End Sub
    Private Sub Button34_Click(sender As Object, e As EventArgs) Handles Button34.Click
        Screenkeyboard(Button34.Text)
    End Sub
    Private Sub Button33_Click(sender As Object, e As EventArgs) Handles Button33.Click
        Screenkeyboard(Button33.Text)
    End Sub
    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        Screenkeyboard(Button12.Text)
    End Sub
    Private Sub Button40_Click(sender As Object, e As EventArgs) Handles Button40.Click
        Screenkeyboard(Button40.Text)
    End Sub
    Private Sub Button42_Click(sender As Object, e As EventArgs) Handles Button42.Click
        Screenkeyboard(Button42.Text)
    End Sub
    Private Sub Button43_Click(sender As Object, e As EventArgs) Handles Button43.Click
        Screenkeyboard(Button43.Text)
    End Sub
    Private Sub Button41_Click(sender As Object, e As EventArgs) Handles Button41.Click
        Screenkeyboard(Button41.Text)
    End Sub
    Private Sub Button39_Click(sender As Object, e As EventArgs) Handles Button39.Click
        Screenkeyboard(Button39.Text)
    End Sub
    ''' <summary>
    ''' The space bar sends a literal space instead of its caption.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Screenkeyboard(" ")
    End Sub
    ''' <summary>
    ''' Backspace key for the on-screen keyboard.
    ''' </summary>
    Private Sub Button44_Click(sender As Object, e As EventArgs) Handles Button44.Click
        borrarUno()
    End Sub
    ''' <summary>
    ''' Removes the last character of the selected field, for example "1234" becomes "123". The
    ''' length check keeps Substring from getting a negative length on an empty box.
    ''' </summary>
    Private Sub borrarUno()
        If rbID.Checked Then
            If tbID.TextLength > 0 Then
                tbID.Text = tbID.Text.Substring(0, tbID.Text.Length - 1)
            End If
        ElseIf rbName.Checked Then
            If tbName.TextLength > 0 Then
                tbName.Text = tbName.Text.Substring(0, tbName.Text.Length - 1)
            End If
        ElseIf rbPhone.Checked Then
            If tbPhone.TextLength > 0 Then
                tbPhone.Text = tbPhone.Text.Substring(0, tbPhone.Text.Length - 1)
            End If
        ElseIf rbEmail.Checked Then
            If tbEmail.TextLength > 0 Then
                tbEmail.Text = tbEmail.Text.Substring(0, tbEmail.Text.Length - 1)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Required-field check: the ID and name must be filled, plus at least one of phone or email.
    ''' For example, an empty phone with a filled email passes. Each missing item is marked red, and
    ''' the phone box alone stands for the phone-or-email pair.
    ''' </summary>
    Private Sub btRequest_Click(sender As Object, e As EventArgs) Handles btRequest.Click
        Dim ErrorByBlank As Integer = 0
        If tbID.Text = "" Then
            tbID.BackColor = Color.Red
            ErrorByBlank = 1
        End If
        If tbName.Text = "" Then
            tbName.BackColor = Color.Red
            ErrorByBlank = 1
        End If
        If tbPhone.Text = "" And tbEmail.Text = "" Then
            tbPhone.BackColor = Color.Red
            ErrorByBlank = 1
        End If
        If ErrorByBlank = 0 Then
            Guardar()
        Else
            ' The label shows whatever text it was last given; nothing is saved.
            lblError.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Inserts the request and switches the screen to the final panel. Any exception leaves the
    ''' keyboard panel up and shows the save error.
    ''' </summary>
    Private Sub Guardar()
        Try
            ' The connection is only rebuilt when closed. After a Catch disposes it, its state
            ' reads Closed, so the next call here creates a fresh one.
            If ConnSQL.State = ConnectionState.Closed Then
                ConnSQL = New SqlClient.SqlConnection(ConnectionString)
                ConnSQL.Open()
            End If

            SQLCmd2 = New SqlClient.SqlCommand("Insert into Verifica.dbo.SolicitudTarjeta (KioscoID, StoreID, CustomerID, CustomerName, CustomerPhone, CustomerEmail) values (@KioscoID, @StoreID, @CustomerID, @CustomerName, @CustomerPhone, @CustomerEmail)", ConnSQL)
            ' Appending "" turns a Nothing kiosk or store value into an empty string before it
            ' becomes a parameter.
            SQLCmd2.Parameters.AddWithValue("@KioscoID", Form1.KioscoID & "")
            SQLCmd2.Parameters.AddWithValue("@StoreID", Form1.StoreID & "")
            SQLCmd2.Parameters.AddWithValue("@CustomerID", tbID.Text)
            SQLCmd2.Parameters.AddWithValue("@CustomerName", tbName.Text)
            SQLCmd2.Parameters.AddWithValue("@CustomerPhone", tbPhone.Text)
            SQLCmd2.Parameters.AddWithValue("@CustomerEmail", tbEmail.Text)
            ' The INSERT is executed by the adapter's Fill. The statement returns no rows, so
            ' SQLTable stays empty and only the side effect matters.
            SQLAdap = New SqlClient.SqlDataAdapter(SQLCmd2)
            Dim CmdBuilder As New SqlClient.SqlCommandBuilder(SQLAdap)
            Dim SQLTable As New DataTable
            SQLTable.Locale = CultureInfo.InvariantCulture
            SQLAdap.Fill(SQLTable)
            ConnSQL.Close()
            pKeyboard.Visible = False
            pFinal.Location = New Point(527, 80)
            pFinal.Visible = True
            ' The mail step runs after the insert and close. If it throws, the Catch still reports
            ' that the request could not be saved, although the row was already written.
            Form1.SendMailParams(tbID.Text, tbName.Text, tbPhone.Text, tbEmail.Text)
        Catch ex As Exception
            ConnSQL.Dispose()
            lblError.Text = "No se pudo guardar la solicitud"
            lblError.Visible = True
        End Try
    End Sub
    ''' <summary>
    ''' First lookup: takes at most one row whose identificacion equals the typed ID. A match fills
    ''' the name and covers the keyboard with the question panel at (527, 80). btSi and btNo then
    ''' decide what happens next. The query uses tbID.Text, which every caller also passes as sID.
    ''' </summary>
    Private Sub validarTarjeta(ByVal sID As String)
        Try
            If ConnSQL.State = ConnectionState.Closed Then
                ConnSQL = New SqlClient.SqlConnection(ConnectionString)
                ConnSQL.Open()
            End If
            Dim x = 0
            SQLCmd = New SqlClient.SqlCommand("Select top 1 identificacion, nombre from TAR.ATC.dbo.REP_CLIENTE_PARA_CORREO_KIOSCO where identificacion = @identificacion", ConnSQL)
            SQLCmd.Parameters.AddWithValue("@identificacion", tbID.Text)
            SQLRead = SQLCmd.ExecuteReader
            While SQLRead.Read
                ' Database values are trimmed before comparing, so padded stored IDs still match
                ' the typed text.
                If tbID.Text = Trim(SQLRead.GetValue(0)) Then
                    x = 1
                    tbName.Text = Trim(SQLRead.GetValue(1))
                    pQuest.Location = New Point(527, 80)
                    pKeyboard.Visible = False
                    pQuest.Visible = True
                End If
            End While
            SQLRead.Close()
            ConnSQL.Close()
            ' Only when no row matched does the search fall back to the customer table.
            If x = 0 Then
                validarUsuario(sID)
            End If
        Catch ex As Exception
            ' Any failure here, including failing to open the connection, also falls back to
            ' validarUsuario with the same ID.
            ConnSQL.Dispose()
            validarUsuario(sID)
        End Try
    End Sub
    ''' <summary>
    ''' Second lookup, against the customer table by AccountNumber. A match fills name, phone and
    ''' email and sets Validado to 1. For example, first name "Ana" and last name "Perez" give "Ana
    ''' Perez".
    ''' </summary>
    Private Sub validarUsuario(ByVal sID As String)
        Try
            If ConnSQL.State = ConnectionState.Closed Then
                ConnSQL = New SqlClient.SqlConnection(ConnectionString)
                ConnSQL.Open()
            End If
            Dim x = 0
            SQLCmd = New SqlClient.SqlCommand("Select AccountNumber, FirstName, LastName, PhoneNumber, EmailAddress From HQ1.dbo.Customer where AccountNumber = @AccountNumber", ConnSQL)
            SQLCmd.Parameters.AddWithValue("@AccountNumber", sID & "")
            SQLRead = SQLCmd.ExecuteReader
            While SQLRead.Read
                If sID = Trim(SQLRead.GetValue(0)) Then
                    x = 1
                    tbName.Text = Trim(SQLRead.GetValue(1)) & " " & Trim(SQLRead.GetValue(2))
                    tbPhone.Text = Trim(SQLRead.GetValue(3))
                    tbEmail.Text = Trim(SQLRead.GetValue(4))
                    Validado = 1
                End If
            End While
            SQLRead.Close()
            ConnSQL.Close()
            ' With no match, focus moves to the name box so the customer can type the details by
            ' hand. Validado stays 0, so the next field click queries again.
            If x = 0 Then
                tbName.Focus()
            Else
                ' A match with a phone or email is enough to submit, so the customer is prompted
                ' to press the request button. With neither, the phone box is flagged and selected
                ' so the keyboard types into it.
                If tbPhone.Text <> "" Or tbEmail.Text <> "" Then
                    lblError.Text = "Presione SOLICITAR"
                    lblError.Visible = True
                    lblAct.Visible = True
                Else
                    tbPhone.BackColor = Color.Red
                    lblError.Show()
                    rbPhone.Checked = True
                End If
            End If
        Catch ex As Exception
            ' Errors are swallowed: the fields keep what they had and Validado stays 0, so a later
            ' field click retries the lookup.
            ConnSQL.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Answering No discards the match from validarTarjeta and returns to an empty form.
    ''' </summary>
    Private Sub btNo_Click(sender As Object, e As EventArgs) Handles btNo.Click
        limpiar()
    End Sub
    ''' <summary>
    ''' Answering Yes passes the ID to FrmTarjeta and runs its search. The text is set before
    ''' PerformClick so the search sees this ID, and then this form closes.
    ''' </summary>
    Private Sub btSi_Click(sender As Object, e As EventArgs) Handles btSi.Click
        FrmTarjeta.TextBox1.Text = tbID.Text
        FrmTarjeta.Show()
        FrmTarjeta.btSearch.PerformClick()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Fires only after typing pauses for a full timer interval, because each keystroke restarts
    ''' the timer, and then hands control to Form1.VerOfertas.
    ''' </summary>
    Private Sub TmrSolOfertas_Tick(sender As Object, e As EventArgs) Handles TmrSolOfertas.Tick
        Form1.VerOfertas()
    End Sub
End Class
