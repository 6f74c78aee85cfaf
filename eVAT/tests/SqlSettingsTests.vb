Imports System.Data.SqlClient

''' <summary>
''' Settings kept in SQL Server, through the TDS stand-in (stubs/tds_server.py) that test.sh starts;
''' EVAT_SQL holds its connection string.
''' </summary>
Public Class SqlSettingsTests
    ''' <summary>
    ''' Both tests share this connection string; the second one builds a copy of it with only the
    ''' password changed.
    ''' </summary>
    Private ReadOnly connection As String = Environment.GetEnvironmentVariable("EVAT_SQL")

    <Fact>
    Public Sub SavedSettingsAreReadBack()
        Dim settings As New AppSettings With {.t_login = "adatbazis", .t_password = "titok-jelszó", .t_server = "http://127.0.0.1:1/v1/", .Timeout = 9000}
        ' The settings are written with one statement and read back with another, so both
        ' statements must use the same column, navonlineparam, in the row with id 1.
        settings.Save(connection, "UPDATE beallitasok SET navonlineparam = @navonlineparam WHERE id = 1")
        Utils.Initparams(connection, "SELECT navonlineparam FROM beallitasok WHERE id = 1")
        Assert.Equal("adatbazis", Utils.GetSettingsProperty("t_login"))
        Assert.Equal("titok-jelszó", Utils.GetSettingsProperty("t_password"))
        Assert.Equal(9000, Utils.GetSettingsProperty("Timeout"))

        ' Selecting from a table with no rows must reset the loaded settings, so t_login reads as
        ' an empty string rather than keeping the value loaded just before.
        Utils.Initparams(connection, "SELECT navonlineparam FROM ures_tabla")
        Assert.Equal("", Utils.GetSettingsProperty("t_login"))
    End Sub

    <Fact>
    Public Sub WrongPasswordEndsInTheErrorPath()
        Dim wrong As New SqlConnectionStringBuilder(connection) With {.Password = "rossz"}
        Dim handled As New List(Of Exception)
        ' Initparams does not throw on a failed login here; it reports the failure through the
        ' ExceptionHandler event, which this handler collects.
        Dim handler As Utils.ExceptionHandlerHandler = Sub(sender, args) handled.Add(args.Exception)
        AddHandler Utils.ExceptionHandler, handler
        Try
            Utils.Initparams(wrong.ConnectionString, "SELECT navonlineparam FROM beallitasok")
        Finally
            ' Removing the handler in Finally stops it from collecting errors raised in later
            ' tests.
            RemoveHandler Utils.ExceptionHandler, handler
        End Try
        ' Single fails on zero or several errors, so exactly one SqlException must reach the
        ' handler.
        Assert.Contains("Login failed", Assert.IsType(Of SqlException)(handled.Single()).Message)
        ' After the failed read, Timeout falls back to 5000.
        Assert.Equal(5000, Utils.GetSettingsProperty("Timeout"))
    End Sub
End Class
