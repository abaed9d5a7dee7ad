<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        dgvPasswords = New DataGridView()
        btnAnadir = New Button()
        btnEliminar = New Button()
        btnMostrarContrasena = New Button()
        btnSalir = New Button()
        btnCambiarContrasena = New Button()
        CType(dgvPasswords, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' dgvPasswords
        ' 
        dgvPasswords.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        dgvPasswords.Location = New Point(2, 45)
        dgvPasswords.Name = "dgvPasswords"
        dgvPasswords.RowHeadersWidth = 45
        dgvPasswords.Size = New Size(795, 363)
        dgvPasswords.TabIndex = 0
        ' 
        ' btnAnadir
        ' 
        btnAnadir.Location = New Point(664, 428)
        btnAnadir.Name = "btnAnadir"
        btnAnadir.Size = New Size(86, 29)
        btnAnadir.TabIndex = 1
        btnAnadir.Text = "Añadir"
        btnAnadir.UseVisualStyleBackColor = True
        ' 
        ' btnEliminar
        ' 
        btnEliminar.Location = New Point(317, 428)
        btnEliminar.Name = "btnEliminar"
        btnEliminar.Size = New Size(93, 29)
        btnEliminar.TabIndex = 2
        btnEliminar.Text = "Eliminar"
        btnEliminar.UseVisualStyleBackColor = True
        ' 
        ' btnMostrarContrasena
        ' 
        btnMostrarContrasena.BackColor = Color.SlateBlue
        btnMostrarContrasena.Font = New Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        btnMostrarContrasena.ForeColor = SystemColors.ActiveCaptionText
        btnMostrarContrasena.Location = New Point(449, 425)
        btnMostrarContrasena.Name = "btnMostrarContrasena"
        btnMostrarContrasena.Size = New Size(163, 35)
        btnMostrarContrasena.TabIndex = 3
        btnMostrarContrasena.Text = "Mostrar Contraseña"
        btnMostrarContrasena.UseVisualStyleBackColor = False
        ' 
        ' btnSalir
        ' 
        btnSalir.Location = New Point(16, 425)
        btnSalir.Name = "btnSalir"
        btnSalir.Size = New Size(90, 32)
        btnSalir.TabIndex = 4
        btnSalir.Text = "Salir"
        btnSalir.UseVisualStyleBackColor = True
        ' 
        ' btnCambiarContrasena
        ' 
        btnCambiarContrasena.Location = New Point(667, 12)
        btnCambiarContrasena.Name = "btnCambiarContrasena"
        btnCambiarContrasena.Size = New Size(121, 23)
        btnCambiarContrasena.TabIndex = 5
        btnCambiarContrasena.Text = "Cambiar Contraseña"
        btnCambiarContrasena.UseVisualStyleBackColor = True
        ' 
        ' MainForm
        ' 
        AutoScaleDimensions = New SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(800, 472)
        Controls.Add(btnCambiarContrasena)
        Controls.Add(btnSalir)
        Controls.Add(btnMostrarContrasena)
        Controls.Add(btnEliminar)
        Controls.Add(btnAnadir)
        Controls.Add(dgvPasswords)
        Name = "MainForm"
        Text = "Contraseñas"
        CType(dgvPasswords, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
    End Sub

    Friend WithEvents dgvPasswords As DataGridView
    Friend WithEvents btnAnadir As Button
    Friend WithEvents btnEliminar As Button
    Friend WithEvents btnMostrarContrasena As Button
    Friend WithEvents btnSalir As Button
    Friend WithEvents btnCambiarContrasena As Button
End Class
