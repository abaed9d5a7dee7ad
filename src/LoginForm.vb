Imports System.Security.Cryptography
Imports System.Text

Public Class LoginForm

    Private Const Iterations As Integer = 100000 ' Número de iteraciones para PBKDF2

    Private Sub btnLogin_Click(sender As Object, e As EventArgs) Handles btnLogin.Click
        Try
            ' Validar la contraseña maestra
            Dim masterPassword As String = txtMasterPassword.Text
            If ValidateMasterPassword(masterPassword) Then
                Dim mainForm As New MainForm(masterPassword)
                Me.Hide() ' Ocultar el formulario actual
                Try
                    mainForm.Show()
                Catch ex As Exception
                End Try
            Else
                MessageBox.Show("Contraseña incorrecta.")
            End If
        Catch ex As Exception
            MessageBox.Show($"Error: {ex.Message}")
            Environment.Exit(0) ' Cerrar la aplicación en caso de error
        End Try
    End Sub

    Public Function ValidateMasterPassword(enteredPassword As String) As Boolean
        If String.IsNullOrWhiteSpace(enteredPassword) Then
            MessageBox.Show("La contraseña no puede estar vacía.")
            Return False
        End If

        Dim masterPasswordHash As String = My.Settings.MasterPasswordHash
        Dim masterPasswordSalt As String = My.Settings.MasterPasswordSalt

        If String.IsNullOrWhiteSpace(masterPasswordHash) OrElse String.IsNullOrWhiteSpace(masterPasswordSalt) Then
            ' No hay contraseña maestra configurada: guardar la nueva
            Try
                Dim newSalt As Byte() = GenerateSalt(32)
                Dim newHash As Byte() = DeriveKey(enteredPassword, newSalt)
                My.Settings.MasterPasswordHash = Convert.ToBase64String(newHash)
                My.Settings.MasterPasswordSalt = Convert.ToBase64String(newSalt)
                My.Settings.Save()
                Return True
            Catch ex As Exception
                MessageBox.Show($"Error al guardar la contraseña maestra: {ex.Message}")
                Return False
            End Try
        Else
            Try
                ' Validar la contraseña existente
                Dim saltBytes As Byte() = Convert.FromBase64String(masterPasswordSalt)
                Dim storedHash As Byte() = Convert.FromBase64String(masterPasswordHash)
                Dim enteredHash As Byte() = DeriveKey(enteredPassword, saltBytes)

                If storedHash.SequenceEqual(enteredHash) Then
                    Return True
                Else
                    Return False
                End If
            Catch ex As FormatException
                MessageBox.Show($"Los datos almacenados están corruptos o mal formateados.{vbCrLf}{ex.Message}")
                Return False
            Catch ex As Exception
                MessageBox.Show($"Error inesperado: {ex.Message}")
                Return False
            End Try
        End If
    End Function

    ' Actualizar contraseña maestra y derivar clave
    Public Function UpdateMasterPassword(newPassword As String) As Boolean
        Try
            ' Generar nuevo salt y derivar clave
            Dim newSalt As Byte() = GenerateSalt(32)
            Dim newHash As Byte() = DeriveKey(newPassword, newSalt)

            ' Almacenar el hash y el salt actualizados
            My.Settings.MasterPasswordHash = Convert.ToBase64String(newHash)
            My.Settings.MasterPasswordSalt = Convert.ToBase64String(newSalt)
            My.Settings.Save()

            Return True ' Actualización exitosa
        Catch ex As Exception
            MessageBox.Show($"Error al actualizar la contraseña maestra: {ex.Message}")
            Return False ' Error al actualizar
        End Try
    End Function

    ' Método para generar un salt aleatorio
    Private Function GenerateSalt(Optional size As Integer = 32) As Byte()
        Dim salt As Byte() = New Byte(size - 1) {}
        Using rng As RandomNumberGenerator = RandomNumberGenerator.Create()
            rng.GetBytes(salt)
        End Using
        Return salt
    End Function

    ' Método para derivar una clave a partir de una contraseña y un salt
    Private Function DeriveKey(password As String, salt As Byte()) As Byte()
        Using derive As New Rfc2898DeriveBytes(password, salt, Iterations, HashAlgorithmName.SHA256)
            Return derive.GetBytes(32) ' Derivar una clave de 256 bits
        End Using
    End Function

    Private Sub LoginForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Environment.Exit(0) ' Cierra toda la aplicación si se cierra este formulario
    End Sub
End Class
