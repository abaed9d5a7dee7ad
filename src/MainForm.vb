Public Class MainForm
    Private masterPassword As String
    Private _encryptionService As EncryptionService
    Private _entries As List(Of PasswordEntry)  ' Lista de entradas de contraseñas.
    Private _storage As FileStorageService   ' objeto para almacenar las entradas de contraseñas.

    Public Sub New(masterPassword As String)
        ' Se inicializan los componentes de la interfaz de usuario.
        InitializeComponent()
        Me.masterPassword = masterPassword

        ' Instanciamos el servicio de cifrado con la clave maestra
        _encryptionService = New EncryptionService(masterPassword)

        ' Inicializamos el almacenamiento en fichero único
        Try
            ' The single data file sits beside the executable.
            Dim path = IO.Path.Combine(Application.StartupPath, "passwords.securedb")
            _storage = New FileStorageService(path, _encryptionService)   ' Creamos el servicio de almacenamiento de archivos que guardará las entradas cifradas.
        Catch ex As Exception
            MessageBox.Show("Error inicializando almacenamiento: " & ex.Message)          ' Si hay un error al inicializar el almacenamiento de archivos se muestra un mensaje.
            Environment.Exit(0) ' y se cierra la aplicación, porque sin almacenamiento no se puede cargar ni guardar
        End Try
    End Sub


    Private Sub MainForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' If this returns Nothing, MostrarEntradas leaves the grid empty.
        _entries = _storage.Load()
        MostrarEntradas()
    End Sub

    Private Sub MostrarEntradas()
        If _entries IsNot Nothing Then
            ' Rows are built in the same order as _entries, so a grid row index is also the index
            ' of its entry. The grid holds copies, and the password column is always a fixed mask.
            dgvPasswords.DataSource = _entries.
            Select(Function(e) New With {
                .Servicio = e.ServiceName,
                .Usuario = e.Username,
                .Contraseña = "•••••••",
                .Notas = e.Notes
            }).ToList()
        End If
    End Sub

    ''' <summary>
    ''' Saving must come before MyBase.OnFormClosing, because that call raises FormClosing, and
    ''' MainForm_FormClosing then ends the process with Environment.Exit.
    ''' </summary>
    Protected Overrides Sub OnFormClosing(e As FormClosingEventArgs)
        ' Guardar todas las entradas cifradas
        _storage.Save(_entries)
        MyBase.OnFormClosing(e)
    End Sub

    Private Sub btnAñadir_Click(sender As Object, e As EventArgs) Handles btnAnadir.Click
        ' Abrir el formulario de añadir contraseña
        Dim formAñadir As New AddPasswordForm(_encryptionService)
        If formAñadir.ShowDialog() = DialogResult.OK Then
            ' Obtener la entrada del formulario
            Dim entrada = formAñadir.NuevaEntrada
            ' Añadir entrada del formulario a la lista
            _entries.Add(entrada)
            ' Guardar la lista 
            _storage.Save(_entries)
            ' Actualizar la lista
            MostrarEntradas()
        End If
    End Sub

    Private Sub RefrescarLista()
        _storage.Save(_entries)
        MostrarEntradas()
    End Sub

    Private Sub btnEliminar_Click(sender As Object, e As EventArgs) Handles btnEliminar.Click
        Dim seleccionados = ObtenerEntradasSeleccionadas()
        ' Entries are matched by reference. RefrescarLista writes the removal to disk at once.
        _entries.RemoveAll(Function(se) seleccionados.Contains(se))
        RefrescarLista()
    End Sub

    ' Método para obtener las entradas seleccionadas en el DataGridView
    Private Function ObtenerEntradasSeleccionadas() As List(Of PasswordEntry)
        Dim seleccionados As New List(Of PasswordEntry)
        For Each fila As DataGridViewRow In dgvPasswords.SelectedRows
            ' This relies on the grid rows keeping the order of _entries. Re-sorting the grid
            ' would select the wrong entries.
            seleccionados.Add(_entries(fila.Index))
        Next
        Return seleccionados
    End Function


    Private Sub btnMostrarContrasena_Click(sender As Object, e As EventArgs) Handles btnMostrarContrasena.Click

        ' Asegúrate de que hay una entrada seleccionada
        If dgvPasswords.SelectedRows.Count > 0 Then
            ' One message box is shown for each selected row.
            For Each fila In dgvPasswords.SelectedRows
                Dim index As Integer = fila.Index
                ' Obtener la entrada correspondiente
                Dim entrada = _entries(index)
                ' Descifrar la contraseña
                Dim contrasenaDescifrada = _encryptionService.Decrypt(entrada.EncryptedPassword)

                ' Mostrar la contraseña descifrada en un MessageBox
                MessageBox.Show("Contraseña: " & contrasenaDescifrada, "Contraseña Descifrada", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Next
        Else
            MessageBox.Show("Selecciona una entrada primero.")
        End If
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub

    Private Sub MainForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Forzar a toda la aplicación a terminar
        Environment.Exit(0)
    End Sub

    Private Sub btnCambiarContraseña_Click(sender As Object, e As EventArgs) Handles btnCambiarContrasena.Click
        ' Crear el formulario y mostrar la ventana modal
        Dim formCambiar As New ChangeMasterPasswordForm()
        formCambiar.ShowDialog()  ' Se muestra como ventana modal

        ' Si la contraseña ha sido cambiada exitosamente
        If formCambiar.PasswordChanged Then
            ' Cifrar de nuevo cada contraseña, y el archivo, con la nueva masterPassword
            Dim nuevoCifrado As New EncryptionService(formCambiar.txtNueva.Text)
            For Each entrada In _entries
                entrada.EncryptedPassword = nuevoCifrado.Encrypt(_encryptionService.Decrypt(entrada.EncryptedPassword))
            Next
            _storage = New FileStorageService(IO.Path.Combine(Application.StartupPath, "passwords.securedb"), nuevoCifrado)
            MessageBox.Show("Por seguridad, reinicie la aplicación.")
            ' Salir como con Salir: OnFormClosing guarda con la nueva clave y la aplicación termina
            Me.Close()
        End If
    End Sub
End Class
