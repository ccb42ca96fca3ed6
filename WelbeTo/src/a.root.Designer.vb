<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConsDeclarations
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

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ConsDeclarations))
        Me.ValidationManager1 = New WelbeTo.ValidationManager(Me.components)
        Me.TextboxValidator1 = New WelbeTo.TextboxValidator(Me.components)
        Me.txtImpoCuit = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnSeleccionar = New FontAwesome.Sharp.IconButton()
        Me.PanelTitle = New System.Windows.Forms.Panel()
        Me.lblFormTitle = New System.Windows.Forms.Label()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnSalir = New FontAwesome.Sharp.IconButton()
        Me.btnConsultar = New FontAwesome.Sharp.IconButton()
        Me.lvDec = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader()
        Me.lblImpo = New System.Windows.Forms.Label()
        Me.dtpFHasta = New System.Windows.Forms.DateTimePicker()
        Me.lblFHasta = New System.Windows.Forms.Label()
        Me.lblCuitDesp = New System.Windows.Forms.Label()
        Me.lblDesp = New System.Windows.Forms.Label()
        Me.dtpFDesde = New System.Windows.Forms.DateTimePicker()
        Me.lblFDesde = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.PanelTitle.SuspendLayout()
        Me.SuspendLayout()
        '
        'ValidationManager1
        '
        Me.ValidationManager1.CustomValidationHolder = Nothing
        Me.ValidationManager1.CustomValidator = Nothing
        Me.ValidationManager1.RequiredValidator = Nothing
        Me.ValidationManager1.TextboxValidator = Me.TextboxValidator1
        '
        'TextboxValidator1
        '
        Me.TextboxValidator1.BlinkRate = 250
        Me.TextboxValidator1.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.TextboxValidator1.CustomValidationHolder = Nothing
        Me.TextboxValidator1.InvalidBackColor = System.Drawing.Color.Empty
        Me.TextboxValidator1.TooltipProvider = Nothing
        '
        'txtImpoCuit
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtImpoCuit, True)
        Me.TextboxValidator1.SetDataType(Me.txtImpoCuit, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtImpoCuit, "Cuit Importador")
        Me.txtImpoCuit.Location = New System.Drawing.Point(111, 109)
        Me.TextboxValidator1.SetMaxValue(Me.txtImpoCuit, "")
        Me.TextboxValidator1.SetMinValue(Me.txtImpoCuit, "")
        Me.txtImpoCuit.Name = "txtImpoCuit"
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtImpoCuit, "Formato inválido")
        Me.TextboxValidator1.SetRegularExpression(Me.txtImpoCuit, "^[0-9]{11}$")
        Me.TextboxValidator1.SetRequired(Me.txtImpoCuit, False)
        Me.txtImpoCuit.Size = New System.Drawing.Size(103, 20)
        Me.txtImpoCuit.TabIndex = 11
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnSeleccionar)
        Me.Panel1.Controls.Add(Me.PanelTitle)
        Me.Panel1.Controls.Add(Me.btnSalir)
        Me.Panel1.Controls.Add(Me.btnConsultar)
        Me.Panel1.Controls.Add(Me.lvDec)
        Me.Panel1.Controls.Add(Me.txtImpoCuit)
        Me.Panel1.Controls.Add(Me.lblImpo)
        Me.Panel1.Controls.Add(Me.dtpFHasta)
        Me.Panel1.Controls.Add(Me.lblFHasta)
        Me.Panel1.Controls.Add(Me.lblCuitDesp)
        Me.Panel1.Controls.Add(Me.lblDesp)
        Me.Panel1.Controls.Add(Me.dtpFDesde)
        Me.Panel1.Controls.Add(Me.lblFDesde)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(864, 444)
        Me.Panel1.TabIndex = 0
        '
        'btnSeleccionar
        '
        Me.btnSeleccionar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSeleccionar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSeleccionar.ForeColor = System.Drawing.Color.Black
        Me.btnSeleccionar.IconChar = FontAwesome.Sharp.IconChar.PlusCircle
        Me.btnSeleccionar.IconColor = System.Drawing.Color.Black
        Me.btnSeleccionar.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnSeleccionar.IconSize = 28
        Me.btnSeleccionar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSeleccionar.Location = New System.Drawing.Point(550, 395)
        Me.btnSeleccionar.Name = "btnSeleccionar"
        Me.btnSeleccionar.Size = New System.Drawing.Size(103, 40)
        Me.btnSeleccionar.TabIndex = 13
        Me.btnSeleccionar.Text = "Seleccionar"
        Me.btnSeleccionar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSeleccionar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSeleccionar.UseVisualStyleBackColor = True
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
        Me.PanelTitle.Size = New System.Drawing.Size(862, 27)
        Me.PanelTitle.TabIndex = 1
        '
        'lblFormTitle
        '
        Me.lblFormTitle.ForeColor = System.Drawing.Color.White
        Me.lblFormTitle.Location = New System.Drawing.Point(8, 8)
        Me.lblFormTitle.Margin = New System.Windows.Forms.Padding(0)
        Me.lblFormTitle.Name = "lblFormTitle"
        Me.lblFormTitle.Size = New System.Drawing.Size(148, 13)
        Me.lblFormTitle.TabIndex = 2
        Me.lblFormTitle.Text = "Consultar Declaraciones"
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.FlatAppearance.BorderSize = 0
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExit.ForeColor = System.Drawing.Color.White
        Me.btnExit.Location = New System.Drawing.Point(838, 4)
        Me.btnExit.Margin = New System.Windows.Forms.Padding(0, 4, 0, 4)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(24, 23)
        Me.btnExit.TabIndex = 3
        Me.btnExit.Text = "X"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnSalir
        '
        Me.btnSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSalir.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalir.ForeColor = System.Drawing.Color.Black
        Me.btnSalir.IconChar = FontAwesome.Sharp.IconChar.SignOutAlt
        Me.btnSalir.IconColor = System.Drawing.Color.Black
        Me.btnSalir.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnSalir.IconSize = 28
        Me.btnSalir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSalir.Location = New System.Drawing.Point(763, 395)
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Size = New System.Drawing.Size(89, 40)
        Me.btnSalir.TabIndex = 15
        Me.btnSalir.Text = "Cerrar"
        Me.btnSalir.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSalir.UseVisualStyleBackColor = True
        '
        'btnConsultar
        '
        Me.btnConsultar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnConsultar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConsultar.ForeColor = System.Drawing.Color.Black
        Me.btnConsultar.IconChar = FontAwesome.Sharp.IconChar.Eye
        Me.btnConsultar.IconColor = System.Drawing.Color.Black
        Me.btnConsultar.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnConsultar.IconSize = 28
        Me.btnConsultar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnConsultar.Location = New System.Drawing.Point(659, 395)
        Me.btnConsultar.Name = "btnConsultar"
        Me.btnConsultar.Size = New System.Drawing.Size(99, 40)
        Me.btnConsultar.TabIndex = 14
        Me.btnConsultar.Text = "Consultar"
        Me.btnConsultar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnConsultar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnConsultar.UseVisualStyleBackColor = True
        '
        'lvDec
        '
        Me.lvDec.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9})
        Me.lvDec.FullRowSelect = True
        Me.lvDec.HideSelection = False
        Me.lvDec.Location = New System.Drawing.Point(12, 133)
        Me.lvDec.MultiSelect = False
        Me.lvDec.Name = "lvDec"
        Me.lvDec.Size = New System.Drawing.Size(840, 257)
        Me.lvDec.TabIndex = 12
        Me.lvDec.UseCompatibleStateImageBehavior = False
        Me.lvDec.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Número"
        Me.ColumnHeader1.Width = 107
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Importador"
        Me.ColumnHeader2.Width = 182
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Fecha Oficialización"
        Me.ColumnHeader3.Width = 120
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Estado"
        Me.ColumnHeader4.Width = 62
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Canal"
        Me.ColumnHeader5.Width = 54
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Total a Pagar"
        Me.ColumnHeader6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader6.Width = 95
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Total Garantizar"
        Me.ColumnHeader7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader7.Width = 106
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Fecha Vto. Garantía"
        Me.ColumnHeader8.Width = 113
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Nro. Identificador"
        Me.ColumnHeader9.Width = 123
        '
        'lblImpo
        '
        Me.lblImpo.Location = New System.Drawing.Point(9, 112)
        Me.lblImpo.Name = "lblImpo"
        Me.lblImpo.Size = New System.Drawing.Size(60, 13)
        Me.lblImpo.TabIndex = 10
        Me.lblImpo.Text = "Importador"
        '
        'dtpFHasta
        '
        Me.dtpFHasta.CustomFormat = "dd/MM/yyyy"
        Me.dtpFHasta.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFHasta.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.dtpFHasta.Location = New System.Drawing.Point(339, 75)
        Me.dtpFHasta.MaxDate = New Date(3000, 12, 31, 0, 0, 0, 0)
        Me.dtpFHasta.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtpFHasta.Name = "dtpFHasta"
        Me.dtpFHasta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dtpFHasta.Size = New System.Drawing.Size(103, 20)
        Me.dtpFHasta.TabIndex = 9
        Me.dtpFHasta.Value = New Date(2020, 3, 30, 0, 0, 0, 0)
        '
        'lblFHasta
        '
        Me.lblFHasta.Location = New System.Drawing.Point(250, 80)
        Me.lblFHasta.Name = "lblFHasta"
        Me.lblFHasta.Size = New System.Drawing.Size(71, 13)
        Me.lblFHasta.TabIndex = 8
        Me.lblFHasta.Text = "Fecha Hasta"
        '
        'lblCuitDesp
        '
        Me.lblCuitDesp.AutoSize = True
        Me.lblCuitDesp.Location = New System.Drawing.Point(149, 41)
        Me.lblCuitDesp.Name = "lblCuitDesp"
        Me.lblCuitDesp.Size = New System.Drawing.Size(23, 13)
        Me.lblCuitDesp.TabIndex = 5
        Me.lblCuitDesp.Text = "cuit"
        Me.lblCuitDesp.Visible = False
        '
        'lblDesp
        '
        Me.lblDesp.Location = New System.Drawing.Point(9, 41)
        Me.lblDesp.Name = "lblDesp"
        Me.lblDesp.Size = New System.Drawing.Size(95, 13)
        Me.lblDesp.TabIndex = 4
        Me.lblDesp.Text = "Despachante cuit:"
        '
        'dtpFDesde
        '
        Me.dtpFDesde.CustomFormat = "dd/MM/yyyy"
        Me.dtpFDesde.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFDesde.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.dtpFDesde.Location = New System.Drawing.Point(111, 75)
        Me.dtpFDesde.MaxDate = New Date(3000, 12, 31, 0, 0, 0, 0)
        Me.dtpFDesde.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtpFDesde.Name = "dtpFDesde"
        Me.dtpFDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dtpFDesde.Size = New System.Drawing.Size(103, 20)
        Me.dtpFDesde.TabIndex = 7
        Me.dtpFDesde.Value = New Date(2020, 3, 30, 0, 0, 0, 0)
        '
        'lblFDesde
        '
        Me.lblFDesde.Location = New System.Drawing.Point(10, 80)
        Me.lblFDesde.Name = "lblFDesde"
        Me.lblFDesde.Size = New System.Drawing.Size(74, 13)
        Me.lblFDesde.TabIndex = 6
        Me.lblFDesde.Text = "Fecha Desde"
        '
        'ConsDeclarations
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(864, 444)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ConsDeclarations"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Consultar Declaraciones"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PanelTitle.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TextboxValidator1 As WelbeTo.TextboxValidator
    Friend WithEvents ValidationManager1 As WelbeTo.ValidationManager
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnSalir As FontAwesome.Sharp.IconButton
    Friend WithEvents btnConsultar As FontAwesome.Sharp.IconButton
    Friend WithEvents lvDec As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtImpoCuit As System.Windows.Forms.TextBox
    Friend WithEvents lblImpo As System.Windows.Forms.Label
    Friend WithEvents dtpFHasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblFHasta As System.Windows.Forms.Label
    Friend WithEvents lblCuitDesp As System.Windows.Forms.Label
    Friend WithEvents lblDesp As System.Windows.Forms.Label
    Friend WithEvents dtpFDesde As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblFDesde As System.Windows.Forms.Label
    Friend WithEvents PanelTitle As Windows.Forms.Panel
    Friend WithEvents lblFormTitle As Windows.Forms.Label
    Friend WithEvents btnExit As Windows.Forms.Button
    Friend WithEvents btnSeleccionar As FontAwesome.Sharp.IconButton
End Class
