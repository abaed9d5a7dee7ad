Imports System.Text.Json
Imports System.IO
Imports System.Text

Public Class FileStorageService
    Private ReadOnly _filePath As String
    Private ReadOnly _encryptionService As EncryptionService

    Public Sub New(filePath As String, encryptionService As EncryptionService)
        _filePath = filePath
        _encryptionService = encryptionService
    End Sub

    ' Guardar datos encriptando el JSON serializado
    Public Sub Save(entries As List(Of PasswordEntry))
        Dim json As String = JsonSerializer.Serialize(entries)
        Dim encrypted As String = _encryptionService.Encrypt(json)
        File.WriteAllText(_filePath, encrypted, Encoding.UTF8)
    End Sub

    ' Cargar datos desencriptando el contenido y deserializando JSON
    Public Function Load() As List(Of PasswordEntry)
        If Not File.Exists(_filePath) OrElse New FileInfo(_filePath).Length = 0 Then
            Save(New List(Of PasswordEntry)()) ' Archivo nuevo: guardar lista vacía
            Return New List(Of PasswordEntry)()
        End If

        Try
            Dim content As String = File.ReadAllText(_filePath, Encoding.UTF8)
            If String.IsNullOrWhiteSpace(content) Then Return New List(Of PasswordEntry)()
            Dim json As String = _encryptionService.Decrypt(content)
            Return JsonSerializer.Deserialize(Of List(Of PasswordEntry))(json)
        Catch ex As Exception
            MessageBox.Show("Error al cargar el archivo de contraseñas: " & ex.Message)
            Environment.Exit(0) ' Cerrar la aplicación: una lista vacía se guardaría sobre el archivo que no se pudo leer
            Return New List(Of PasswordEntry)()
        End Try
    End Function
End Class
