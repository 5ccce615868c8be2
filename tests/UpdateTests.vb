Imports System.IO

''' <summary>
''' Serves a version file from a temporary folder through a local Python stub and checks that web
''' returns its text followed by CRLF.
''' </summary>
Public Class UpdateTests

    <Fact>
    Public Sub WebReadsTheVersionTheUpdateServerServes()
        Dim data = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(data, "31"))
        File.WriteAllText(Path.Combine(data, "31", "version"), "0.2")
        Dim script = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", "update_server.py")
        Dim server = Process.Start(New ProcessStartInfo("python3", """" & script & """ """ & data & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Try
            ' The stub's first output line ends with its port. Pointing http_proxy there routes
            ' the request to the stub.
            Environment.SetEnvironmentVariable("http_proxy", "http://127.0.0.1:" & server.StandardOutput.ReadLine().Split(" "c).Last())
            Using form As New Form1()
                Assert.Equal("0.2" & vbCrLf, form.web("http://updates.example/product/soft/GetVersion.asp?Id=31"))
            End Using
        Finally
            ' The server is killed and the folder deleted even when the assertion fails.
            server.Kill()
            Directory.Delete(data, True)
        End Try
    End Sub

End Class
