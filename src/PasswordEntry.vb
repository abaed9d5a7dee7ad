' Modelo de Datos de PasswordEntry
Public Class PasswordEntry
    ''' <summary>
    ''' Each new instance gets a fresh Guid when it is constructed.
    ''' </summary>
    Public Property Id As Guid = Guid.NewGuid()               ' Identificador único de la entrada
    Public Property ServiceName As String                     ' Nombre del servicio (por ejemplo, "Google")
    Public Property Username As String                        ' Nombre de usuario para el servicio
    ''' <summary>
    ''' This holds only ciphertext, which is decrypted on demand with the master key.
    ''' </summary>
    Public Property EncryptedPassword As String               ' Contraseña cifrada
    Public Property Notes As String                           ' Notas adicionales (puede estar vacío)
End Class
