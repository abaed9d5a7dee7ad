Partial Class ChangeMasterPasswordForm
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.txtActual = New System.Windows.Forms.TextBox()
        Me.lblActual = New System.Windows.Forms.Label()
        Me.btnAceptar = New System.Windows.Forms.Button()
        Me.btnCancelar = New System.Windows.Forms.Button()
        Me.lblNueva = New System.Windows.Forms.Label()
        Me.lblConfirmar = New System.Windows.Forms.Label()
        Me.txtNueva = New System.Windows.Forms.TextBox()
        Me.txtConfirmar = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'txtActual
        '
        Me.txtActual.Location = New System.Drawing.Point(80, 54)
        Me.txtActual.Name = "txtActual"
        Me.txtActual.Size = New System.Drawing.Size(100, 20)
        Me.txtActual.TabIndex = 0
        '
        'lblActual
        '
        Me.lblActual.AutoSize = True
        Me.lblActual.Location = New System.Drawing.Point(112, 38)
        Me.lblActual.Name = "lblActual"
        Me.lblActual.Size = New System.Drawing.Size(37, 13)
        Me.lblActual.TabIndex = 1
        Me.lblActual.Text = "Actual"
        '
        'btnAceptar
        '
        Me.btnAceptar.Location = New System.Drawing.Point(161, 205)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(75, 23)
        Me.btnAceptar.TabIndex = 2
        Me.btnAceptar.Text = "Aceptar"
        Me.btnAceptar.UseVisualStyleBackColor = True
        '
        'btnCancelar
        '
        Me.btnCancelar.Location = New System.Drawing.Point(27, 205)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(75, 23)
        Me.btnCancelar.TabIndex = 3
        Me.btnCancelar.Text = "Cancelar"
        Me.btnCancelar.UseVisualStyleBackColor = True
        '
        'lblNueva
        '
        Me.lblNueva.AutoSize = True
        Me.lblNueva.Location = New System.Drawing.Point(110, 86)
        Me.lblNueva.Name = "lblNueva"
        Me.lblNueva.Size = New System.Drawing.Size(39, 13)
        Me.lblNueva.TabIndex = 4
        Me.lblNueva.Text = "Nueva"
        '
        'lblConfirmar
        '
        Me.lblConfirmar.AutoSize = True
        Me.lblConfirmar.Location = New System.Drawing.Point(110, 137)
        Me.lblConfirmar.Name = "lblConfirmar"
        Me.lblConfirmar.Size = New System.Drawing.Size(51, 13)
        Me.lblConfirmar.TabIndex = 5
        Me.lblConfirmar.Text = "Confirmar"
        '
        'txtNueva
        '
        Me.txtNueva.Location = New System.Drawing.Point(80, 102)
        Me.txtNueva.Name = "txtNueva"
        Me.txtNueva.Size = New System.Drawing.Size(100, 20)
        Me.txtNueva.TabIndex = 6
        '
        'txtConfirmar
        '
        Me.txtConfirmar.Location = New System.Drawing.Point(80, 153)
        Me.txtConfirmar.Name = "txtConfirmar"
        Me.txtConfirmar.Size = New System.Drawing.Size(100, 20)
        Me.txtConfirmar.TabIndex = 7
        '
        'ChangeMasterPasswordForm
        '
        Me.ClientSize = New System.Drawing.Size(260, 259)
        Me.Controls.Add(Me.txtConfirmar)
        Me.Controls.Add(Me.txtNueva)
        Me.Controls.Add(Me.lblConfirmar)
        Me.Controls.Add(Me.lblNueva)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.btnAceptar)
        Me.Controls.Add(Me.lblActual)
        Me.Controls.Add(Me.txtActual)
        Me.Name = "ChangeMasterPasswordForm"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblActual As Label
    Friend WithEvents btnAceptar As Button
    Friend WithEvents btnCancelar As Button
    Friend WithEvents lblNueva As Label
    Friend WithEvents lblConfirmar As Label
    Friend WithEvents txtNueva As TextBox
    Friend WithEvents txtConfirmar As TextBox
    Friend WithEvents txtActual As TextBox
End Class
