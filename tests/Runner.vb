' Runs the kiosk's tests one after another on one STA thread, as the program runs its forms, and
' ends with "N passed, N failed". Started by tests/run from the test program's folder, with the
' stand-ins running; its argument is the folder where the mail stand-in keeps messages.
Imports System.Data.SqlClient
Imports System.Reflection
Imports System.Threading

Public Module Runner

    Public MailFolder As String
    Private passed, failed As Integer
    Private current As String
    Private started As DateTime

    <STAThread>
    Sub Main(ByVal args As String())
        MailFolder = args(0)
        Dim watchdog As New Thread(AddressOf Watch) With {.IsBackground = True}
        watchdog.Start()
        Run("start: FrmMain shows Form1 with the store's name", AddressOf KioskTests.Start)
        Run("offers: served pictures, back and forward wrap, a click opens the card screen", AddressOf KioskTests.Offers)
        Run("survey: an answer lands in SurveyStats", AddressOf KioskTests.Survey)
        Run("survey: a kiosk with no question is told so", AddressOf KioskTests.SurveyWithoutQuestion)
        Run("card: an ID shows its FrmDatos and btCerrar goes back", AddressOf KioskTests.Card)
        Run("card: an empty or unknown ID opens nothing", AddressOf KioskTests.CardNotFound)
        Run("print: the statement holds the holder's rows", AddressOf KioskTests.PrintStatement)
        Run("print: the balance slip", AddressOf KioskTests.PrintBalance)
        Run("print: no statement rows disable Bt_Print", AddressOf KioskTests.NoStatement)
        Run("print: a statement whose rows fail prints nothing and says so", AddressOf KioskTests.PrintFailed)
        Run("request: empty fields save nothing", AddressOf KioskTests.RequestEmpty)
        Run("request: a card holder's ID asks to see the card", AddressOf KioskTests.RequestCardHolder)
        Run("request: saved and mailed", AddressOf KioskTests.Request)
        Run("request: a failed save or mail is told", AddressOf KioskTests.RequestFailed)
        current = Nothing
        Console.WriteLine(passed & " passed, " & failed & " failed")
        Environment.Exit(If(failed = 0, 0, 1))
    End Sub

    Private Sub Run(ByVal name As String, ByVal test As Action)
        started = DateTime.Now
        current = name
        Try
            test()
            passed += 1
            Console.WriteLine("PASS " & name)
        Catch ex As Exception
            failed += 1
            Console.WriteLine("FAIL " & name & ": " & ex.Message)
        End Try
    End Sub

    ''' <summary>A test that hangs (a message box, a lost server) fails the run.</summary>
    Private Sub Watch()
        Do
            Thread.Sleep(1000)
            Dim name As String = current
            If name IsNot Nothing AndAlso DateTime.Now - started > TimeSpan.FromSeconds(90) Then
                Console.WriteLine("FAIL " & name & ": timed out")
                Console.WriteLine(passed & " passed, " & (failed + 1) & " failed")
                Environment.Exit(1)
            End If
        Loop
    End Sub

    ''' <summary>Lets the forms handle their messages and timers for a while.</summary>
    Public Sub Pump(ByVal milliseconds As Integer)
        Dim until As DateTime = DateTime.Now.AddMilliseconds(milliseconds)
        Do
            Application.DoEvents()
            Thread.Sleep(10)
        Loop While DateTime.Now < until
    End Sub

    Public Sub WaitFor(ByVal condition As Func(Of Boolean), ByVal what As String)
        Dim until As DateTime = DateTime.Now.AddSeconds(30)
        Do Until condition()
            If DateTime.Now > until Then Throw New Exception("waited in vain for " & what)
            Pump(50)
        Loop
    End Sub

    ''' <summary>Clicks as the customer does; works on a button that is hidden or disabled too.</summary>
    Public Sub Click(ByVal target As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {EventArgs.Empty})
        Pump(100)
    End Sub

    Public Sub Check(ByVal condition As Boolean, ByVal message As String)
        If Not condition Then Throw New Exception(message)
    End Sub

    Public Sub Equal(ByVal expected As Object, ByVal actual As Object, ByVal what As String)
        If Not Object.Equals(expected, actual) Then
            Throw New Exception(what & ": expected <" & Convert.ToString(expected) & "> but was <" & Convert.ToString(actual) & ">")
        End If
    End Sub

    Public Function Field(ByVal owner As Object, ByVal name As String) As Object
        Return owner.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(owner)
    End Function

    ''' <summary>Reads one value from the kiosk's databases; @p0, @p1... take the values.</summary>
    Public Function Scalar(ByVal sql As String, ByVal ParamArray values As Object()) As Object
        Using connection As New SqlConnection(BelbeTro.Module_connect.ConnectionString)
            connection.Open()
            Using command As New SqlCommand(sql, connection)
                For i As Integer = 0 To values.Length - 1
                    command.Parameters.AddWithValue("@p" & i, values(i))
                Next
                Return command.ExecuteScalar()
            End Using
        End Using
    End Function

End Module
