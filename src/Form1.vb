Imports System.Net
Imports System.Net.Mail
Imports System.Text

Public Class Form1

    ''' <summary>
    ''' Manejo de Evento Click en boton Btn Enviar
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>
    ''' Invoca Metodo Enviar Correo
    ''' </remarks>
    Private Sub btnEnviar_Click(sender As Object, e As EventArgs) Handles btnEnviar.Click

        Try

            EnviarEmailGmail() 'Eviar Correo

            ' Both the success and error text replace the typed body, so it must be re-entered
            ' before another send.
            txtCuerpo.Text = "Mensaje Enviado"

        Catch ex As Exception
            txtCuerpo.Text = ex.Message

        End Try

    End Sub

    ''' <summary>
    ''' Envio de Email
    ''' </summary>
    ''' <remarks>
    ''' Considera Servidor SMTP
    ''' Puerto
    ''' Cuenta de email
    ''' Clave de cuenta
    ''' en Gmail Considerar Configuracion de Cuenta
    ''' Activar Acceso de Aplicaciones No seguras
    ''' </remarks>
    Public Function EnviarEmailGmail() As Boolean

        Dim correo As New MailMessage()
        Dim smtp As New System.Net.Mail.SmtpClient
        Dim CorreosDest As New ArrayList
        Dim CorreosDestCC As New ArrayList

        Try

            'Configurar Remitente
            correo.From = New MailAddress(txtUsuario.Text, txtRemitente.Text, System.Text.Encoding.UTF8)

            'Obtener Correos Destinatario
            CorreosDest = ObtenerCorreos(txtDestinatario.Text)

            'Cargar Destinatarios
            For i As Integer = 0 To CorreosDest.Count - 1
                ' Skips the empty entries ObtenerCorreos keeps, since adding an empty address
                ' throws.
                If Not CorreosDest(i).ToString = "" Then
                    correo.To.Add(CorreosDest(i).ToString)
                End If
            Next

            'Cargar Destinatarios CC
            If Not Trim(txtDestinatarioCC.Text) = "" Then

                CorreosDestCC = ObtenerCorreos(txtDestinatarioCC.Text)

                For i As Integer = 0 To CorreosDestCC.Count - 1
                    If Not CorreosDestCC(i).ToString = "" Then
                        correo.CC.Add(CorreosDestCC(i).ToString)
                    End If
                Next

            End If

            correo.Subject = txtAsunto.Text
            correo.SubjectEncoding = System.Text.Encoding.UTF8

            'Configuracion Cuerpo Mensaje
            correo.Body = txtCuerpo.Text
            correo.BodyEncoding = System.Text.Encoding.UTF8

            ' Sent as HTML, so plain line breaks collapse when displayed.
            correo.IsBodyHtml = True

            'Configurar Puerto
            smtp.Port = CInt(txtPuerto.Text)

            'Configurar Servidor
            smtp.Host = txtServidor.Text

            'Validar SSL
            If cbSSL.Checked Then
                ' SmtpClient starts in plain text and upgrades with STARTTLS, so ports expecting
                ' an immediate SSL handshake fail.
                smtp.EnableSsl = True
            Else
                smtp.EnableSsl = False
            End If

            'Validar TLS
            If cbTLS.Checked Then
                ' This setting is process-wide and never reset here, so unchecking TLS later keeps it.
                System.Net.ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
            End If

            ' Set before Credentials, because changing UseDefaultCredentials resets Credentials
            ' and would drop the account entered here.
            smtp.UseDefaultCredentials = False

            'Credenciales de Correo usado para transmitir mensaje
            'Configurar Correo
            smtp.Credentials = New System.Net.NetworkCredential(txtUsuario.Text, txtClave.Text)

            ' Envio del correo
            smtp.Send(correo)

            Return True

        Catch ex As SmtpException
            ' Only the message is kept, which is all btnEnviar_Click shows.
            Throw New Exception(ex.Message)
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            correo.Dispose()
            smtp.Dispose()
        End Try
    End Function
    Private Function ObtenerCorreos(ByVal pCorreos As String) As ArrayList

        Dim vCadena As String = ""
        Dim vCorreos As New ArrayList

        Try

            Dim vLote() As Char = pCorreos.ToCharArray

            'Recorrer Caracteres
            For i As Integer = 0 To vLote.Length - 1
                'Evaluar Separador
                If vLote(i).ToString = ";" Then
                    'Agrega Correo
                    vCorreos.Add(vCadena.Trim)

                    'Limpia Variable
                    vCadena = ""

                ElseIf i = vLote.Length - 1 Then
                    'Concatenar ultimo caracter
                    vCadena = vCadena & vLote(i).ToString
                    'Agrega Correo
                    vCorreos.Add(vCadena.Trim)
                    'Limpia Variable
                    vCadena = ""

                Else
                    'Concatenar Caracteres
                    vCadena = vCadena & vLote(i).ToString
                End If

            Next

            Return vCorreos

        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try

    End Function


    Private Sub txtDestinatarioCC_TextChanged(sender As Object, e As EventArgs) Handles txtDestinatarioCC.TextChanged

    End Sub
End Class
