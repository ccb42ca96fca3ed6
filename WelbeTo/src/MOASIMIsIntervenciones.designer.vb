<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MOASIMIsIntervenciones
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MOASIMIsIntervenciones))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnExport = New FontAwesome.Sharp.IconButton()
        Me.lblEstadoDescripcion = New System.Windows.Forms.Label()
        Me.lblEstado = New System.Windows.Forms.Label()
        Me.lblFechaOficializacion = New System.Windows.Forms.Label()
        Me.lblOficializacion = New System.Windows.Forms.Label()
        Me.lblDeclaration = New System.Windows.Forms.Label()
        Me.lblIddt = New System.Windows.Forms.Label()
        Me.lblImportador = New System.Windows.Forms.Label()
        Me.lblCuitImpo = New System.Windows.Forms.Label()
        Me.PanelTitle = New System.Windows.Forms.Panel()
        Me.lblFormTitle = New System.Windows.Forms.Label()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnSalir = New FontAwesome.Sharp.IconButton()
        Me.lvBloqueos = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lblCuitDesp = New System.Windows.Forms.Label()
        Me.lblDesp = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.PanelTitle.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnExport)
        Me.Panel1.Controls.Add(Me.lblEstadoDescripcion)
        Me.Panel1.Controls.Add(Me.lblEstado)
        Me.Panel1.Controls.Add(Me.lblFechaOficializacion)
        Me.Panel1.Controls.Add(Me.lblOficializacion)
        Me.Panel1.Controls.Add(Me.lblDeclaration)
        Me.Panel1.Controls.Add(Me.lblIddt)
        Me.Panel1.Controls.Add(Me.lblImportador)
        Me.Panel1.Controls.Add(Me.lblCuitImpo)
        Me.Panel1.Controls.Add(Me.PanelTitle)
        Me.Panel1.Controls.Add(Me.btnSalir)
        Me.Panel1.Controls.Add(Me.lvBloqueos)
        Me.Panel1.Controls.Add(Me.lblCuitDesp)
        Me.Panel1.Controls.Add(Me.lblDesp)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(800, 450)
        Me.Panel1.TabIndex = 1
        '
        'btnExport
        '
        Me.btnExport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExport.ForeColor = System.Drawing.Color.Black
        Me.btnExport.IconChar = CType(61891, FontAwesome.Sharp.IconChar)
        Me.btnExport.IconColor = System.Drawing.Color.Black
        Me.btnExport.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnExport.IconSize = 28
        Me.btnExport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExport.Location = New System.Drawing.Point(3, 95)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(47, 36)
        Me.btnExport.TabIndex = 14
        Me.btnExport.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnExport.UseVisualStyleBackColor = True
        '
        'lblEstadoDescripcion
        '
        Me.lblEstadoDescripcion.AutoSize = True
        Me.lblEstadoDescripcion.Location = New System.Drawing.Point(550, 68)
        Me.lblEstadoDescripcion.Name = "lblEstadoDescripcion"
        Me.lblEstadoDescripcion.Size = New System.Drawing.Size(23, 13)
        Me.lblEstadoDescripcion.TabIndex = 13
        Me.lblEstadoDescripcion.Text = "----"
        '
        'lblEstado
        '
        Me.lblEstado.AutoSize = True
        Me.lblEstado.Location = New System.Drawing.Point(501, 68)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(43, 13)
        Me.lblEstado.TabIndex = 12
        Me.lblEstado.Text = "Estado:"
        '
        'lblFechaOficializacion
        '
        Me.lblFechaOficializacion.AutoSize = True
        Me.lblFechaOficializacion.Location = New System.Drawing.Point(260, 68)
        Me.lblFechaOficializacion.Name = "lblFechaOficializacion"
        Me.lblFechaOficializacion.Size = New System.Drawing.Size(23, 13)
        Me.lblFechaOficializacion.TabIndex = 11
        Me.lblFechaOficializacion.Text = "----"
        '
        'lblOficializacion
        '
        Me.lblOficializacion.AutoSize = True
        Me.lblOficializacion.Location = New System.Drawing.Point(182, 68)
        Me.lblOficializacion.Name = "lblOficializacion"
        Me.lblOficializacion.Size = New System.Drawing.Size(72, 13)
        Me.lblOficializacion.TabIndex = 10
        Me.lblOficializacion.Text = "Oficialización:"
        '
        'lblDeclaration
        '
        Me.lblDeclaration.AutoSize = True
        Me.lblDeclaration.Location = New System.Drawing.Point(623, 41)
        Me.lblDeclaration.Name = "lblDeclaration"
        Me.lblDeclaration.Size = New System.Drawing.Size(135, 13)
        Me.lblDeclaration.TabIndex = 9
        Me.lblDeclaration.Text = "-------------------------------"
        '
        'lblIddt
        '
        Me.lblIddt.AutoSize = True
        Me.lblIddt.Location = New System.Drawing.Point(550, 41)
        Me.lblIddt.Name = "lblIddt"
        Me.lblIddt.Size = New System.Drawing.Size(67, 13)
        Me.lblIddt.TabIndex = 8
        Me.lblIddt.Text = "Declaración:"
        '
        'lblImportador
        '
        Me.lblImportador.AutoSize = True
        Me.lblImportador.Location = New System.Drawing.Point(399, 41)
        Me.lblImportador.Name = "lblImportador"
        Me.lblImportador.Size = New System.Drawing.Size(95, 13)
        Me.lblImportador.TabIndex = 7
        Me.lblImportador.Text = "xxxxxxxxxxxxxxxx"
        '
        'lblCuitImpo
        '
        Me.lblCuitImpo.AutoSize = True
        Me.lblCuitImpo.Location = New System.Drawing.Point(312, 41)
        Me.lblCuitImpo.Name = "lblCuitImpo"
        Me.lblCuitImpo.Size = New System.Drawing.Size(81, 13)
        Me.lblCuitImpo.TabIndex = 6
        Me.lblCuitImpo.Text = "Imp /Exportador:"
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
        Me.PanelTitle.Size = New System.Drawing.Size(798, 27)
        Me.PanelTitle.TabIndex = 1
        '
        'lblFormTitle
        '
        Me.lblFormTitle.AutoSize = True
        Me.lblFormTitle.ForeColor = System.Drawing.Color.White
        Me.lblFormTitle.Location = New System.Drawing.Point(8, 8)
        Me.lblFormTitle.Margin = New System.Windows.Forms.Padding(0)
        Me.lblFormTitle.Name = "lblFormTitle"
        Me.lblFormTitle.Size = New System.Drawing.Size(110, 13)
        Me.lblFormTitle.TabIndex = 2
        Me.lblFormTitle.Text = "SIMI - Intervenciones"
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.AutoSize = True
        Me.btnExit.FlatAppearance.BorderSize = 0
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExit.ForeColor = System.Drawing.Color.White
        Me.btnExit.Location = New System.Drawing.Point(774, 4)
        Me.btnExit.Margin = New System.Windows.Forms.Padding(0, 4, 0, 4)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(24, 23)
        Me.btnExit.TabIndex = 3
        Me.btnExit.Text = "х"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnSalir
        '
        Me.btnSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSalir.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalir.ForeColor = System.Drawing.Color.Black
        Me.btnSalir.IconChar = CType(62197, FontAwesome.Sharp.IconChar)
        Me.btnSalir.IconColor = System.Drawing.Color.Black
        Me.btnSalir.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnSalir.IconSize = 28
        Me.btnSalir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSalir.Location = New System.Drawing.Point(699, 401)
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Size = New System.Drawing.Size(89, 40)
        Me.btnSalir.TabIndex = 16
        Me.btnSalir.Text = "Salir"
        Me.btnSalir.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSalir.UseVisualStyleBackColor = True
        '
        'lvBloqueos
        '
        Me.lvBloqueos.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6})
        Me.lvBloqueos.FullRowSelect = True
        Me.lvBloqueos.HideSelection = False
        Me.lvBloqueos.Location = New System.Drawing.Point(3, 137)
        Me.lvBloqueos.MultiSelect = False
        Me.lvBloqueos.Name = "lvBloqueos"
        Me.lvBloqueos.Size = New System.Drawing.Size(792, 253)
        Me.lvBloqueos.TabIndex = 15
        Me.lvBloqueos.UseCompatibleStateImageBehavior = False
        Me.lvBloqueos.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Código"
        Me.ColumnHeader1.Width = 89
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Estado"
        Me.ColumnHeader2.Width = 129
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Alta"
        Me.ColumnHeader4.Width = 120
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Baja"
        Me.ColumnHeader5.Width = 114
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Observaciones"
        Me.ColumnHeader6.Width = 264
        '
        'lblCuitDesp
        '
        Me.lblCuitDesp.AutoSize = True
        Me.lblCuitDesp.Location = New System.Drawing.Point(159, 41)
        Me.lblCuitDesp.Name = "lblCuitDesp"
        Me.lblCuitDesp.Size = New System.Drawing.Size(95, 13)
        Me.lblCuitDesp.TabIndex = 5
        Me.lblCuitDesp.Text = "xxxxxxxxxxxxxxxx"
        '
        'lblDesp
        '
        Me.lblDesp.AutoSize = True
        Me.lblDesp.Location = New System.Drawing.Point(58, 41)
        Me.lblDesp.Name = "lblDesp"
        Me.lblDesp.Size = New System.Drawing.Size(95, 13)
        Me.lblDesp.TabIndex = 4
        Me.lblDesp.Text = "Despachante: "
        '
        'MOASIMIsIntervenciones
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "MOASIMIsIntervenciones"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MOASIMIsIntervenciones"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PanelTitle.ResumeLayout(False)
        Me.PanelTitle.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As Panel
    Friend WithEvents lblEstadoDescripcion As Label
    Friend WithEvents lblEstado As Label
    Friend WithEvents lblFechaOficializacion As Label
    Friend WithEvents lblOficializacion As Label
    Friend WithEvents lblDeclaration As Label
    Friend WithEvents lblIddt As Label
    Friend WithEvents lblImportador As Label
    Friend WithEvents lblCuitImpo As Label
    Friend WithEvents PanelTitle As Panel
    Friend WithEvents lblFormTitle As Label
    Friend WithEvents btnExit As Button
    Friend WithEvents btnSalir As FontAwesome.Sharp.IconButton
    Friend WithEvents lvBloqueos As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents lblCuitDesp As Label
    Friend WithEvents lblDesp As Label
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents btnExport As FontAwesome.Sharp.IconButton
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents ColumnHeader6 As ColumnHeader
End Class
