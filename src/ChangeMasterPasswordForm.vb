''' <summary>
''' Collects the current, new and confirmation passwords, checks them, and asks a LoginForm instance
''' to verify the current master password and store the new one. PasswordChanged starts False and is
''' set True only after UpdateMasterPassword reports success, so a caller can read it once the form
''' closes to learn whether a change happened.
''' </summary>
Public Class ChangeMasterPasswordForm
    Public Property PasswordChanged As Boolean = False
    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        ' The checks run in a fixed order: new length, then match, then current present, then
        ' current correct. The first failure shows a message, focuses its box and returns, so
        ' later checks never run.
        Dim actual = txtActual.Text
        Dim nueva = txtNueva.Text
        Dim confirmar = txtConfirmar.Text

        ' Validar longitud de la nueva contraseña
        If String.IsNullOrWhiteSpace(nueva) OrElse nueva.Length < 6 Then
            ' A five-character entry such as "abcde" stops here even when the confirmation
            ' matches.
            MessageBox.Show("La nueva contraseña debe tener al menos 6 caracteres.")
            txtNueva.Focus()
            Return
        End If

        ' Validar que la nueva contraseña y la confirmación coincidan
        If nueva <> confirmar Then
            MessageBox.Show("La nueva contraseña y la confirmación no coinciden.")
            txtConfirmar.Focus()
            Return
        End If

        ' Validar que el campo de actual no esté vacío
        If String.IsNullOrWhiteSpace(actual) Then
            MessageBox.Show("Debes ingresar la contraseña actual.")
            txtActual.Focus()
            Return
        End If

        ' Validar la contraseña actual
        Dim login As New LoginForm()
        If Not login.ValidateMasterPassword(actual) Then
            MessageBox.Show("La contraseña actual es incorrecta.")
            txtActual.Focus()
            Return
        End If

        ' Cambiar la contraseña maestra
        If login.UpdateMasterPassword(nueva) Then
            Me.PasswordChanged = True
            MessageBox.Show("Contraseña maestra cambiada correctamente.")
            Me.Close()
        Else
            ' On failure the form stays open and PasswordChanged stays False, so the user can
            ' retry.
            MessageBox.Show("No se pudo cambiar la contraseña.")
        End If
    End Sub
    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        Me.Close()
    End Sub
    Private Sub ChangeMasterPasswordForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        InitializeComponent()
    End Sub

    Private Sub lblNueva_Click(sender As Object, e As EventArgs) Handles lblNueva.Click

    End Sub


    Private Sub txtNueva_TextChanged(sender As Object, e As EventArgs) Handles txtNueva.TextChanged

    End Sub

    Private Sub txtConfirmar_TextChanged(sender As Object, e As EventArgs) Handles txtConfirmar.TextChanged

    End Sub

    Private Sub lblConfirmar_Click(sender As Object, e As EventArgs) Handles lblConfirmar.Click

    End Sub
End Class
