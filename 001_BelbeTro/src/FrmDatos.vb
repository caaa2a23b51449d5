' Shows a customer's account figures, taken from public fields set before the form loads, and on
' request prints either a balance slip or a full statement. Each print button first makes sure
' C:\Library exists, then UpdateStats finds the customer's latest row in the kiosk stats table and
' stamps it with an action code before printing starts. The statement path runs DatosEncabezado,
' header, detalles, footer and printCR in that order, and each step reads class fields that an
' earlier one filled. The balance path runs DatosSaldo, then GeneralXML. Both use the shared
' ConnSQL, SQLCmd and SQLRead objects, overwrite their XML files each time, print one report copy
' and close back to FrmTarjeta.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Xml
Public Class FrmDatos
    ''' <summary>
    ''' The caller sets these public fields before the form is shown. Datos copies them onto the
    ''' labels and derives sLimit, sDisp, sMinimo and sNoCuenta from them, and every query filters
    ''' on sIdent.
    ''' </summary>
    Public sNombre As String
    Public sCuenta As String
    Public sDia As String
    Public sDispo As String
    Public sUltSaldo As String
    Public sMin As String
    Public sLimite As String
    Public sIdent As String

    ''' <summary>
    ''' Statement header values. DatosEncabezado fills most of them from the statement view, but
    ''' sLimit, sDisp and sMinimo come from Datos, so the printed statement shows the same "B/. "
    ''' text as the screen.
    ''' </summary>
    Private sNoCuenta As String
    Private sEmpresa As String
    Private sProducto As String
    Private sSucursal As String
    Private sRuc As String
    Private sTelefono As String
    Private sLimit As String
    Private sDisp As String
    Private sMinimo As String
    Private sEstFecha As String
    Private sEstado As String
    Private sPeriodoIni As String
    Private sPeriodoFin As String
    Private sSaldoAnterior As String

    ''' <summary>
    ''' Balance-slip values, filled by DatosSaldo and written out by GeneralXML. They are declared
    ''' without a type, so they hold Object values.
    ''' </summary>
    Private zCedula, zCuenta, zNombre, zLimite, zUltSaldo, zFecUltCom, zMonUltCompra, zFecApe,
    zFecCorte, zPagarAntesDE, zCorte, zFecUltPago, zMonUltPago, zpago_minimo, zDisponible

    ''' <summary>
    ''' Aging buckets, cancel date and three messages for the statement footer. DatosEncabezado
    ''' fills them and footer writes them.
    ''' </summary>
    Private sCorriente As String
    Private s30d As String
    Private s60d As String
    Private s90d As String
    Private s120d As String
    Private sCancelar As String
    Private sMens1 As String
    Private sMens2 As String
    Private sMens3 As String

    ''' <summary>
    ''' Closing balance, already formatted with the "B/. " prefix for the header.
    ''' </summary>
    Private sSaldo_Cierre As String

    Private Sub lblStatus_Click(sender As Object, e As EventArgs) Handles lblStatus.Click

    End Sub

    Private Sub Bt_ImpSaldo_Click(sender As Object, e As EventArgs) Handles Bt_ImpSaldo.Click
        lblStatus.Text = "Imprimiendo Saldo...."
        ' "S" selects the balance-slip path: action code 3 in UpdateStats, then DatosSaldo.
        Call CrearDirectorio("S")

    End Sub

    ''' <summary>
    ''' Closes the form through the same handler as the close button, so the return to FrmTarjeta
    ''' and the restart of TmrVerOfertas happen in one place.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        btCerrar.PerformClick()
    End Sub

    Private Sub Bt_Print_Click(sender As Object, e As EventArgs) Handles Bt_Print.Click
        lblStatus.Text = "Buscando Datos...."
        ' "E" selects the statement path: action code 2, then DatosEncabezado("P").
        Call CrearDirectorio("E")

    End Sub

    ''' <summary>
    ''' Records which print the customer asked for, then starts it. The latest KioscoStats row for
    ''' this customer, kiosk and store is found by StatsID descending. Its ActionID is set, and only
    ''' then is the print chain called, so a failure anywhere in the chain lands in the Catch here.
    ''' </summary>
    Private Sub UpdateStats(tipo As String)

        Dim StatsID As Integer

        Try
            ' ConnSQL is shared. A disposed connection reports Closed, so after an earlier failure
            ' a new connection is built from ConnectionString here.
            If ConnSQL.State = ConnectionState.Closed Then
                ConnSQL = New SqlClient.SqlConnection(ConnectionString)
                ConnSQL.Open()
            End If
            SQLCmd = New SqlClient.SqlCommand("select TOP 1 StatsID, CustomerID, KioscoID, StoreID from Verifica.dbo.KioscoStats where CustomerID = @CustomerID and KioscoID = @KioscoID and StoreID = @StoreID Order by StatsID DESC", ConnSQL)
            SQLCmd.Parameters.AddWithValue("@CustomerID", If(sIdent, ""))
            SQLCmd.Parameters.AddWithValue("@KioscoID", If(Form1.KioscoID, ""))
            SQLCmd.Parameters.AddWithValue("@StoreID", Form1.StoreID)
            SQLRead = SQLCmd.ExecuteReader
            Do While SQLRead.Read
                ' The query already filters on the three keys. This check compares the trimmed
                ' values again, so a returned row counts only if they equal the current values
                ' exactly. If no row passes, StatsID keeps 0 and the update below is sent with
                ' StatsID 0.
                If sIdent = Trim(SQLRead.GetValue(1)) And Form1.KioscoID = Trim(SQLRead.GetValue(2)) And Form1.StoreID = Trim(SQLRead.GetValue(3)) Then
                    StatsID = SQLRead.GetValue(0) 'Llave
                End If
            Loop
            SQLRead.Close()
            ConnSQL.Close()

            Dim actionID As Integer = 0
            ' Any other tipo leaves actionID at 0. The two buttons pass only "E" or "S".
            If tipo = "E" Then
                actionID = 2
            ElseIf tipo = "S" Then
                actionID = 3
            End If

            ConnSQL.Open()

            SQLCmd = New SqlClient.SqlCommand("Update Verifica.dbo.KioscoStats Set ActionID = @ActionID where StatsID = @StatsID", ConnSQL)
            SQLCmd.Parameters.AddWithValue("@ActionID", CStr(actionID))
            SQLCmd.Parameters.AddWithValue("@StatsID", CStr(StatsID))
            ' The UPDATE runs when Fill executes the command. It returns no rows, so tabla stays
            ' empty.
            SQLAdap = New SqlClient.SqlDataAdapter(SQLCmd)
            Dim commandBuilder As SqlCommandBuilder = New SqlCommandBuilder(SQLAdap)
            Dim tabla As DataTable = New DataTable()
            tabla.Locale = System.Globalization.CultureInfo.InvariantCulture

            SQLAdap.Fill(tabla)
            ConnSQL.Close()

            ' Printing runs only after the stats update succeeds. Any exception here or further
            ' down the print chain ends in the Catch below, which tells it on lblStatus.
            If tipo = "E" Then
                lblStatus.Text = "Imprimindo estado..."
                Call DatosEncabezado("P")
            ElseIf tipo = "S" Then
                Call DatosSaldo()
            End If

        Catch ex As Exception
            ' Disposing leaves the shared connection Closed, and the next caller's State check
            ' turns that into a fresh connection.
            ConnSQL.Dispose()
            lblStatus.Text = "No se pudo imprimir"
        End Try
    End Sub

    ''' <summary>
    ''' Returns to the card screen. FrmTarjeta is embedded in Form1.Panel1 at the top-left corner
    ''' and shown, this form closes, and the offers timer on Form1 is switched back on.
    ''' </summary>
    Private Sub btCerrar_Click(sender As Object, e As EventArgs) Handles btCerrar.Click

        ' A form must stop being top-level before it can be added to another control's Controls
        ' collection, or WinForms throws.
        FrmTarjeta.TopLevel = False
        Form1.Panel1.Controls.Add(FrmTarjeta)
        FrmTarjeta.Location = New Point(0, 0)
        FrmTarjeta.Show()
        Me.Close()
        Form1.TmrVerOfertas.Enabled = True
    End Sub

    Private Sub FrmDatos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        btCerrar.FlatAppearance.BorderSize = 0
        Bt_Print.FlatAppearance.BorderSize = 0
        Bt_Print.BackColor = Color.Transparent
        lblStatus.BackColor = Color.Transparent
        ' On first load the labels are filled from the public fields.
        Datos()
    End Sub
    ''' <summary>
    ''' Copies the public fields onto the labels and keeps the formatted texts that the statement
    ''' header and footer need. FormatNumber gives two decimals with the current culture's grouping,
    ''' so a limit of "1500" shows as "B/. 1,500.00" where the comma groups thousands. A value that
    ''' is not numeric makes FormatNumber throw.
    ''' </summary>
    Private Sub Datos()
        Me.lblName.Text = sNombre
        Me.lblAccount.Text = sCuenta

        Me.lblLimit.Text = "B/. " & FormatNumber(sLimite, 2)
        sLimit = Me.lblLimit.Text

        Me.LblDispo.Text = "B/. " & FormatNumber(sDispo, 2)
        sDisp = Me.LblDispo.Text

        Me.LblUltSaldo.Text = "B/. " & FormatNumber(sUltSaldo, 2)

        Me.lblMinimo.Text = "B/. " & FormatNumber(sMin, 2)
        sMinimo = Me.lblMinimo.Text

        ' Header account line: the account number, five spaces, then the identification. For
        ' example, "A1" and "X9" give "A1     X9".
        sNoCuenta = sCuenta & "     " & sIdent

    End Sub
    ''' <summary>
    ''' Running Datos on every activation picks up public fields the caller changed while this form
    ''' was already open.
    ''' </summary>
    Private Sub FrmDatos_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Call Datos()
    End Sub

    ''' <summary>
    ''' Makes sure C:\Library exists before any XML file is written there, then hands off to
    ''' UpdateStats.
    ''' </summary>
    Private Sub CrearDirectorio(tipo As String)


        Try

            If Not Directory.Exists("C:\Library") Then
                Directory.CreateDirectory("C:\Library")
            End If

            ' UpdateStats handles its own errors, so this Catch only sees a failure to create the
            ' folder. In that case nothing is logged or printed, and lblStatus tells it.
            Call UpdateStats(tipo)


        Catch ex As Exception
            lblStatus.Text = "No se pudo imprimir"
        End Try

    End Sub
    ''' <summary>
    ''' Loads the statement header, aging and footer fields for sIdent from the statement view. With
    ''' type "P", a successful load goes on to header and prints the statement. With "B", it only
    ''' checks availability and, on a match, says so on lblStatus. When no row matches, the print
    ''' button is disabled for either type.
    ''' </summary>
    Public Sub DatosEncabezado(type As String)

        ' i becomes 1 when nothing was found or the query failed. Printing proceeds only when i is
        ' 0 and type is "P".
        Dim i As Integer = 0


        Try

            Dim disponible As Boolean = False
            If ConnSQL.State = ConnectionState.Closed Then
                ConnSQL = New SqlClient.SqlConnection(ConnectionString)
                ConnSQL.Open()
            End If
            SQLCmd = New SqlClient.SqlCommand("select TOP 1 identificacion, nombre_empresa, sistema, nom_sucursal, ruc, telefono_c1," _
                                              & " descripcion_estado, fecha_est_cta, " _
                                              & " fecha_inicio_tran, fecha_fin_tran, " _
                                              & "saldo_anterior, saldo_corriente, saldo_30_dias, saldo_60_dias, " _
                                              & "saldo_90_dias, saldo_120_dias, " _
                                              & " f_fin_de_pago, mensaje_1, mensaje_2, mensaje_3, saldo_cierre " _
                                              & " from TAR.ATC.dbo.REP_CLIENTE_PARA_CORREO_KIOSCO " _
                                              & " where identificacion = @Ident", ConnSQL)
            SQLCmd.Parameters.AddWithValue("@Ident", If(sIdent, ""))
            SQLRead = SQLCmd.ExecuteReader
            Do While SQLRead.Read
                ' The same exact trimmed comparison as in UpdateStats. TOP 1 means at most one row
                ' is read, so all these fields come from a single row.
                If sIdent = Trim(SQLRead.GetValue(0)) Then
                    disponible = True
                    sEmpresa = Trim(SQLRead.GetValue(1))
                    sProducto = Trim(SQLRead.GetValue(2))
                    sSucursal = Trim(SQLRead.GetValue(3))
                    sRuc = Trim(SQLRead.GetValue(4))
                    sTelefono = Trim(SQLRead.GetValue(5))
                    sEstado = Trim(SQLRead.GetValue(6))
                    sEstFecha = Trim(SQLRead.GetValue(7))
                    ' Keeps only the text before the first space, dropping a time part if the
                    ' value has one.
                    Dim StringSeparado As String() = sEstFecha.Split(" ")
                    sEstFecha = StringSeparado(0)

                    sPeriodoIni = Trim(SQLRead.GetValue(8))
                    sPeriodoFin = Trim(SQLRead.GetValue(9))
                    ' Amounts get two decimals. The previous, current and closing balances carry
                    ' the "B/. " prefix, while the 30 to 120 day buckets are plain numbers.
                    sSaldoAnterior = "B/. " & FormatNumber(SQLRead.GetValue(10), 2)
                    sCorriente = "B/. " & FormatNumber(SQLRead.GetValue(11), 2)
                    s30d = FormatNumber(SQLRead.GetValue(12), 2)
                    s60d = FormatNumber(SQLRead.GetValue(13), 2)
                    s90d = FormatNumber(SQLRead.GetValue(14), 2)
                    s120d = FormatNumber(SQLRead.GetValue(15), 2)
                    sCancelar = Trim(SQLRead.GetValue(16)) 'Fecha de cancelacion 
                    ' A missing message prints as "***" instead of an empty footer line.
                    If Not SQLRead.IsDBNull(17) Then
                        sMens1 = Trim(SQLRead.GetValue(17))
                    Else
                        sMens1 = "***"
                    End If
                    If Not SQLRead.IsDBNull(18) Then
                        sMens2 = Trim(SQLRead.GetValue(18))
                    Else
                        sMens2 = "***"
                    End If
                    If Not SQLRead.IsDBNull(19) Then
                        sMens3 = Trim(SQLRead.GetValue(19))
                    Else
                        sMens3 = "***"
                    End If

                    sSaldo_Cierre = "B/. " & FormatNumber(SQLRead.GetValue(20), 2)

                    If type = "B" Then
                        lblStatus.Text = "Estado de cuenta disponible"
                    End If
                End If
            Loop
            SQLRead.Close()
            ' The print button stays disabled for the rest of this form's life, because nothing in
            ' this class sets Enabled back to True.
            If disponible = False Then
                lblStatus.Text = "Su estado de cuenta aun no esta disponible"
                lblStatus.ForeColor = Color.Red
                Bt_Print.Enabled = False
                Bt_Print.BackColor = Color.Gray
                LblBtPrntDisable.Visible = True
                i = 1
            End If
            ConnSQL.Close()
        Catch ex As Exception
            i = 1
            ConnSQL.Dispose()
            ' With type "B", a failure leaves lblStatus unchanged.
            If type = "P" Then lblStatus.Text = "No se pudo imprimir"

        End Try

        ' header is called outside the Try, so an exception from the writing or printing steps
        ' goes to the caller (UpdateStats on the "E" path) rather than to the Catch above.
        If i = 0 And type = "P" Then
            header()
        End If


    End Sub

    ''' <summary>
    ''' Loads the balance-slip values for sIdent from the card view into the z fields. If the query
    ''' succeeds, it then writes and prints the slip. If no row matches, the z fields keep their
    ''' earlier values and GeneralXML still runs.
    ''' </summary>
    Private Sub DatosSaldo()

        Dim i As Integer = 0
        Try
            If ConnSQL.State = ConnectionState.Closed Then
                ConnSQL = New SqlClient.SqlConnection(ConnectionString)
                ConnSQL.Open()

            End If
            Dim con As String
            con = "select [Cedula],[Cuenta],[Nombre],[Limite],[UltSaldo],[FecUltCom],[MonUltCompra],[FecApe],[FecCorte],[PagarAntesDE],[Corte], " _
            & " [FecUltPago], [MonUltPago], [pago_minimo] from [HQ1].[dbo].[View_ClienteTarjetaWEB] where Cedula = @Ident"
            SQLCmd = New SqlClient.SqlCommand(con, ConnSQL)
            SQLCmd.Parameters.AddWithValue("@Ident", If(sIdent, ""))
            SQLRead = SQLCmd.ExecuteReader
            Do While SQLRead.Read
                ' The query has no TOP, so if several rows match, the last one read overwrites the
                ' earlier ones.
                If sIdent = Trim(SQLRead.GetValue(0)) Then

                    zCedula = Trim(SQLRead.GetValue(0))
                    zCuenta = Trim(SQLRead.GetValue(1))
                    zNombre = Trim(SQLRead.GetValue(2))
                    ' zDisponible is not read from the view. It is the limit minus the last
                    ' balance, so a limit of 1000 and a last balance of 250.5 give "B/.749.50".
                    ' These amounts use "B/." without the space used on the statement.
                    zLimite = "B/." & FormatNumber(SQLRead.GetValue(3), 2)
                    zUltSaldo = "B/." & FormatNumber(SQLRead.GetValue(4), 2)
                    zDisponible = "B/." & FormatNumber(SQLRead.GetValue(3) - SQLRead.GetValue(4), 2)
                    zFecUltCom = Trim(SQLRead.GetValue(5))
                    zMonUltCompra = "B/." & FormatNumber(SQLRead.GetValue(6), 2)
                    zFecApe = Trim(SQLRead.GetValue(7))
                    zFecCorte = Trim(SQLRead.GetValue(8))
                    zPagarAntesDE = Trim(SQLRead.GetValue(9))
                    zCorte = Trim(SQLRead.GetValue(10))
                    zFecUltPago = Trim(SQLRead.GetValue(11))
                    zMonUltPago = "B/." & FormatNumber(SQLRead.GetValue(12), 2)
                    zpago_minimo = "B/." & FormatNumber(SQLRead.GetValue(13), 2)
                End If
            Loop
            SQLRead.Close()
            ConnSQL.Close()
        Catch ex As Exception
            i = 1
            ConnSQL.Dispose()
            lblStatus.Text = "No se pudo imprimir"

        End Try
        If i = 0 Then
            GeneralXML()
        End If

    End Sub
    ''' <summary>
    ''' Writes Saldo.xml with one Saldo element holding the fifteen slip fields and closes it. Only
    ''' then does it load and print one copy of the CrSaldo1 report on FrmPrintEstado and close this
    ''' form.
    ''' </summary>
    Private Sub GeneralXML()
        Dim writer As New XmlTextWriter("C:\Library\Saldo.xml", Encoding.UTF8)
        ' True writes standalone="yes" in the XML declaration. Indentation 1 indents each nesting
        ' level by one space.
        writer.WriteStartDocument(True)
        writer.Formatting = Formatting.Indented
        writer.Indentation = 1

        writer.WriteStartElement("Saldo")
        Call saldoNode(zCedula, zCuenta, zNombre, zLimite, zUltSaldo, zFecUltCom, zMonUltCompra, zFecApe, zFecCorte, zPagarAntesDE, zCorte, zFecUltPago, zMonUltPago, zpago_minimo, zDisponible, writer)
        writer.WriteEndElement()

        writer.WriteEndDocument()
        writer.Close()

        FrmPrintEstado.CrSaldo1.Load()
        FrmPrintEstado.CrSaldo1.Refresh()
        ' Requests one uncollated copy. The two zeros are the start and end page arguments.
        FrmPrintEstado.CrSaldo1.PrintToPrinter(1, False, 0, 0)
        btCerrar.PerformClick()

    End Sub
    ''' <summary>
    ''' Writes each value as a child element of the open Saldo element. The element names, including
    ''' the lower-case pago_minimo and disponible, are exactly what the file carries, so renaming
    ''' one changes the XML layout.
    ''' </summary>
    Private Sub saldoNode(nCedula As String, nCuenta As String, nNombre As String, nLimite As String, nUltSaldo As String, nFecUltCom As String,
                nMonUltCompra As String, nFecApe As String, nFecCorte As String, nPagarAntesDE As String, nCorte As String, nFecUltPago As String,
                nMonUltPago As String, npago_minimo As String, nDisponible As String, writer As XmlTextWriter)
        writer.WriteStartElement("Cedula")
        writer.WriteString(nCedula)
        writer.WriteEndElement()

        writer.WriteStartElement("Cuenta")
        writer.WriteString(nCuenta)
        writer.WriteEndElement()

        writer.WriteStartElement("Nombre")
        writer.WriteString(nNombre)
        writer.WriteEndElement()

        writer.WriteStartElement("Limite")
        writer.WriteString(nLimite)
        writer.WriteEndElement()

        writer.WriteStartElement("UltSaldo")
        writer.WriteString(nUltSaldo)
        writer.WriteEndElement()

        writer.WriteStartElement("FecUltCom")
        writer.WriteString(nFecUltCom)
        writer.WriteEndElement()

        writer.WriteStartElement("MonUltCompra")
        writer.WriteString(nMonUltCompra)
        writer.WriteEndElement()

        writer.WriteStartElement("FecApe")
        writer.WriteString(nFecApe)
        writer.WriteEndElement()

        writer.WriteStartElement("FecCorte")
        writer.WriteString(nFecCorte)
        writer.WriteEndElement()

        writer.WriteStartElement("PagarAntesDE")
        writer.WriteString(nPagarAntesDE)
        writer.WriteEndElement()

        writer.WriteStartElement("Corte")
        writer.WriteString(nCorte)
        writer.WriteEndElement()

        writer.WriteStartElement("FecUltPago")
        writer.WriteString(nFecUltPago)
        writer.WriteEndElement()

        writer.WriteStartElement("MonUltPago")
        writer.WriteString(nMonUltPago)
        writer.WriteEndElement()

        writer.WriteStartElement("pago_minimo")
        writer.WriteString(npago_minimo)
        writer.WriteEndElement()

        writer.WriteStartElement("disponible")
        writer.WriteString(nDisponible)
        writer.WriteEndElement()
    End Sub


    ''' <summary>
    ''' First file of the statement. It writes Header.xml from the fields that DatosEncabezado and
    ''' Datos filled, then calls detalles, which leads on to footer and printCR.
    ''' </summary>
    Private Sub header()
        Dim writer As New XmlTextWriter("C:\Library\Header.xml", Encoding.UTF8)
        writer.WriteStartDocument(True)
        writer.Formatting = Formatting.Indented
        writer.Indentation = 1

        writer.WriteStartElement("Header")
        ' The three date fields are overwritten with their reformatted text, so this relies on
        ' DatosEncabezado having just reloaded them. Running header twice on the same values would
        ' pass "DD/MM/YYYY" through formatoFecha again and swap day and month back.
        sEstFecha = formatoFecha(sEstFecha)
        sPeriodoIni = formatoFecha(sPeriodoIni)
        sPeriodoFin = formatoFecha(sPeriodoFin)
        Call headerNode(sEmpresa, sProducto, sSucursal, sRuc, sTelefono, sEstFecha, sNoCuenta, sNombre, sLimit, sDisp, sEstado, sPeriodoIni, sPeriodoFin, sSaldoAnterior, sSaldo_Cierre, writer)
        writer.WriteEndElement()

        writer.WriteEndDocument()
        writer.Close()

        Call detalles()
    End Sub

    ''' <summary>
    ''' The parameters shadow the class fields of the same names, so inside this method sEmpresa and
    ''' the rest are the passed values. sLimite and sDisponible receive the formatted sLimit and
    ''' sDisp.
    ''' </summary>
    Private Sub headerNode(sEmpresa As String, sProducto As String, sSucursal As String, sRuc As String, sTelefono As String,
                           sEstFecha As String, sNoCuenta As String, sNombre As String, sLimite As String, sDisponible As String,
                           sEstado As String, sPeriodoIni As String, sPeriodoFin As String, sSaldoAnt As String, sSaldoCierre As String, writer As XmlTextWriter)
        writer.WriteStartElement("Empresa")
        writer.WriteString(sEmpresa)
        writer.WriteEndElement()

        writer.WriteStartElement("Producto")
        writer.WriteString(sProducto)
        writer.WriteEndElement()

        writer.WriteStartElement("Sucursal")
        writer.WriteString(sSucursal)
        writer.WriteEndElement()

        writer.WriteStartElement("Ruc")
        writer.WriteString(sRuc)
        writer.WriteEndElement()

        writer.WriteStartElement("Telefono")
        writer.WriteString(sTelefono)
        writer.WriteEndElement()

        writer.WriteStartElement("EstFecha")
        writer.WriteString(sEstFecha)
        writer.WriteEndElement()

        writer.WriteStartElement("NoCuenta")
        writer.WriteString(sNoCuenta)
        writer.WriteEndElement()

        writer.WriteStartElement("Nombre")
        writer.WriteString(sNombre)
        writer.WriteEndElement()

        writer.WriteStartElement("Limite")
        writer.WriteString(sLimite)
        writer.WriteEndElement()

        writer.WriteStartElement("Disponible")
        writer.WriteString(sDisponible)
        writer.WriteEndElement()

        writer.WriteStartElement("Estado")
        writer.WriteString(sEstado)
        writer.WriteEndElement()

        writer.WriteStartElement("PeriodoIni")
        writer.WriteString(sPeriodoIni)
        writer.WriteEndElement()

        writer.WriteStartElement("PeriodoFin")
        writer.WriteString(sPeriodoFin)
        writer.WriteEndElement()

        writer.WriteStartElement("SaldoAnt")
        writer.WriteString(sSaldoAnt)
        writer.WriteEndElement()

        writer.WriteStartElement("SaldoCierre")
        writer.WriteString(sSaldoCierre)
        writer.WriteEndElement()

    End Sub

    ''' <summary>
    ''' Writes Details.xml with one Documento element per matching row, ordered by transaction date
    ''' and then balance, then calls footer. The root Details element is opened before the query, so
    ''' a customer with no rows still gets a file with an empty Details element.
    ''' </summary>
    Private Sub detalles()

        Dim writer As New XmlTextWriter("C:\Library\Details.xml", Encoding.UTF8)
        writer.WriteStartDocument(True)
        writer.Formatting = Formatting.Indented
        writer.Indentation = 2

        writer.WriteStartElement("Details")

        ' The writer is opened before this Try. If the query or a row fails, the file is closed and
        ' the error goes up to UpdateStats, so no statement prints without its transactions.
        Try
            If ConnSQL.State = ConnectionState.Closed Then
                ConnSQL = New SqlClient.SqlConnection(ConnectionString)
                ConnSQL.Open()
            End If


            ' There is no TOP here, so every matching row of the view becomes one Documento.
            ' DatosEncabezado read the header columns from just one of these rows.
            SQLCmd = New SqlClient.SqlCommand("select identificacion, fecha_tran, n_documento, descrip_documento, " _
                                              & "debito, credito, saldo from " _
                                              & " TAR.ATC.dbo.REP_CLIENTE_PARA_CORREO_KIOSCO " _
                                              & "where identificacion = @Ident " _
                                              & "Order by fecha_tran, saldo", ConnSQL)
            SQLCmd.Parameters.AddWithValue("@Ident", If(sIdent, ""))
            SQLRead = SQLCmd.ExecuteReader
            Do While SQLRead.Read
                If sIdent = Trim(SQLRead.GetValue(0)) Then
                    Dim uFechaTra As String = Trim(SQLRead.GetValue(1))
                    ' Each transaction date goes through formatoFecha, so it needs month, day and
                    ' year separated by "/". Otherwise the exception ends the print.
                    uFechaTra = formatoFecha(uFechaTra)
                    Dim uDoc As String = Trim(SQLRead.GetValue(2))
                    Dim uTrans As String = Trim(SQLRead.GetValue(3))
                    ' Debit, credit and balance get two decimals with no currency prefix.
                    Dim uDebito As String = FormatNumber(SQLRead.GetValue(4), 2)
                    Dim uCredito As String = FormatNumber(SQLRead.GetValue(5), 2)
                    Dim uSaldo As String = FormatNumber(SQLRead.GetValue(6), 2)
                    Call detallesNode(uFechaTra, uDoc, uTrans, uDebito, uCredito, uSaldo, writer)

                End If

            Loop
            SQLRead.Close()
            ConnSQL.Close()

        Catch ex As Exception
            ConnSQL.Dispose()
            writer.Close()
            Throw

        End Try
        ' The root is closed only after every row has been written.
        writer.WriteEndElement()

        writer.WriteEndDocument()
        writer.Close()
        Call footer()

    End Sub
    ''' <summary>
    ''' Writes one Documento element with six children. The caller keeps the writer positioned
    ''' inside Details, so each call adds a sibling.
    ''' </summary>
    Private Sub detallesNode(sFechaTra As String, sDocu As String, sTrans As String, sDebito As String, sCredito As String, sSaldo As String, writer As XmlTextWriter)
        writer.WriteStartElement("Documento")

        writer.WriteStartElement("Fecha")
        writer.WriteString(sFechaTra)
        writer.WriteEndElement()

        writer.WriteStartElement("NoDocumento")
        writer.WriteString(sDocu)
        writer.WriteEndElement()

        writer.WriteStartElement("Transaccion")
        writer.WriteString(sTrans)
        writer.WriteEndElement()

        writer.WriteStartElement("Debito")
        writer.WriteString(sDebito)
        writer.WriteEndElement()

        writer.WriteStartElement("Credito")
        writer.WriteString(sCredito)
        writer.WriteEndElement()

        writer.WriteStartElement("Saldo")
        writer.WriteString(sSaldo)
        writer.WriteEndElement()

        writer.WriteEndElement()

    End Sub

    ''' <summary>
    ''' Third file of the statement. It writes Footer.xml with the minimum payment, aging buckets,
    ''' cancel date and messages, then prints the statement.
    ''' </summary>
    Private Sub footer()
        Dim writer As New XmlTextWriter("C:\Library\Footer.xml", Encoding.UTF8)
        writer.WriteStartDocument(True)
        writer.Formatting = Formatting.Indented
        writer.Indentation = 1
        writer.WriteStartElement("Footer")

        ' As in header, sCancelar is reformatted in place, so it must come fresh from
        ' DatosEncabezado for each print.
        sCancelar = formatoFecha(sCancelar)

        Call footerNode(sMinimo, sCorriente, s30d, s60d, s90d, s120d, sCancelar, sMens1, sMens2, sMens3, writer)
        writer.WriteEndElement()

        writer.WriteEndDocument()
        writer.Close()
        ' Printing starts only after Header.xml, Details.xml and Footer.xml have all been written
        ' and closed.
        Call printCR()

    End Sub
    ''' <summary>
    ''' D30 to D90 start with an upper-case D and d120 with a lower-case d. The names are written
    ''' exactly as given.
    ''' </summary>
    Private Sub footerNode(sMini As String, sCorri As String, s30 As String, s60 As String,
                           s90 As String, s120 As String, sCancelar As String, sMens1 As String, sMens2 As String, sMens3 As String, writer As XmlTextWriter)
        writer.WriteStartElement("Minimo")
        writer.WriteString(sMini)
        writer.WriteEndElement()

        writer.WriteStartElement("Corriente")
        writer.WriteString(sCorri)
        writer.WriteEndElement()

        writer.WriteStartElement("D30")
        writer.WriteString(s30)
        writer.WriteEndElement()

        writer.WriteStartElement("D60")
        writer.WriteString(s60)
        writer.WriteEndElement()

        writer.WriteStartElement("D90")
        writer.WriteString(s90)
        writer.WriteEndElement()

        writer.WriteStartElement("d120")
        writer.WriteString(s120)
        writer.WriteEndElement()

        writer.WriteStartElement("Cancelar")
        writer.WriteString(sCancelar)
        writer.WriteEndElement()

        writer.WriteStartElement("Mens1")
        writer.WriteString(sMens1)
        writer.WriteEndElement()

        writer.WriteStartElement("Mens2")
        writer.WriteString(sMens2)
        writer.WriteEndElement()

        writer.WriteStartElement("Mens3")
        writer.WriteString(sMens3)
        writer.WriteEndElement()
    End Sub

    ''' <summary>
    ''' Prints one copy of the CrEstado1 report on FrmPrintEstado, then closes this form through
    ''' btCerrar, the same exit the balance slip uses.
    ''' </summary>
    Private Sub printCR()
        FrmPrintEstado.CrEstado1.Load()
        FrmPrintEstado.CrEstado1.Refresh()
        FrmPrintEstado.CrEstado1.PrintToPrinter(1, False, 0, 0)
        btCerrar.PerformClick()
    End Sub
    ''' <summary>
    ''' Turns a "month/day/year" string, optionally followed by a space and a time, into
    ''' "DD/MM/YYYY" with day and month padded to two digits. For example, "3/7/YYYY 0:00" splits at
    ''' the space into "3/7/YYYY", then at "/" into "3", "7" and "YYYY". Right("00" &amp; "7", 2)
    ''' gives "07" for the day and "03" for the month, so the result is "07/03/YYYY". The year is
    ''' kept as it is, and a string with fewer than two "/" throws IndexOutOfRangeException.
    ''' </summary>
    Public Function formatoFecha(fecha As String)
        Dim StringSeparado As String() = fecha.Split(" ")
        Dim sFecha As String = StringSeparado(0)
        Dim StringSeparado2 As String() = sFecha.Split("/")
        Dim dia As String = Microsoft.VisualBasic.Right("00" & StringSeparado2(1), 2)
        Dim mes As String = Microsoft.VisualBasic.Right("00" & StringSeparado2(0), 2)
        Dim ano As String = StringSeparado2(2)
        fecha = dia & "/" & mes & "/" & ano
        Return fecha
    End Function
End Class
