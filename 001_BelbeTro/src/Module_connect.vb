' Holds process-wide SQL objects and settings, each taken from the first line of an ini file
' resolved against the current working directory.
Imports System.Data.SqlClient
Imports System.IO
Module Module_connect

    Public ConnectFile As StreamReader = New StreamReader(".\connect.ini")
    ''' <summary>
    ''' Works only because ConnectFile is declared above, since module fields initialize in
    ''' declaration order.
    ''' </summary>
    Public ConnectionString As String = ConnectFile.ReadLine

    ''' <summary>
    ''' One connection shared by every caller.
    ''' </summary>
    Public ConnSQL As SqlConnection = New SqlConnection(ConnectionString)
    Public SQLCmd As SqlCommand = New SqlCommand()
    Public SQLCmd2 As SqlCommand = New SqlCommand()

    Public SQLAdap As SqlDataAdapter = New SqlDataAdapter()
    Public SQLRead As SqlDataReader

    Public ParamFile As StreamReader = New StreamReader(".\params.ini")
    ''' <summary>
    ''' Only the first line is read.
    ''' </summary>
    Public [params] As String = ParamFile.ReadLine()

    Public ExitFile As StreamReader = New StreamReader(".\exit.ini")
    Public exitsecret As String = ExitFile.ReadLine()


End Module
