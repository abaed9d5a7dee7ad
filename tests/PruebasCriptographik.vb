' Pruebas de las tareas del programa: inicio de sesión, bóveda, lista, añadir y eliminar.
' Comparten My.Settings y passwords.securedb, así que no se ejecutan en paralelo.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class PruebasCriptographik
    Implements IDisposable

    ''' <summary>
    ''' The vault sits beside the executable; the MainForm tests read their rows from this same
    ''' file.
    ''' </summary>
    Private Shared ReadOnly RutaBoveda As String = IO.Path.Combine(Application.StartupPath, "passwords.securedb")

    ' Guarda en RutaBoveda una entrada por servicio, con la contraseña "clave-" & servicio
    Private Shared Function CrearBoveda(maestra As String, ParamArray servicios As String()) As List(Of PasswordEntry)
        Dim cifrado As New EncryptionService(maestra)
        Dim entradas = servicios.Select(Function(s) New PasswordEntry With {
            .ServiceName = s, .Username = "usuario-" & s,
            .EncryptedPassword = cifrado.Encrypt("clave-" & s), .Notes = "nota-" & s}).ToList()
        ' The file is written through the same cipher that encrypted the passwords, so only the
        ' same master password reads it back. Call is needed to invoke a method on a New
        ' expression as a statement.
        Call New FileStorageService(RutaBoveda, cifrado).Save(entradas)
        Return entradas
    End Function

    ' La bóveda de prueba se borra tras cada prueba
    Public Sub Dispose() Implements IDisposable.Dispose
        ' xUnit calls this after every test. File.Delete does not throw on a missing file, so
        ' tests that never create the vault also pass.
        IO.File.Delete(RutaBoveda)
    End Sub

    <Fact>
    Public Sub LaPrimeraContraseñaEsLaMaestraHastaQueSeCambia()
        ' Empty hash and salt put LoginForm in its first-run state, where the first password
        ' checked is accepted and becomes the master.
        Global.Criptographik.My.MySettings.Default.MasterPasswordHash = ""
        Global.Criptographik.My.MySettings.Default.MasterPasswordSalt = ""
        Using login As New LoginForm()
            Assert.True(login.ValidateMasterPassword("secreto1"))
        End Using
        ' A second form accepts "secreto1" and rejects "secreto2", so the master was saved in
        ' My.Settings and not only in the first form.
        Using login As New LoginForm()
            Assert.True(login.ValidateMasterPassword("secreto1"))
            Assert.False(login.ValidateMasterPassword("secreto2"))
            Assert.True(login.UpdateMasterPassword("nuevo123"))
            ' After UpdateMasterPassword, only the new password validates.
            Assert.False(login.ValidateMasterPassword("secreto1"))
            Assert.True(login.ValidateMasterPassword("nuevo123"))
        End Using
    End Sub

    <Fact>
    Public Sub LaBovedaGuardadaSeCargaConLaMismaContraseñaMaestra()
        Dim originales = CrearBoveda("maestra1", "Google", "Correo")
        Dim cifrado As New EncryptionService("maestra1")
        Dim cargadas = New FileStorageService(RutaBoveda, cifrado).Load()

        ' Load keeps each Id and the saved order.
        Assert.Equal(originales.Select(Function(e) e.Id), cargadas.Select(Function(e) e.Id))
        Assert.Equal({"Google", "Correo"}, cargadas.Select(Function(e) e.ServiceName))
        ' A fresh EncryptionService built from "maestra1" must decrypt what another instance with
        ' the same master encrypted.
        Assert.Equal({"clave-Google", "clave-Correo"}, cargadas.Select(Function(e) cifrado.Decrypt(e.EncryptedPassword)))
        Assert.Equal({"nota-Google", "nota-Correo"}, cargadas.Select(Function(e) e.Notes))
    End Sub

    <Fact>
    Public Sub UnArchivoAusenteOVacioDaUnaListaVacia()
        ' A random temp name is used so the first Load sees no file at all; the second sees an
        ' empty one.
        Dim ruta = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        Dim almacen As New FileStorageService(ruta, New EncryptionService("maestra1"))
        Assert.Empty(almacen.Load())
        IO.File.WriteAllText(ruta, "")
        Assert.Empty(almacen.Load())
        ' Dispose only removes RutaBoveda, so this file is deleted here.
        IO.File.Delete(ruta)
    End Sub

    <Fact>
    Public Sub LaListaMuestraCadaEntradaConLaContraseñaOculta()
        CrearBoveda("maestra1", "Google", "Correo")
        Dim ventana As New MainForm("maestra1")
        ' Showing the form fires its Load event before the grid rows are read.
        ventana.Show()
        Dim filas = ventana.dgvPasswords.Rows.Cast(Of DataGridViewRow)().
            Select(Function(f) String.Join("|", f.Cells.Cast(Of DataGridViewCell)().Select(Function(c) c.Value))).ToList()
        ventana.Hide()

        ' Each row has four cells, and the password cell shows seven bullets instead of the
        ' decrypted value.
        Assert.Equal({"Google|usuario-Google|•••••••|nota-Google", "Correo|usuario-Correo|•••••••|nota-Correo"}, filas)
    End Sub

    <Fact>
    Public Sub AñadirDaUnaEntradaConLaContraseñaCifrada()
        Dim cifrado As New EncryptionService("maestra1")
        Using formulario As New AddPasswordForm(cifrado)
            formulario.Show()
            formulario.txtServicio.Text = "Google"
            formulario.txtUsuario.Text = "ana"
            formulario.txtContraseña.Text = "clave-g00gle"
            formulario.txtNotas.Text = "personal"
            ' PerformClick only raises Click when the button can be selected, which is why the
            ' form was shown first.
            formulario.btnAceptar.PerformClick()

            Dim entrada = formulario.NuevaEntrada
            Assert.Equal(DialogResult.OK, formulario.DialogResult)
            Assert.Equal({"Google", "ana", "personal"}, {entrada.ServiceName, entrada.Username, entrada.Notes})
            ' The stored value differs from the typed password but decrypts back to it.
            Assert.NotEqual("clave-g00gle", entrada.EncryptedPassword)
            Assert.Equal("clave-g00gle", cifrado.Decrypt(entrada.EncryptedPassword))
        End Using
    End Sub

    <Fact>
    Public Sub EliminarQuitaLaFilaSeleccionadaDelArchivo()
        Dim originales = CrearBoveda("maestra1", "Google", "Correo", "Banco")
        Dim ventana As New MainForm("maestra1")
        ventana.Show()
        ' The grid selects its first row by default, so the selection is cleared before choosing
        ' "Correo".
        ventana.dgvPasswords.ClearSelection()
        ventana.dgvPasswords.Rows(1).Selected = True
        ventana.btnEliminar.PerformClick()
        ventana.Hide()

        Dim cargadas = New FileStorageService(RutaBoveda, New EncryptionService("maestra1")).Load()
        ' Re-reading the file shows "Google" and "Banco" in their order, so deleting saves the
        ' vault at once.
        Assert.Equal({originales(0).Id, originales(2).Id}, cargadas.Select(Function(e) e.Id))
    End Sub
End Class
