<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AFIPLogin
    Inherits System.Windows.Forms.Form

    'Form esanula a Dispose para limpiar la lista de componentes.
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

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblToken = New System.Windows.Forms.Label()
        Me.txtToken = New System.Windows.Forms.TextBox()
        Me.lblCuit1 = New System.Windows.Forms.Label()
        Me.cboCuit = New System.Windows.Forms.ComboBox()
        Me.btnGetToken = New FontAwesome.Sharp.IconButton()
        Me.cboRol = New System.Windows.Forms.ComboBox()
        Me.lblRol = New System.Windows.Forms.Label()
        Me.btnLogin = New FontAwesome.Sharp.IconButton()
        Me.lblCLV = New System.Windows.Forms.Label()
        Me.txtCLV = New System.Windows.Forms.TextBox()
        Me.lblCUIT = New System.Windows.Forms.Label()
        Me.txtCUIT = New System.Windows.Forms.TextBox()
        Me.PanelTitle = New System.Windows.Forms.Panel()
        Me.lblFormTitle = New System.Windows.Forms.Label()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.PanelTitle.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lblToken)
        Me.Panel1.Controls.Add(Me.txtToken)
        Me.Panel1.Controls.Add(Me.lblCuit1)
        Me.Panel1.Controls.Add(Me.cboCuit)
        Me.Panel1.Controls.Add(Me.btnGetToken)
        Me.Panel1.Controls.Add(Me.cboRol)
        Me.Panel1.Controls.Add(Me.lblRol)
        Me.Panel1.Controls.Add(Me.btnLogin)
        Me.Panel1.Controls.Add(Me.lblCLV)
        Me.Panel1.Controls.Add(Me.txtCLV)
        Me.Panel1.Controls.Add(Me.lblCUIT)
        Me.Panel1.Controls.Add(Me.txtCUIT)
        Me.Panel1.Controls.Add(Me.PanelTitle)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(401, 208)
        Me.Panel1.TabIndex = 0
        '
        'lblToken
        '
        Me.lblToken.AutoSize = True
        Me.lblToken.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblToken.ForeColor = System.Drawing.Color.Black
        Me.lblToken.Location = New System.Drawing.Point(27, 98)
        Me.lblToken.Name = "lblToken"
        Me.lblToken.Size = New System.Drawing.Size(41, 13)
        Me.lblToken.TabIndex = 7
        Me.lblToken.Text = "Token:"
        '
        'txtToken
        '
        Me.txtToken.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtToken.ForeColor = System.Drawing.Color.Black
        Me.txtToken.Location = New System.Drawing.Point(101, 95)
        Me.txtToken.MaxLength = 20
        Me.txtToken.Name = "txtToken"
        Me.txtToken.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtToken.Size = New System.Drawing.Size(87, 20)
        Me.txtToken.TabIndex = 8
        '
        'lblCuit1
        '
        Me.lblCuit1.AutoSize = True
        Me.lblCuit1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblCuit1.ForeColor = System.Drawing.Color.Black
        Me.lblCuit1.Location = New System.Drawing.Point(27, 39)
        Me.lblCuit1.Name = "lblCuit1"
        Me.lblCuit1.Size = New System.Drawing.Size(64, 13)
        Me.lblCuit1.TabIndex = 12
        Me.lblCuit1.Text = "Cuit/Cuil:"
        Me.lblCuit1.Visible = False
        '
        'cboCuit
        '
        Me.cboCuit.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cboCuit.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboCuit.FormattingEnabled = True
        Me.cboCuit.Location = New System.Drawing.Point(101, 36)
        Me.cboCuit.MaxDropDownItems = 20
        Me.cboCuit.Name = "cboCuit"
        Me.cboCuit.Size = New System.Drawing.Size(268, 21)
        Me.cboCuit.TabIndex = 11
        Me.cboCuit.Visible = False
        '
        'btnGetToken
        '
        Me.btnGetToken.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGetToken.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnGetToken.ForeColor = System.Drawing.Color.Black
        Me.btnGetToken.IconChar = FontAwesome.Sharp.IconChar.Key
        Me.btnGetToken.IconColor = System.Drawing.Color.Black
        Me.btnGetToken.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnGetToken.IconSize = 28
        Me.btnGetToken.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGetToken.Location = New System.Drawing.Point(15, 155)
        Me.btnGetToken.Name = "btnGetToken"
        Me.btnGetToken.Size = New System.Drawing.Size(125, 40)
        Me.btnGetToken.TabIndex = 11
        Me.btnGetToken.Text = "Maneja tokens"
        Me.btnGetToken.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGetToken.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnGetToken.UseVisualStyleBackColor = True
        '
        'cboRol
        '
        Me.cboRol.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cboRol.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboRol.FormattingEnabled = True
        Me.cboRol.Items.AddRange(New Object() {"Consultas", "Actualizaciones", "Pagos"})
        Me.cboRol.Location = New System.Drawing.Point(100, 124)
        Me.cboRol.MaxDropDownItems = 20
        Me.cboRol.Name = "cboRol"
        Me.cboRol.Size = New System.Drawing.Size(269, 21)
        Me.cboRol.TabIndex = 10
        Me.cboRol.Visible = False
        '
        'lblRol
        '
        Me.lblRol.AutoSize = True
        Me.lblRol.ForeColor = System.Drawing.Color.Black
        Me.lblRol.Location = New System.Drawing.Point(27, 127)
        Me.lblRol.Name = "lblRol"
        Me.lblRol.Size = New System.Drawing.Size(26, 13)
        Me.lblRol.TabIndex = 9
        Me.lblRol.Text = "Rol:"
        Me.lblRol.Visible = False
        '
        'btnLogin
        '
        Me.btnLogin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLogin.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnLogin.ForeColor = System.Drawing.Color.Black
        Me.btnLogin.IconChar = FontAwesome.Sharp.IconChar.SignInAlt
        Me.btnLogin.IconColor = System.Drawing.Color.Black
        Me.btnLogin.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnLogin.IconSize = 28
        Me.btnLogin.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLogin.Location = New System.Drawing.Point(281, 155)
        Me.btnLogin.Name = "btnLogin"
        Me.btnLogin.Size = New System.Drawing.Size(103, 40)
        Me.btnLogin.TabIndex = 12
        Me.btnLogin.Text = "Conectar  "
        Me.btnLogin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLogin.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnLogin.UseVisualStyleBackColor = True
        '
        'lblCLV
        '
        Me.lblCLV.AutoSize = True
        Me.lblCLV.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblCLV.ForeColor = System.Drawing.Color.Black
        Me.lblCLV.Location = New System.Drawing.Point(240, 70)
        Me.lblCLV.Name = "lblCLV"
        Me.lblCLV.Size = New System.Drawing.Size(37, 13)
        Me.lblCLV.TabIndex = 5
        Me.lblCLV.Text = "Clave:"
        '
        'txtCLV
        '
        Me.txtCLV.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtCLV.ForeColor = System.Drawing.Color.Black
        Me.txtCLV.Location = New System.Drawing.Point(283, 67)
        Me.txtCLV.MaxLength = 20
        Me.txtCLV.Name = "txtCLV"
        Me.txtCLV.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtCLV.Size = New System.Drawing.Size(87, 20)
        Me.txtCLV.TabIndex = 6
        '
        'lblCUIT
        '
        Me.lblCUIT.AutoSize = True
        Me.lblCUIT.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblCUIT.ForeColor = System.Drawing.Color.Black
        Me.lblCUIT.Location = New System.Drawing.Point(27, 70)
        Me.lblCUIT.Name = "lblCUIT"
        Me.lblCUIT.Size = New System.Drawing.Size(64, 13)
        Me.lblCUIT.TabIndex = 3
        Me.lblCUIT.Text = "Cuit/Cuil:"
        '
        'txtCUIT
        '
        Me.txtCUIT.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtCUIT.ForeColor = System.Drawing.Color.Black
        Me.txtCUIT.Location = New System.Drawing.Point(101, 67)
        Me.txtCUIT.MaxLength = 11
        Me.txtCUIT.Name = "txtCUIT"
        Me.txtCUIT.Size = New System.Drawing.Size(87, 20)
        Me.txtCUIT.TabIndex = 4
        '
        'PanelTitle
        '
        Me.PanelTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(104, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.PanelTitle.Controls.Add(Me.lblFormTitle)
        Me.PanelTitle.Controls.Add(Me.btnExit)
        Me.PanelTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTitle.Location = New System.Drawing.Point(0, 0)
        Me.PanelTitle.Margin = New System.Windows.Forms.Padding(0, 4, 0, 4)
        Me.PanelTitle.Name = "PanelTitle"
        Me.PanelTitle.Size = New System.Drawing.Size(399, 27)
        Me.PanelTitle.TabIndex = 1
        '
        'lblFormTitle
        '
        Me.lblFormTitle.AutoSize = True
        Me.lblFormTitle.ForeColor = System.Drawing.Color.White
        Me.lblFormTitle.Location = New System.Drawing.Point(8, 8)
        Me.lblFormTitle.Margin = New System.Windows.Forms.Padding(0)
        Me.lblFormTitle.Name = "lblFormTitle"
        Me.lblFormTitle.Size = New System.Drawing.Size(132, 13)
        Me.lblFormTitle.TabIndex = 2
        Me.lblFormTitle.Text = "Autenticación en AFIP"
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.AutoSize = True
        Me.btnExit.FlatAppearance.BorderSize = 0
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExit.ForeColor = System.Drawing.Color.White
        Me.btnExit.Location = New System.Drawing.Point(375, 4)
        Me.btnExit.Margin = New System.Windows.Forms.Padding(0, 4, 0, 4)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(24, 23)
        Me.btnExit.TabIndex = 3
        Me.btnExit.Text = "X"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'AFIPLogin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(401, 208)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AFIPLogin"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Autenticación en AFIP"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PanelTitle.ResumeLayout(False)
        Me.PanelTitle.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PanelTitle As System.Windows.Forms.Panel
    Friend WithEvents lblFormTitle As System.Windows.Forms.Label
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents lblCLV As System.Windows.Forms.Label
    Friend WithEvents txtCLV As System.Windows.Forms.TextBox
    Friend WithEvents lblCUIT As System.Windows.Forms.Label
    Friend WithEvents txtCUIT As System.Windows.Forms.TextBox
    Friend WithEvents btnLogin As FontAwesome.Sharp.IconButton
    Friend WithEvents cboRol As System.Windows.Forms.ComboBox
    Friend WithEvents lblRol As System.Windows.Forms.Label
    Friend WithEvents btnGetToken As FontAwesome.Sharp.IconButton
    Friend WithEvents cboCuit As System.Windows.Forms.ComboBox
    Friend WithEvents lblCuit1 As System.Windows.Forms.Label
    Friend WithEvents lblToken As System.Windows.Forms.Label
    Friend WithEvents txtToken As System.Windows.Forms.TextBox
End Class
