<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AFIPToken
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PanelTitle = New System.Windows.Forms.Panel()
        Me.lblFormTitle = New System.Windows.Forms.Label()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.lblCUIT = New System.Windows.Forms.Label()
        Me.txtCUIT = New System.Windows.Forms.TextBox()
        Me.btnConsultar = New FontAwesome.Sharp.IconButton()
        Me.gbVirtual = New System.Windows.Forms.GroupBox()
        Me.lblArchivo = New System.Windows.Forms.Label()
        Me.txtArchivo = New System.Windows.Forms.TextBox()
        Me.btnBuscar = New System.Windows.Forms.Button()
        Me.btnRegistrarVirtual = New FontAwesome.Sharp.IconButton()
        Me.lblVirtualEstado = New System.Windows.Forms.Label()
        Me.gbFisicos = New System.Windows.Forms.GroupBox()
        Me.txtTokensFisicos = New System.Windows.Forms.TextBox()
        Me.btnRegistrarFisicos = New FontAwesome.Sharp.IconButton()
        Me.lblCantidad = New System.Windows.Forms.Label()
        Me.gbLogin = New System.Windows.Forms.GroupBox()
        Me.lblCLV = New System.Windows.Forms.Label()
        Me.txtCLV = New System.Windows.Forms.TextBox()
        Me.lblToken = New System.Windows.Forms.Label()
        Me.txtToken = New System.Windows.Forms.TextBox()
        Me.btnTokenFisico = New System.Windows.Forms.Button()
        Me.lblSesion = New System.Windows.Forms.Label()
        Me.cboSesion = New System.Windows.Forms.ComboBox()
        Me.btnLogin = New FontAwesome.Sharp.IconButton()
        Me.lvSesiones = New System.Windows.Forms.ListView()
        Me.chCuit = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chTipoSesion = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chUltimoUso = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Panel1.SuspendLayout()
        Me.PanelTitle.SuspendLayout()
        Me.gbVirtual.SuspendLayout()
        Me.gbFisicos.SuspendLayout()
        Me.gbLogin.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblCUIT)
        Me.Panel1.Controls.Add(Me.txtCUIT)
        Me.Panel1.Controls.Add(Me.btnConsultar)
        Me.Panel1.Controls.Add(Me.gbVirtual)
        Me.Panel1.Controls.Add(Me.gbFisicos)
        Me.Panel1.Controls.Add(Me.gbLogin)
        Me.Panel1.Controls.Add(Me.lvSesiones)
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Name = "Panel1"
        Me.Panel1.TabIndex = 0
        '
        'PanelTitle
        '
        Me.PanelTitle.Controls.Add(Me.lblFormTitle)
        Me.PanelTitle.Controls.Add(Me.btnExit)
        Me.PanelTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(104, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.PanelTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTitle.Size = New System.Drawing.Size(560, 27)
        Me.PanelTitle.Visible = False
        Me.PanelTitle.Name = "PanelTitle"
        Me.PanelTitle.TabIndex = 1
        '
        'lblFormTitle
        '
        Me.lblFormTitle.AutoSize = True
        Me.lblFormTitle.ForeColor = System.Drawing.Color.White
        Me.lblFormTitle.Location = New System.Drawing.Point(8, 8)
        Me.lblFormTitle.Text = "Tokens AFIP"
        Me.lblFormTitle.Name = "lblFormTitle"
        Me.lblFormTitle.TabIndex = 2
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.FlatAppearance.BorderSize = 0
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExit.ForeColor = System.Drawing.Color.White
        Me.btnExit.Location = New System.Drawing.Point(534, 4)
        Me.btnExit.Size = New System.Drawing.Size(24, 23)
        Me.btnExit.Text = "X"
        Me.btnExit.Name = "btnExit"
        Me.btnExit.TabIndex = 3
        '
        'lblCUIT
        '
        Me.lblCUIT.AutoSize = True
        Me.lblCUIT.Location = New System.Drawing.Point(15, 43)
        Me.lblCUIT.Text = "CUIT despachante:"
        Me.lblCUIT.Name = "lblCUIT"
        Me.lblCUIT.TabIndex = 4
        '
        'txtCUIT
        '
        Me.txtCUIT.Location = New System.Drawing.Point(130, 40)
        Me.txtCUIT.MaxLength = 11
        Me.txtCUIT.Size = New System.Drawing.Size(100, 20)
        Me.txtCUIT.Name = "txtCUIT"
        Me.txtCUIT.TabIndex = 5
        '
        'btnConsultar
        '
        Me.btnConsultar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConsultar.IconChar = FontAwesome.Sharp.IconChar.Search
        Me.btnConsultar.IconSize = 24
        Me.btnConsultar.Location = New System.Drawing.Point(240, 34)
        Me.btnConsultar.Size = New System.Drawing.Size(110, 32)
        Me.btnConsultar.Text = "Consultar"
        Me.btnConsultar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnConsultar.Name = "btnConsultar"
        Me.btnConsultar.TabIndex = 6
        '
        'gbVirtual
        '
        Me.gbVirtual.Controls.Add(Me.lblArchivo)
        Me.gbVirtual.Controls.Add(Me.txtArchivo)
        Me.gbVirtual.Controls.Add(Me.btnBuscar)
        Me.gbVirtual.Controls.Add(Me.btnRegistrarVirtual)
        Me.gbVirtual.Controls.Add(Me.lblVirtualEstado)
        Me.gbVirtual.Location = New System.Drawing.Point(15, 75)
        Me.gbVirtual.Size = New System.Drawing.Size(530, 80)
        Me.gbVirtual.Text = "Token virtual"
        Me.gbVirtual.Name = "gbVirtual"
        Me.gbVirtual.TabIndex = 7
        '
        'lblArchivo
        '
        Me.lblArchivo.AutoSize = True
        Me.lblArchivo.Location = New System.Drawing.Point(10, 25)
        Me.lblArchivo.Text = "Archivo:"
        Me.lblArchivo.Name = "lblArchivo"
        Me.lblArchivo.TabIndex = 8
        '
        'txtArchivo
        '
        Me.txtArchivo.Location = New System.Drawing.Point(70, 22)
        Me.txtArchivo.Size = New System.Drawing.Size(300, 20)
        Me.txtArchivo.Name = "txtArchivo"
        Me.txtArchivo.TabIndex = 9
        '
        'btnBuscar
        '
        Me.btnBuscar.Location = New System.Drawing.Point(375, 20)
        Me.btnBuscar.Size = New System.Drawing.Size(30, 23)
        Me.btnBuscar.Text = "..."
        Me.btnBuscar.Name = "btnBuscar"
        Me.btnBuscar.TabIndex = 10
        '
        'btnRegistrarVirtual
        '
        Me.btnRegistrarVirtual.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRegistrarVirtual.IconChar = FontAwesome.Sharp.IconChar.Save
        Me.btnRegistrarVirtual.IconSize = 24
        Me.btnRegistrarVirtual.Location = New System.Drawing.Point(410, 16)
        Me.btnRegistrarVirtual.Size = New System.Drawing.Size(110, 32)
        Me.btnRegistrarVirtual.Text = "Registrar"
        Me.btnRegistrarVirtual.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRegistrarVirtual.Name = "btnRegistrarVirtual"
        Me.btnRegistrarVirtual.TabIndex = 11
        '
        'lblVirtualEstado
        '
        Me.lblVirtualEstado.AutoSize = True
        Me.lblVirtualEstado.Location = New System.Drawing.Point(10, 55)
        Me.lblVirtualEstado.Text = ""
        Me.lblVirtualEstado.Name = "lblVirtualEstado"
        Me.lblVirtualEstado.TabIndex = 12
        '
        'gbFisicos
        '
        Me.gbFisicos.Controls.Add(Me.txtTokensFisicos)
        Me.gbFisicos.Controls.Add(Me.btnRegistrarFisicos)
        Me.gbFisicos.Controls.Add(Me.lblCantidad)
        Me.gbFisicos.Location = New System.Drawing.Point(15, 160)
        Me.gbFisicos.Size = New System.Drawing.Size(530, 110)
        Me.gbFisicos.Text = "Tokens físicos (uno por línea)"
        Me.gbFisicos.Name = "gbFisicos"
        Me.gbFisicos.TabIndex = 13
        '
        'txtTokensFisicos
        '
        Me.txtTokensFisicos.Location = New System.Drawing.Point(10, 20)
        Me.txtTokensFisicos.Multiline = True
        Me.txtTokensFisicos.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtTokensFisicos.Size = New System.Drawing.Size(200, 80)
        Me.txtTokensFisicos.Name = "txtTokensFisicos"
        Me.txtTokensFisicos.TabIndex = 14
        '
        'btnRegistrarFisicos
        '
        Me.btnRegistrarFisicos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRegistrarFisicos.IconChar = FontAwesome.Sharp.IconChar.Save
        Me.btnRegistrarFisicos.IconSize = 24
        Me.btnRegistrarFisicos.Location = New System.Drawing.Point(220, 20)
        Me.btnRegistrarFisicos.Size = New System.Drawing.Size(110, 32)
        Me.btnRegistrarFisicos.Text = "Registrar"
        Me.btnRegistrarFisicos.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRegistrarFisicos.Name = "btnRegistrarFisicos"
        Me.btnRegistrarFisicos.TabIndex = 15
        '
        'lblCantidad
        '
        Me.lblCantidad.AutoSize = True
        Me.lblCantidad.Location = New System.Drawing.Point(220, 65)
        Me.lblCantidad.Text = ""
        Me.lblCantidad.Name = "lblCantidad"
        Me.lblCantidad.TabIndex = 16
        '
        'gbLogin
        '
        Me.gbLogin.Controls.Add(Me.lblCLV)
        Me.gbLogin.Controls.Add(Me.txtCLV)
        Me.gbLogin.Controls.Add(Me.lblToken)
        Me.gbLogin.Controls.Add(Me.txtToken)
        Me.gbLogin.Controls.Add(Me.btnTokenFisico)
        Me.gbLogin.Controls.Add(Me.lblSesion)
        Me.gbLogin.Controls.Add(Me.cboSesion)
        Me.gbLogin.Controls.Add(Me.btnLogin)
        Me.gbLogin.Location = New System.Drawing.Point(15, 275)
        Me.gbLogin.Size = New System.Drawing.Size(530, 80)
        Me.gbLogin.Text = "Conexión con AFIP"
        Me.gbLogin.Name = "gbLogin"
        Me.gbLogin.TabIndex = 17
        '
        'lblCLV
        '
        Me.lblCLV.AutoSize = True
        Me.lblCLV.Location = New System.Drawing.Point(10, 25)
        Me.lblCLV.Text = "Clave:"
        Me.lblCLV.Name = "lblCLV"
        Me.lblCLV.TabIndex = 18
        '
        'txtCLV
        '
        Me.txtCLV.Location = New System.Drawing.Point(60, 22)
        Me.txtCLV.MaxLength = 20
        Me.txtCLV.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtCLV.Size = New System.Drawing.Size(90, 20)
        Me.txtCLV.Name = "txtCLV"
        Me.txtCLV.TabIndex = 19
        '
        'lblToken
        '
        Me.lblToken.AutoSize = True
        Me.lblToken.Location = New System.Drawing.Point(160, 25)
        Me.lblToken.Text = "Token:"
        Me.lblToken.Name = "lblToken"
        Me.lblToken.TabIndex = 20
        '
        'txtToken
        '
        Me.txtToken.Location = New System.Drawing.Point(205, 22)
        Me.txtToken.MaxLength = 20
        Me.txtToken.Size = New System.Drawing.Size(90, 20)
        Me.txtToken.Name = "txtToken"
        Me.txtToken.TabIndex = 21
        '
        'btnTokenFisico
        '
        Me.btnTokenFisico.Location = New System.Drawing.Point(300, 20)
        Me.btnTokenFisico.Size = New System.Drawing.Size(95, 23)
        Me.btnTokenFisico.Text = "Token físico"
        Me.btnTokenFisico.Name = "btnTokenFisico"
        Me.btnTokenFisico.TabIndex = 22
        '
        'lblSesion
        '
        Me.lblSesion.AutoSize = True
        Me.lblSesion.Location = New System.Drawing.Point(10, 53)
        Me.lblSesion.Text = "Sesión:"
        Me.lblSesion.Name = "lblSesion"
        Me.lblSesion.TabIndex = 23
        '
        'cboSesion
        '
        Me.cboSesion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSesion.Items.AddRange(New Object() {"Consultas", "Actualizaciones", "Pagos"})
        Me.cboSesion.Location = New System.Drawing.Point(60, 50)
        Me.cboSesion.Size = New System.Drawing.Size(150, 21)
        Me.cboSesion.Name = "cboSesion"
        Me.cboSesion.TabIndex = 24
        '
        'btnLogin
        '
        Me.btnLogin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLogin.IconChar = FontAwesome.Sharp.IconChar.SignInAlt
        Me.btnLogin.IconSize = 24
        Me.btnLogin.Location = New System.Drawing.Point(410, 40)
        Me.btnLogin.Size = New System.Drawing.Size(110, 32)
        Me.btnLogin.Text = "Conectar"
        Me.btnLogin.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnLogin.Name = "btnLogin"
        Me.btnLogin.TabIndex = 25
        '
        'lvSesiones
        '
        Me.lvSesiones.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chCuit, Me.chTipoSesion, Me.chUltimoUso})
        Me.lvSesiones.FullRowSelect = True
        Me.lvSesiones.HideSelection = False
        Me.lvSesiones.Location = New System.Drawing.Point(15, 362)
        Me.lvSesiones.Size = New System.Drawing.Size(530, 100)
        Me.lvSesiones.View = System.Windows.Forms.View.Details
        Me.lvSesiones.Name = "lvSesiones"
        Me.lvSesiones.TabIndex = 26
        '
        'chCuit
        '
        Me.chCuit.Text = "CUIT"
        Me.chCuit.Width = 120
        '
        'chTipoSesion
        '
        Me.chTipoSesion.Text = "Sesión"
        Me.chTipoSesion.Width = 150
        '
        'chUltimoUso
        '
        Me.chUltimoUso.Text = "Último uso"
        Me.chUltimoUso.Width = 150
        '
        'AFIPToken
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(560, 475)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PanelTitle)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "AFIPToken"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Tokens AFIP"
        Me.gbLogin.ResumeLayout(False)
        Me.gbLogin.PerformLayout()
        Me.gbFisicos.ResumeLayout(False)
        Me.gbFisicos.PerformLayout()
        Me.gbVirtual.ResumeLayout(False)
        Me.gbVirtual.PerformLayout()
        Me.PanelTitle.ResumeLayout(False)
        Me.PanelTitle.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PanelTitle As System.Windows.Forms.Panel
    Friend WithEvents lblFormTitle As System.Windows.Forms.Label
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents lblCUIT As System.Windows.Forms.Label
    Friend WithEvents txtCUIT As System.Windows.Forms.TextBox
    Friend WithEvents btnConsultar As FontAwesome.Sharp.IconButton
    Friend WithEvents gbVirtual As System.Windows.Forms.GroupBox
    Friend WithEvents lblArchivo As System.Windows.Forms.Label
    Friend WithEvents txtArchivo As System.Windows.Forms.TextBox
    Friend WithEvents btnBuscar As System.Windows.Forms.Button
    Friend WithEvents btnRegistrarVirtual As FontAwesome.Sharp.IconButton
    Friend WithEvents lblVirtualEstado As System.Windows.Forms.Label
    Friend WithEvents gbFisicos As System.Windows.Forms.GroupBox
    Friend WithEvents txtTokensFisicos As System.Windows.Forms.TextBox
    Friend WithEvents btnRegistrarFisicos As FontAwesome.Sharp.IconButton
    Friend WithEvents lblCantidad As System.Windows.Forms.Label
    Friend WithEvents gbLogin As System.Windows.Forms.GroupBox
    Friend WithEvents lblCLV As System.Windows.Forms.Label
    Friend WithEvents txtCLV As System.Windows.Forms.TextBox
    Friend WithEvents lblToken As System.Windows.Forms.Label
    Friend WithEvents txtToken As System.Windows.Forms.TextBox
    Friend WithEvents btnTokenFisico As System.Windows.Forms.Button
    Friend WithEvents lblSesion As System.Windows.Forms.Label
    Friend WithEvents cboSesion As System.Windows.Forms.ComboBox
    Friend WithEvents btnLogin As FontAwesome.Sharp.IconButton
    Friend WithEvents lvSesiones As System.Windows.Forms.ListView
    Friend WithEvents chCuit As System.Windows.Forms.ColumnHeader
    Friend WithEvents chTipoSesion As System.Windows.Forms.ColumnHeader
    Friend WithEvents chUltimoUso As System.Windows.Forms.ColumnHeader
End Class
