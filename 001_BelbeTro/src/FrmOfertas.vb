' Shows a rotating set of offer pictures in PB1. On load it reads a web server name and a picture
' count from the Parametros table, downloads pictures 1 through that count into C:\Imagenes\, and
' then displays them by number. Cont1 holds the number on show and is shared by the back and
' forward buttons and by Timer1, which jumps to a random picture. Pressing a button stops the
' rotation and starts Timer2, and the first tick of Timer2 turns Timer1 back on. Download progress
' and the current offer number are written to Form1.LblStatus.
Imports System.IO
Imports System.Net

Public Class FrmOfertas
    Private Toques As Integer
    ''' <summary>
    ''' Number of the picture on show, kept between 1 and Maximo once loading is done; it is 0 until
    ''' FrmOfertas_Load sets it, and CargarFoto loads nothing while it is 0.
    ''' </summary>
    Private Cont1 As Integer
    Private Cont2 As Integer
    Private Cont3 As Integer
    ''' <summary>
    ''' Count of pictures, read from the Maximo column; it stays 0 if no matching row is read, and
    ''' then nothing is downloaded.
    ''' </summary>
    Private Maximo As Integer
    Private Rnd1 As New Random
    Private Rnd2 As New Random
    Private Rnd3 As New Random
    Private Webserver As String


    Private Sub BtForward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtForward.Click
        ' Wraps past the last picture back to the first, e.g. with Maximo 5, a Cont1 of 5 becomes
        ' 1.
        If Cont1 = Maximo Then
            Cont1 = 1
        Else
            Cont1 = Cont1 + 1
        End If
        CargarFoto()
        ' Both timers are stopped so the random rotation cannot at once replace the chosen
        ' picture; only Timer2 is restarted, and its tick turns Timer1 back on.
        Timer2.Enabled = False
        Timer1.Enabled = False

        Timer2.Enabled = True
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick

        If Timer1.Enabled = False Then
            Timer1.Enabled = True
        End If
    End Sub

    Private Sub PB1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PB1.Click
        Form1.tarjetas()
    End Sub

    Private Sub btBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btBack.Click

        ' Wraps below the first picture to the last, e.g. with Maximo 5, a Cont1 of 1 becomes 5.
        If Cont1 = 1 Then
            Cont1 = Maximo
        Else
            Cont1 = Cont1 - 1
        End If
        CargarFoto()
        Timer2.Enabled = False
        Timer1.Enabled = False

        Timer2.Enabled = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        Try
            If Timer2.Enabled = True Then Timer2.Enabled = False
            ' Random.Next excludes its upper bound, so this picks from 1 to Maximo - 1; with
            ' Maximo 0 it throws, and the empty Catch leaves the picture unchanged.
            Cont1 = Rnd1.Next(1, Maximo)
            CargarFoto()

        Catch ex As Exception
        End Try

    End Sub

    Private Sub FrmOfertas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        btBack.FlatAppearance.BorderSize = 0
        BtForward.FlatAppearance.BorderSize = 0

        Try
            ' Parametros and the downloads run before Cont1 is set, so the CargarFoto call at the
            ' end of DescargarFotos sees Cont1 = 0 and only shows "Oferta #0"; the call below then
            ' loads picture 1.
            Parametros()
            Cont1 = 1

            CargarFoto()
        Catch ex As Exception
            MsgBox("LoadError:" & ex.Message, vbCritical)
        End Try
    End Sub

    Private Sub Parametros()
        Try
            Dim Encontrado As Boolean = False
            ' Reuses the shared connection when it is open; otherwise a new one is built from
            ' ConnectionString.
            If ConnSQL.State = ConnectionState.Closed Then
                ConnSQL = New SqlClient.SqlConnection(ConnectionString)
                ConnSQL.Open()
            End If
            SQLCmd = New SqlClient.SqlCommand("Select WebServer, Header, Footer, Maximo, IDVerificador From Verifica.dbo.Parametros Where IDVerificador = '01'", ConnSQL)
            SQLRead = SQLCmd.ExecuteReader
            While SQLRead.Read
                ' Only rows whose trimmed IDVerificador is "01" are used; if several are read, the
                ' last one wins.
                If Trim(SQLRead.GetString(4)) = "01" Then
                    Webserver = Trim(SQLRead.GetString(0))
                    Maximo = SQLRead.GetValue(3)
                End If
            End While

            SQLRead.Close()
            ConnSQL.Close()
            ' Runs only if the query succeeded; any exception skips it and disposes the
            ' connection.
            DescargarFotos(Maximo)

        Catch ex As Exception
            ConnSQL.Dispose()

        End Try

    End Sub


    Private Sub DescargarFotos(ByVal Max As Integer)
        Try

            For i = 1 To Max
                Dim httpRequest As HttpWebRequest
                Dim httpResponse As HttpWebResponse
                Dim fs As FileStream

                httpRequest = WebRequest.Create("http://" & Webserver & "/" & i & ".jpg")
                httpResponse = httpRequest.GetResponse()

                Dim strm As Stream = httpResponse.GetResponseStream()
                If Not Directory.Exists("C:\Imagenes\") Then
                    Directory.CreateDirectory("C:\Imagenes\")
                End If
                fs = New FileStream("C:\Imagenes\" & i & ".jpg", FileMode.Create)
                Dim buffer(255) As Byte
                Dim size As Integer

                ' Copies the response in 256-byte chunks until Read returns 0 at the end of the
                ' stream.
                size = strm.Read(buffer, 0, buffer.Length)

                While (size > 0)
                    fs.Write(buffer, 0, size)
                    size = strm.Read(buffer, 0, buffer.Length)
                End While

                fs.Close()

                strm.Close()
                httpResponse.Close()

                ' Form1.Update repaints the status at once, because the loop runs inside the Load
                ' handler on the UI thread.
                Form1.LblStatus.Text = "Actualizando foto " & i.ToString & " de " & Maximo.ToString
                Form1.Update()
            Next
            ' Any failed request or write jumps to the empty Catch, so later pictures are not
            ' downloaded and this call is skipped.
            CargarFoto()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CargarFoto()

        Try
            Form1.LblStatus.Text = "Oferta #" & Cont1
            If Cont1 <> 0 Then
                PB1.Load("C:\Imagenes\" & Cont1 & ".jpg")
            End If

        Catch ex As Exception
            MsgBox("CargaError:" & ex.Message, vbCritical)
        End Try
    End Sub
    ''' <summary>
    ''' Tries to open the file for exclusive read/write; a failure is tested with IsFileLocked, but
    ''' no result is returned to the caller.
    ''' </summary>
    Private Sub IsFileOpen(ByVal file As FileInfo)
        Dim stream As FileStream = Nothing

        Try
            stream = file.Open(FileMode.Open, FileAccess.ReadWrite, FileShare.None)
            stream.Close()

        Catch exception As Exception
            'El archivo está ocupado por otro proceso
            If TypeOf exception Is IOException AndAlso IsFileLocked(exception) Then
            End If
        End Try
    End Sub
    Private Shared Function IsFileLocked(ByVal exception As Exception) As Boolean
        ' Keeps the low 16 bits of the HRESULT, which hold the Win32 error code; 32 and 33 are the
        ' sharing-violation and lock-violation codes.
        Dim errorCode As Integer = Runtime.InteropServices.Marshal.GetHRForException(exception) And ((1 << 16) - 1)
        Return errorCode = 32 OrElse errorCode = 33
    End Function

End Class
