''' <summary>
''' Collects a service, username, password and notes from the text boxes. Clicking Aceptar builds a
''' PasswordEntry whose password is encrypted with the EncryptionService given to the constructor,
''' stores it in NuevaEntrada and sets DialogResult to OK, which ends a modal ShowDialog call.
''' </summary>
Public Class AddPasswordForm
    Private ReadOnly _encryptionService As EncryptionService

    ' Entrada creada al pulsar Aceptar, con la contraseña ya cifrada
    Public Property NuevaEntrada As PasswordEntry

    Public Sub New(encryptionService As EncryptionService)
        InitializeComponent()
        _encryptionService = encryptionService
    End Sub

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        NuevaEntrada = New PasswordEntry With {
            .ServiceName = txtServicio.Text,
            .Username = txtUsuario.Text,
            .EncryptedPassword = _encryptionService.Encrypt(txtContraseña.Text),
            .Notes = txtNotas.Text
        }
        Me.DialogResult = DialogResult.OK
    End Sub
End Class
