<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnEnviar = New System.Windows.Forms.Button()
        Me.txtRemitente = New System.Windows.Forms.TextBox()
        Me.lblRemitente = New System.Windows.Forms.Label()
        Me.lblDestinatario = New System.Windows.Forms.Label()
        Me.txtDestinatario = New System.Windows.Forms.TextBox()
        Me.lblDestinatarioCC = New System.Windows.Forms.Label()
        Me.txtDestinatarioCC = New System.Windows.Forms.TextBox()
        Me.lblPuerto = New System.Windows.Forms.Label()
        Me.txtPuerto = New System.Windows.Forms.TextBox()
        Me.lblServidor = New System.Windows.Forms.Label()
        Me.txtServidor = New System.Windows.Forms.TextBox()
        Me.lblAsunto = New System.Windows.Forms.Label()
        Me.txtAsunto = New System.Windows.Forms.TextBox()
        Me.txtCuerpo = New System.Windows.Forms.TextBox()
        Me.lblCuerpo = New System.Windows.Forms.Label()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.txtUsuario = New System.Windows.Forms.TextBox()
        Me.txtClave = New System.Windows.Forms.TextBox()
        Me.lblClave = New System.Windows.Forms.Label()
        Me.cbSSL = New System.Windows.Forms.CheckBox()
        Me.cbTLS = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'btnEnviar
        '
        Me.btnEnviar.Location = New System.Drawing.Point(12, 12)
        Me.btnEnviar.Name = "btnEnviar"
        Me.btnEnviar.Size = New System.Drawing.Size(123, 23)
        Me.btnEnviar.TabIndex = 0
        Me.btnEnviar.Text = "Enviar Correo"
        Me.btnEnviar.UseVisualStyleBackColor = True
        '
        'txtRemitente
        '
        Me.txtRemitente.Location = New System.Drawing.Point(15, 159)
        Me.txtRemitente.Name = "txtRemitente"
        Me.txtRemitente.Size = New System.Drawing.Size(217, 20)
        Me.txtRemitente.TabIndex = 1
        '
        'lblRemitente
        '
        Me.lblRemitente.AutoSize = True
        Me.lblRemitente.Location = New System.Drawing.Point(12, 143)
        Me.lblRemitente.Name = "lblRemitente"
        Me.lblRemitente.Size = New System.Drawing.Size(55, 13)
        Me.lblRemitente.TabIndex = 2
        Me.lblRemitente.Text = "Remitente"
        '
        'lblDestinatario
        '
        Me.lblDestinatario.AutoSize = True
        Me.lblDestinatario.Location = New System.Drawing.Point(12, 184)
        Me.lblDestinatario.Name = "lblDestinatario"
        Me.lblDestinatario.Size = New System.Drawing.Size(63, 13)
        Me.lblDestinatario.TabIndex = 4
        Me.lblDestinatario.Text = "Destinatario"
        '
        'txtDestinatario
        '
        Me.txtDestinatario.Location = New System.Drawing.Point(15, 200)
        Me.txtDestinatario.Name = "txtDestinatario"
        Me.txtDestinatario.Size = New System.Drawing.Size(217, 20)
        Me.txtDestinatario.TabIndex = 3
        '
        'lblDestinatarioCC
        '
        Me.lblDestinatarioCC.AutoSize = True
        Me.lblDestinatarioCC.Location = New System.Drawing.Point(12, 224)
        Me.lblDestinatarioCC.Name = "lblDestinatarioCC"
        Me.lblDestinatarioCC.Size = New System.Drawing.Size(21, 13)
        Me.lblDestinatarioCC.TabIndex = 6
        Me.lblDestinatarioCC.Text = "CC"
        '
        'txtDestinatarioCC
        '
        Me.txtDestinatarioCC.Location = New System.Drawing.Point(15, 240)
        Me.txtDestinatarioCC.Name = "txtDestinatarioCC"
        Me.txtDestinatarioCC.Size = New System.Drawing.Size(217, 20)
        Me.txtDestinatarioCC.TabIndex = 5
        '
        'lblPuerto
        '
        Me.lblPuerto.AutoSize = True
        Me.lblPuerto.Location = New System.Drawing.Point(240, 184)
        Me.lblPuerto.Name = "lblPuerto"
        Me.lblPuerto.Size = New System.Drawing.Size(38, 13)
        Me.lblPuerto.TabIndex = 8
        Me.lblPuerto.Text = "Puerto"
        '
        'txtPuerto
        '
        Me.txtPuerto.Location = New System.Drawing.Point(243, 200)
        Me.txtPuerto.Name = "txtPuerto"
        Me.txtPuerto.Size = New System.Drawing.Size(151, 20)
        Me.txtPuerto.TabIndex = 7
        '
        'lblServidor
        '
        Me.lblServidor.AutoSize = True
        Me.lblServidor.Location = New System.Drawing.Point(240, 144)
        Me.lblServidor.Name = "lblServidor"
        Me.lblServidor.Size = New System.Drawing.Size(46, 13)
        Me.lblServidor.TabIndex = 10
        Me.lblServidor.Text = "Servidor"
        '
        'txtServidor
        '
        Me.txtServidor.Location = New System.Drawing.Point(243, 160)
        Me.txtServidor.Name = "txtServidor"
        Me.txtServidor.Size = New System.Drawing.Size(151, 20)
        Me.txtServidor.TabIndex = 9
        '
        'lblAsunto
        '
        Me.lblAsunto.AutoSize = True
        Me.lblAsunto.Location = New System.Drawing.Point(12, 269)
        Me.lblAsunto.Name = "lblAsunto"
        Me.lblAsunto.Size = New System.Drawing.Size(40, 13)
        Me.lblAsunto.TabIndex = 12
        Me.lblAsunto.Text = "Asunto"
        '
        'txtAsunto
        '
        Me.txtAsunto.Location = New System.Drawing.Point(15, 285)
        Me.txtAsunto.Name = "txtAsunto"
        Me.txtAsunto.Size = New System.Drawing.Size(391, 20)
        Me.txtAsunto.TabIndex = 11
        '
        'txtCuerpo
        '
        Me.txtCuerpo.Location = New System.Drawing.Point(14, 333)
        Me.txtCuerpo.Multiline = True
        Me.txtCuerpo.Name = "txtCuerpo"
        Me.txtCuerpo.Size = New System.Drawing.Size(392, 259)
        Me.txtCuerpo.TabIndex = 13
        '
        'lblCuerpo
        '
        Me.lblCuerpo.AutoSize = True
        Me.lblCuerpo.Location = New System.Drawing.Point(12, 317)
        Me.lblCuerpo.Name = "lblCuerpo"
        Me.lblCuerpo.Size = New System.Drawing.Size(41, 13)
        Me.lblCuerpo.TabIndex = 14
        Me.lblCuerpo.Text = "Cuerpo"
        '
        'lblUsuario
        '
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Location = New System.Drawing.Point(12, 48)
        Me.lblUsuario.Name = "lblUsuario"
        Me.lblUsuario.Size = New System.Drawing.Size(43, 13)
        Me.lblUsuario.TabIndex = 16
        Me.lblUsuario.Text = "Usuario"
        '
        'txtUsuario
        '
        Me.txtUsuario.Location = New System.Drawing.Point(15, 64)
        Me.txtUsuario.Name = "txtUsuario"
        Me.txtUsuario.Size = New System.Drawing.Size(217, 20)
        Me.txtUsuario.TabIndex = 15
        '
        'txtClave
        '
        Me.txtClave.Location = New System.Drawing.Point(15, 103)
        Me.txtClave.Name = "txtClave"
        Me.txtClave.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtClave.Size = New System.Drawing.Size(217, 20)
        Me.txtClave.TabIndex = 17
        '
        'lblClave
        '
        Me.lblClave.AutoSize = True
        Me.lblClave.Location = New System.Drawing.Point(12, 87)
        Me.lblClave.Name = "lblClave"
        Me.lblClave.Size = New System.Drawing.Size(34, 13)
        Me.lblClave.TabIndex = 18
        Me.lblClave.Text = "Clave"
        '
        'cbSSL
        '
        Me.cbSSL.AutoSize = True
        Me.cbSSL.Location = New System.Drawing.Point(243, 64)
        Me.cbSSL.Name = "cbSSL"
        Me.cbSSL.Size = New System.Drawing.Size(68, 17)
        Me.cbSSL.TabIndex = 19
        Me.cbSSL.Text = "Usa SSL"
        Me.cbSSL.UseVisualStyleBackColor = True
        '
        'cbTLS
        '
        Me.cbTLS.AutoSize = True
        Me.cbTLS.Location = New System.Drawing.Point(317, 66)
        Me.cbTLS.Name = "cbTLS"
        Me.cbTLS.Size = New System.Drawing.Size(46, 17)
        Me.cbTLS.TabIndex = 20
        Me.cbTLS.Text = "TLS"
        Me.cbTLS.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(418, 613)
        Me.Controls.Add(Me.cbTLS)
        Me.Controls.Add(Me.cbSSL)
        Me.Controls.Add(Me.lblClave)
        Me.Controls.Add(Me.txtClave)
        Me.Controls.Add(Me.lblUsuario)
        Me.Controls.Add(Me.txtUsuario)
        Me.Controls.Add(Me.lblCuerpo)
        Me.Controls.Add(Me.txtCuerpo)
        Me.Controls.Add(Me.lblAsunto)
        Me.Controls.Add(Me.txtAsunto)
        Me.Controls.Add(Me.lblServidor)
        Me.Controls.Add(Me.txtServidor)
        Me.Controls.Add(Me.lblPuerto)
        Me.Controls.Add(Me.txtPuerto)
        Me.Controls.Add(Me.lblDestinatarioCC)
        Me.Controls.Add(Me.txtDestinatarioCC)
        Me.Controls.Add(Me.lblDestinatario)
        Me.Controls.Add(Me.txtDestinatario)
        Me.Controls.Add(Me.lblRemitente)
        Me.Controls.Add(Me.txtRemitente)
        Me.Controls.Add(Me.btnEnviar)
        Me.Name = "Form1"
        Me.Text = "Form1"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnEnviar As System.Windows.Forms.Button
    Friend WithEvents txtRemitente As System.Windows.Forms.TextBox
    Friend WithEvents lblRemitente As System.Windows.Forms.Label
    Friend WithEvents lblDestinatario As System.Windows.Forms.Label
    Friend WithEvents txtDestinatario As System.Windows.Forms.TextBox
    Friend WithEvents lblDestinatarioCC As System.Windows.Forms.Label
    Friend WithEvents txtDestinatarioCC As System.Windows.Forms.TextBox
    Friend WithEvents lblPuerto As System.Windows.Forms.Label
    Friend WithEvents txtPuerto As System.Windows.Forms.TextBox
    Friend WithEvents lblServidor As System.Windows.Forms.Label
    Friend WithEvents txtServidor As System.Windows.Forms.TextBox
    Friend WithEvents lblAsunto As System.Windows.Forms.Label
    Friend WithEvents txtAsunto As System.Windows.Forms.TextBox
    Friend WithEvents txtCuerpo As System.Windows.Forms.TextBox
    Friend WithEvents lblCuerpo As System.Windows.Forms.Label
    Friend WithEvents lblUsuario As System.Windows.Forms.Label
    Friend WithEvents txtUsuario As System.Windows.Forms.TextBox
    Friend WithEvents txtClave As System.Windows.Forms.TextBox
    Friend WithEvents lblClave As System.Windows.Forms.Label
    Friend WithEvents cbSSL As System.Windows.Forms.CheckBox
    Friend WithEvents cbTLS As System.Windows.Forms.CheckBox

End Class
