<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Importadores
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Importadores))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblTit = New System.Windows.Forms.Label()
        Me.lblCuitDesp = New System.Windows.Forms.Label()
        Me.lblDesp = New System.Windows.Forms.Label()
        Me.grbConsulta = New System.Windows.Forms.GroupBox()
        Me.btnExport = New FontAwesome.Sharp.IconButton()
        Me.lblFilter = New System.Windows.Forms.Label()
        Me.txtFilter = New System.Windows.Forms.TextBox()
        Me.btnStop = New FontAwesome.Sharp.IconButton()
        Me.lvIMPO = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.grpImpo = New System.Windows.Forms.GroupBox()
        Me.txtImpo = New System.Windows.Forms.TextBox()
        Me.lblIMPO = New System.Windows.Forms.Label()
        Me.btnAceptar = New FontAwesome.Sharp.IconButton()
        Me.ValidationManager1 = New WelbeTo.ValidationManager(Me.components)
        Me.TextboxValidator1 = New WelbeTo.TextboxValidator(Me.components)
        Me.Panel1.SuspendLayout()
        Me.grbConsulta.SuspendLayout()
        Me.grpImpo.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblTit)
        Me.Panel1.Controls.Add(Me.lblCuitDesp)
        Me.Panel1.Controls.Add(Me.lblDesp)
        Me.Panel1.Controls.Add(Me.grbConsulta)
        Me.Panel1.Controls.Add(Me.grpImpo)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(733, 573)
        Me.Panel1.TabIndex = 0
        '
        'lblTit
        '
        Me.lblTit.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblTit.AutoSize = True
        Me.lblTit.ForeColor = System.Drawing.Color.Black
        Me.lblTit.Location = New System.Drawing.Point(9, 13)
        Me.lblTit.Name = "lblTit"
        Me.lblTit.Size = New System.Drawing.Size(511, 13)
        Me.lblTit.TabIndex = 1
        Me.lblTit.Text = "LISTADO DE RAZONES SOCIALES/NOMBRES COMPLETOS ASOCIADOS A IMPORTACION / EXPORTACI" &
    "ON"
        '
        'lblCuitDesp
        '
        Me.lblCuitDesp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblCuitDesp.AutoSize = True
        Me.lblCuitDesp.ForeColor = System.Drawing.Color.Black
        Me.lblCuitDesp.Location = New System.Drawing.Point(626, 37)
        Me.lblCuitDesp.Name = "lblCuitDesp"
        Me.lblCuitDesp.Size = New System.Drawing.Size(95, 13)
        Me.lblCuitDesp.TabIndex = 3
        Me.lblCuitDesp.Text = "99-99999999-9"
        Me.lblCuitDesp.Visible = False
        '
        'lblDesp
        '
        Me.lblDesp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblDesp.AutoSize = True
        Me.lblDesp.ForeColor = System.Drawing.Color.Black
        Me.lblDesp.Location = New System.Drawing.Point(526, 37)
        Me.lblDesp.Name = "lblDesp"
        Me.lblDesp.Size = New System.Drawing.Size(95, 13)
        Me.lblDesp.TabIndex = 2
        Me.lblDesp.Text = "Despachante : "
        '
        'grbConsulta
        '
        Me.grbConsulta.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.grbConsulta.Controls.Add(Me.btnExport)
        Me.grbConsulta.Controls.Add(Me.lblFilter)
        Me.grbConsulta.Controls.Add(Me.txtFilter)
        Me.grbConsulta.Controls.Add(Me.btnStop)
        Me.grbConsulta.Controls.Add(Me.lvIMPO)
        Me.grbConsulta.Location = New System.Drawing.Point(12, 154)
        Me.grbConsulta.Name = "grbConsulta"
        Me.grbConsulta.Size = New System.Drawing.Size(709, 398)
        Me.grbConsulta.TabIndex = 8
        Me.grbConsulta.TabStop = False
        Me.grbConsulta.Text = "Importacion / Exportacion Historico"
        '
        'btnExport
        '
        Me.btnExport.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnExport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExport.ForeColor = System.Drawing.Color.Black
        Me.btnExport.IconChar = FontAwesome.Sharp.IconChar.FileExcel
        Me.btnExport.IconColor = System.Drawing.Color.Black
        Me.btnExport.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnExport.IconSize = 28
        Me.btnExport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExport.Location = New System.Drawing.Point(18, 19)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(47, 36)
        Me.btnExport.TabIndex = 9
        Me.btnExport.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnExport.UseVisualStyleBackColor = True
        '
        'lblFilter
        '
        Me.lblFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFilter.AutoSize = True
        Me.lblFilter.ForeColor = System.Drawing.Color.Black
        Me.lblFilter.Location = New System.Drawing.Point(488, 30)
        Me.lblFilter.Name = "lblFilter"
        Me.lblFilter.Size = New System.Drawing.Size(35, 13)
        Me.lblFilter.TabIndex = 10
        Me.lblFilter.Text = "Filtro"
        '
        'txtFilter
        '
        Me.txtFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFilter.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtFilter, True)
        Me.TextboxValidator1.SetDataType(Me.txtFilter, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtFilter, "")
        Me.txtFilter.ForeColor = System.Drawing.Color.Black
        Me.txtFilter.Location = New System.Drawing.Point(547, 28)
        Me.txtFilter.MaxLength = 30
        Me.TextboxValidator1.SetMaxValue(Me.txtFilter, "")
        Me.TextboxValidator1.SetMinValue(Me.txtFilter, "")
        Me.txtFilter.Name = "txtFilter"
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtFilter, "")
        Me.TextboxValidator1.SetRegularExpression(Me.txtFilter, "")
        Me.TextboxValidator1.SetRequired(Me.txtFilter, False)
        Me.txtFilter.Size = New System.Drawing.Size(143, 20)
        Me.txtFilter.TabIndex = 11
        '
        'btnStop
        '
        Me.btnStop.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnStop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStop.ForeColor = System.Drawing.Color.Black
        Me.btnStop.IconChar = FontAwesome.Sharp.IconChar.TimesCircle
        Me.btnStop.IconColor = System.Drawing.Color.Black
        Me.btnStop.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnStop.IconSize = 28
        Me.btnStop.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStop.Location = New System.Drawing.Point(553, 352)
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Size = New System.Drawing.Size(137, 40)
        Me.btnStop.TabIndex = 13
        Me.btnStop.Text = "Dejar de importar"
        Me.btnStop.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStop.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnStop.UseVisualStyleBackColor = True
        '
        'lvIMPO
        '
        Me.lvIMPO.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvIMPO.CheckBoxes = True
        Me.lvIMPO.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader6, Me.ColumnHeader2, Me.ColumnHeader4, Me.ColumnHeader3, Me.ColumnHeader5})
        Me.lvIMPO.FullRowSelect = True
        Me.lvIMPO.HideSelection = False
        Me.lvIMPO.Location = New System.Drawing.Point(18, 61)
        Me.lvIMPO.MultiSelect = False
        Me.lvIMPO.Name = "lvIMPO"
        Me.lvIMPO.Size = New System.Drawing.Size(672, 285)
        Me.lvIMPO.TabIndex = 12
        Me.lvIMPO.UseCompatibleStateImageBehavior = False
        Me.lvIMPO.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "CUIT"
        Me.ColumnHeader1.Width = 122
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Razon Social"
        Me.ColumnHeader6.Width = 318
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "IVA ad. Reducc."
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader2.Width = 111
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Ganancias ad. Reducc."
        Me.ColumnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader4.Width = 106
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Fecha Actualización IVA"
        Me.ColumnHeader3.Width = 154
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Fecha Actualización Ganancias"
        Me.ColumnHeader5.Width = 154
        '
        'grpImpo
        '
        Me.grpImpo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.grpImpo.AutoSize = True
        Me.grpImpo.Controls.Add(Me.txtImpo)
        Me.grpImpo.Controls.Add(Me.lblIMPO)
        Me.grpImpo.Controls.Add(Me.btnAceptar)
        Me.grpImpo.ForeColor = System.Drawing.Color.Black
        Me.grpImpo.Location = New System.Drawing.Point(12, 58)
        Me.grpImpo.Name = "grpImpo"
        Me.grpImpo.Size = New System.Drawing.Size(709, 82)
        Me.grpImpo.TabIndex = 4
        Me.grpImpo.TabStop = False
        Me.grpImpo.Text = "Registrar nuevo(s) Importador(es)"
        '
        'txtImpo
        '
        Me.txtImpo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtImpo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtImpo, True)
        Me.TextboxValidator1.SetDataType(Me.txtImpo, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtImpo, "CUIT Nro.")
        Me.txtImpo.Location = New System.Drawing.Point(231, 34)
        Me.txtImpo.MaxLength = 11
        Me.TextboxValidator1.SetMaxValue(Me.txtImpo, "")
        Me.TextboxValidator1.SetMinValue(Me.txtImpo, "")
        Me.txtImpo.Name = "txtImpo"
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtImpo, "")
        Me.TextboxValidator1.SetRegularExpression(Me.txtImpo, WelbeTo.Constantes.ValidationRules.OnlyNumbers)
        Me.TextboxValidator1.SetRequired(Me.txtImpo, True)
        Me.txtImpo.Size = New System.Drawing.Size(215, 20)
        Me.txtImpo.TabIndex = 6
        '
        'lblIMPO
        '
        Me.lblIMPO.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblIMPO.AutoSize = True
        Me.lblIMPO.Location = New System.Drawing.Point(91, 37)
        Me.lblIMPO.Name = "lblIMPO"
        Me.lblIMPO.Size = New System.Drawing.Size(81, 13)
        Me.lblIMPO.TabIndex = 5
        Me.lblIMPO.Text = "CUIT Impo/Expo"
        '
        'btnAceptar
        '
        Me.btnAceptar.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnAceptar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAceptar.ForeColor = System.Drawing.Color.Black
        Me.btnAceptar.IconChar = FontAwesome.Sharp.IconChar.Check
        Me.btnAceptar.IconColor = System.Drawing.Color.Black
        Me.btnAceptar.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnAceptar.IconSize = 28
        Me.btnAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAceptar.Location = New System.Drawing.Point(503, 23)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(137, 40)
        Me.btnAceptar.TabIndex = 7
        Me.btnAceptar.Text = "Registrar"
        Me.btnAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAceptar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAceptar.UseVisualStyleBackColor = True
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
        'Importadores
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(733, 573)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Importadores"
        Me.ShowInTaskbar = False
        Me.Text = "Consulta de Importadores/Exportadores"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.grbConsulta.ResumeLayout(False)
        Me.grbConsulta.PerformLayout()
        Me.grpImpo.ResumeLayout(False)
        Me.grpImpo.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TextboxValidator1 As TextboxValidator
    Friend WithEvents ValidationManager1 As ValidationManager
    Friend WithEvents Panel1 As Panel
    Friend WithEvents lblTit As Label
    Friend WithEvents lblCuitDesp As Label
    Friend WithEvents lblDesp As Label
    Friend WithEvents grbConsulta As GroupBox
    Friend WithEvents btnStop As FontAwesome.Sharp.IconButton
    Friend WithEvents lvIMPO As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents grpImpo As GroupBox
    Friend WithEvents txtImpo As TextBox
    Friend WithEvents lblIMPO As Label
    Friend WithEvents btnAceptar As FontAwesome.Sharp.IconButton
    Friend WithEvents lblFilter As Label
    Friend WithEvents txtFilter As TextBox
    Friend WithEvents btnExport As FontAwesome.Sharp.IconButton
    Friend WithEvents ColumnHeader6 As ColumnHeader
End Class
