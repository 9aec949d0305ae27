Imports System.Diagnostics
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading
Imports Xunit

''' <summary>
''' Starts the SMTP stand-in from stubs/ on a port of its own with a new Maildir, for all the tests.
''' </summary>
Public Class SmtpStandIn
    Implements IDisposable

    ''' <summary>
    ''' Climbs four directories up from the test binary folder to reach the folder that holds both
    ''' stubs and src.
    ''' </summary>
    Public Shared ReadOnly Root As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", ".."))
    Public ReadOnly Port As Integer
    Public ReadOnly MailDir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly server As Process

    Public Sub New()
        ' Binding to port 0 lets the OS pick a free loopback port, which is read and released so
        ' the Python script can bind it instead.
        Dim free As New TcpListener(IPAddress.Loopback, 0)
        free.Start()
        Port = CType(free.LocalEndpoint, IPEndPoint).Port
        free.Stop()
        server = Process.Start("/usr/bin/python3", String.Format("""{0}"" --port {1} --maildir ""{2}""", Path.Combine(Root, "stubs", "smtp_server.py"), Port, MailDir))
        ' Polls up to 100 times, 200 ms apart, until a TCP connection succeeds; if it never does,
        ' the constructor still returns and the tests then fail on sending.
        For i As Integer = 1 To 100
            Try
                Using client As New TcpClient("localhost", Port)
                End Using
                Exit Sub
            Catch ex As SocketException
                Thread.Sleep(200)
            End Try
        Next
    End Sub

    ''' <summary>The mails stored since the last call, as their raw text.</summary>
    Public Function TakeMails() As String()
        Dim files = Directory.GetFiles(Path.Combine(MailDir, "new"))
        ' All files are read before any is deleted, so the next call sees only mails stored after
        ' this one.
        Dim mails = Array.ConvertAll(files, Function(f) File.ReadAllText(f))
        Array.ForEach(files, Sub(f) File.Delete(f))
        Return mails
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Ends the server and removes the maildir with its contents.
        server.Kill()
        Directory.Delete(MailDir, True)
    End Sub
End Class

Public Class Form1Tests
    Implements IClassFixture(Of SmtpStandIn)

    Private ReadOnly smtp As SmtpStandIn

    ''' <summary>
    ''' xUnit passes one shared fixture to every test in this class, so tests must drain mails they
    ''' cause.
    ''' </summary>
    Public Sub New(smtp As SmtpStandIn)
        Me.smtp = smtp
    End Sub

    ''' <summary>Fills the window as a user does, clicks Enviar Correo and returns what the body then reads.</summary>
    Private Function Send(Optional clave As String = "clave", Optional puerto As String = Nothing, Optional ssl As Boolean = False) As String
        Using form As New Form1()
            form.Show()
            form.txtUsuario.Text = "usuario@localhost"
            form.txtClave.Text = clave
            form.txtRemitente.Text = "Remitente Prueba"
            form.txtDestinatario.Text = "uno@example.com; dos@example.com;"
            form.txtDestinatarioCC.Text = "copia@example.com"
            form.txtAsunto.Text = "Asunto de prueba"
            form.txtCuerpo.Text = "<p>Hola <b>mundo</b></p>"
            form.txtServidor.Text = "localhost"
            ' Only Nothing falls back to the fixture port; an empty string is kept as given.
            form.txtPuerto.Text = If(puerto, smtp.Port.ToString())
            form.cbSSL.Checked = ssl
            ' Both checkboxes follow the one flag.
            form.cbTLS.Checked = ssl
            form.btnEnviar.PerformClick()
            ' The outcome is read from the body box after the click.
            Return form.txtCuerpo.Text
        End Using
    End Function

    <Fact>
    Public Sub StartOpensTheWindow()
        ' Passes when the program is still running after 4 seconds, so it is killed only in that
        ' case.
        Dim program = Process.Start("mono", """" & Path.Combine(SmtpStandIn.Root, "src", "bin", "Debug", "net48", "TestCorreoNet.exe") & """")
        Dim exited = program.WaitForExit(4000)
        If Not exited Then program.Kill()
        Assert.False(exited)
        Using form As New Form1()
            Assert.Equal("*"c, form.txtClave.PasswordChar)
        End Using
    End Sub

    <Fact>
    Public Sub SendsToEveryRecipientAsHtml()
        Assert.Equal("Mensaje Enviado", Send())
        Dim mail = Assert.Single(smtp.TakeMails())
        ' The HTML body is expected as Base64 of its UTF-8 bytes, and the semicolon list with its
        ' trailing separator as two comma-separated addresses.
        For Each header In {"From: ""Remitente Prueba"" <usuario@localhost>", "To: uno@example.com, dos@example.com",
                            "Cc: copia@example.com", "Subject: Asunto de prueba", "Content-Type: text/html", "X-Over-TLS: no",
                            Convert.ToBase64String(Encoding.UTF8.GetBytes("<p>Hola <b>mundo</b></p>"))}
            Assert.Contains(header, mail)
        Next
    End Sub

    <Fact>
    Public Sub SendsOverTls()
        Assert.Equal("Mensaje Enviado", Send(ssl:=True))
        Assert.Contains("X-Over-TLS: yes", Assert.Single(smtp.TakeMails()))
        ' Sending with TLS is expected to leave the process-wide protocol set to TLS 1.2.
        Assert.Equal(SecurityProtocolType.Tls12, ServicePointManager.SecurityProtocol)
    End Sub

    <Fact>
    Public Sub ShowsWhyASendFailed()
        ' The wrong password "otra" should surface the server's 535 reply in the body.
        Assert.Contains("535", Send(clave:="otra"))
        ' The expected text is taken from the runtime's own CInt("") failure, not a literal.
        Assert.Equal(Assert.ThrowsAny(Of InvalidCastException)(Function() CInt("")).Message, Send(puerto:=""))
        Assert.Empty(smtp.TakeMails())
    End Sub
End Class
