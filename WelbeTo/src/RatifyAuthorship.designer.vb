<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RatifyAuthorship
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RatifyAuthorship))
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.tpRegistrarDeclaracion = New System.Windows.Forms.TabPage()
        Me.btnDeleteDeclaration = New FontAwesome.Sharp.IconButton()
        Me.grpDec = New System.Windows.Forms.GroupBox()
        Me.cboAduana = New System.Windows.Forms.ComboBox()
        Me.lblAdu = New System.Windows.Forms.Label()
        Me.txtIDDT = New System.Windows.Forms.TextBox()
        Me.btnIDDT = New System.Windows.Forms.Button()
        Me.lblIdent = New System.Windows.Forms.Label()
        Me.lvDeclarationToRegister = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btnSave = New FontAwesome.Sharp.IconButton()
        Me.tpConsultarAutoria = New System.Windows.Forms.TabPage()
        Me.btnExport = New FontAwesome.Sharp.IconButton()
        Me.lblFilter = New System.Windows.Forms.Label()
        Me.txtFilter = New System.Windows.Forms.TextBox()
        Me.btnRefresh = New FontAwesome.Sharp.IconButton()
        Me.btnShowStatus = New FontAwesome.Sharp.IconButton()
        Me.btnSendAfip = New FontAwesome.Sharp.IconButton()
        Me.btnStop = New FontAwesome.Sharp.IconButton()
        Me.lvAutoria = New System.Windows.Forms.ListView()
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ValidationManager1 = New ValidationManager(Me.components)
        Me.RequiredValidator1 = New RequiredValidator(Me.components)
        Me.TextboxValidator1 = New TextboxValidator(Me.components)
        Me.TabControl.SuspendLayout()
        Me.tpRegistrarDeclaracion.SuspendLayout()
        Me.grpDec.SuspendLayout()
        Me.tpConsultarAutoria.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.tpRegistrarDeclaracion)
        Me.TabControl.Controls.Add(Me.tpConsultarAutoria)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.Location = New System.Drawing.Point(0, 0)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(733, 573)
        Me.TabControl.TabIndex = 0
        '
        'tpRegistrarDeclaracion
        '
        Me.tpRegistrarDeclaracion.BackColor = System.Drawing.Color.White
        Me.tpRegistrarDeclaracion.Controls.Add(Me.btnDeleteDeclaration)
        Me.tpRegistrarDeclaracion.Controls.Add(Me.grpDec)
        Me.tpRegistrarDeclaracion.Controls.Add(Me.lvDeclarationToRegister)
        Me.tpRegistrarDeclaracion.Controls.Add(Me.btnSave)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.tpRegistrarDeclaracion, True)
        Me.RequiredValidator1.SetDisplayName(Me.tpRegistrarDeclaracion, "")
        Me.tpRegistrarDeclaracion.Location = New System.Drawing.Point(4, 22)
        Me.tpRegistrarDeclaracion.Name = "tpRegistrarDeclaracion"
        Me.tpRegistrarDeclaracion.Padding = New System.Windows.Forms.Padding(3)
        Me.RequiredValidator1.SetRequired(Me.tpRegistrarDeclaracion, False)
        Me.tpRegistrarDeclaracion.Size = New System.Drawing.Size(725, 547)
        Me.tpRegistrarDeclaracion.TabIndex = 1
        Me.tpRegistrarDeclaracion.Text = "Registrar Declaración para Ratificar Autoria"
        '
        'btnDeleteDeclaration
        '
        Me.btnDeleteDeclaration.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteDeclaration.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteDeclaration.ForeColor = System.Drawing.Color.Black
        Me.btnDeleteDeclaration.IconChar = FontAwesome.Sharp.IconChar.MinusCircle
        Me.btnDeleteDeclaration.IconColor = System.Drawing.Color.Black
        Me.btnDeleteDeclaration.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnDeleteDeclaration.IconSize = 28
        Me.btnDeleteDeclaration.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDeleteDeclaration.Location = New System.Drawing.Point(531, 499)
        Me.btnDeleteDeclaration.Name = "btnDeleteDeclaration"
        Me.btnDeleteDeclaration.Size = New System.Drawing.Size(95, 40)
        Me.btnDeleteDeclaration.TabIndex = 8
        Me.btnDeleteDeclaration.Text = "Eliminar"
        Me.btnDeleteDeclaration.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDeleteDeclaration.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDeleteDeclaration.UseVisualStyleBackColor = True
        '
        'grpDec
        '
        Me.grpDec.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.grpDec.AutoSize = True
        Me.grpDec.Controls.Add(Me.cboAduana)
        Me.grpDec.Controls.Add(Me.lblAdu)
        Me.grpDec.Controls.Add(Me.txtIDDT)
        Me.grpDec.Controls.Add(Me.btnIDDT)
        Me.grpDec.Controls.Add(Me.lblIdent)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.grpDec, True)
        Me.RequiredValidator1.SetDisplayName(Me.grpDec, "")
        Me.grpDec.ForeColor = System.Drawing.Color.Black
        Me.grpDec.Location = New System.Drawing.Point(144, 6)
        Me.grpDec.Name = "grpDec"
        Me.RequiredValidator1.SetRequired(Me.grpDec, False)
        Me.grpDec.Size = New System.Drawing.Size(407, 91)
        Me.grpDec.TabIndex = 1
        Me.grpDec.TabStop = False
        Me.grpDec.Text = "Declarations"
        '
        'cboAduana
        '
        Me.cboAduana.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cboAduana.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboAduana.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.cboAduana, True)
        Me.RequiredValidator1.SetDisplayName(Me.cboAduana, "Aduana")
        Me.cboAduana.Enabled = False
        Me.cboAduana.FormattingEnabled = True
        Me.cboAduana.Location = New System.Drawing.Point(137, 22)
        Me.cboAduana.MaxDropDownItems = 20
        Me.cboAduana.Name = "cboAduana"
        Me.RequiredValidator1.SetRequired(Me.cboAduana, True)
        Me.cboAduana.Size = New System.Drawing.Size(215, 21)
        Me.cboAduana.TabIndex = 3
        '
        'lblAdu
        '
        Me.lblAdu.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblAdu.AutoSize = True
        Me.lblAdu.ForeColor = System.Drawing.Color.Black
        Me.lblAdu.Location = New System.Drawing.Point(49, 25)
        Me.lblAdu.Name = "lblAdu"
        Me.lblAdu.Size = New System.Drawing.Size(47, 13)
        Me.lblAdu.TabIndex = 2
        Me.lblAdu.Text = "Aduana"
        '
        'txtIDDT
        '
        Me.txtIDDT.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtIDDT, True)
        Me.TextboxValidator1.SetDataType(Me.txtIDDT, DataTypeConstants.String)
        Me.TextboxValidator1.SetDisplayName(Me.txtIDDT, "Declarations")
        Me.txtIDDT.Location = New System.Drawing.Point(137, 50)
        Me.txtIDDT.MaxLength = 16
        Me.TextboxValidator1.SetMaxValue(Me.txtIDDT, "")
        Me.TextboxValidator1.SetMinValue(Me.txtIDDT, "")
        Me.txtIDDT.Name = "txtIDDT"
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtIDDT, "")
        Me.TextboxValidator1.SetRegularExpression(Me.txtIDDT, Diccionario.REGEX_DT)
        Me.TextboxValidator1.SetRequired(Me.txtIDDT, False)
        Me.txtIDDT.Size = New System.Drawing.Size(183, 20)
        Me.txtIDDT.TabIndex = 5
        '
        'btnIDDT
        '
        Me.btnIDDT.Font = New System.Drawing.Font(Diccionario.BoldFontName, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnIDDT.Location = New System.Drawing.Point(326, 49)
        Me.btnIDDT.Name = "btnIDDT"
        Me.btnIDDT.Size = New System.Drawing.Size(26, 23)
        Me.btnIDDT.TabIndex = 6
        Me.btnIDDT.Text = "..."
        Me.btnIDDT.UseVisualStyleBackColor = True
        '
        'lblIdent
        '
        Me.lblIdent.AutoSize = True
        Me.lblIdent.Location = New System.Drawing.Point(49, 53)
        Me.lblIdent.Name = "lblIdent"
        Me.lblIdent.Size = New System.Drawing.Size(68, 13)
        Me.lblIdent.TabIndex = 4
        Me.lblIdent.Text = "Identificación"
        '
        'lvDeclarationToRegister
        '
        Me.lvDeclarationToRegister.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvDeclarationToRegister.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10})
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.lvDeclarationToRegister, True)
        Me.RequiredValidator1.SetDisplayName(Me.lvDeclarationToRegister, "")
        Me.lvDeclarationToRegister.FullRowSelect = True
        Me.lvDeclarationToRegister.HideSelection = False
        Me.lvDeclarationToRegister.Location = New System.Drawing.Point(3, 123)
        Me.lvDeclarationToRegister.MultiSelect = False
        Me.lvDeclarationToRegister.Name = "lvDeclarationToRegister"
        Me.RequiredValidator1.SetRequired(Me.lvDeclarationToRegister, False)
        Me.lvDeclarationToRegister.Size = New System.Drawing.Size(719, 370)
        Me.lvDeclarationToRegister.TabIndex = 7
        Me.lvDeclarationToRegister.UseCompatibleStateImageBehavior = False
        Me.lvDeclarationToRegister.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Identificación"
        Me.ColumnHeader1.Width = 155
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "CUIT"
        Me.ColumnHeader8.Width = 240
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Fecha de Oficialización"
        Me.ColumnHeader9.Width = 137
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Estado"
        Me.ColumnHeader10.Width = 117
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.ForeColor = System.Drawing.Color.Black
        Me.btnSave.IconChar = FontAwesome.Sharp.IconChar.Save
        Me.btnSave.IconColor = System.Drawing.Color.Black
        Me.btnSave.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnSave.IconSize = 28
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.Location = New System.Drawing.Point(632, 499)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(90, 40)
        Me.btnSave.TabIndex = 9
        Me.btnSave.Text = "Guardar"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'tpConsultarAutoria
        '
        Me.tpConsultarAutoria.BackColor = System.Drawing.Color.White
        Me.tpConsultarAutoria.Controls.Add(Me.btnExport)
        Me.tpConsultarAutoria.Controls.Add(Me.lblFilter)
        Me.tpConsultarAutoria.Controls.Add(Me.txtFilter)
        Me.tpConsultarAutoria.Controls.Add(Me.btnRefresh)
        Me.tpConsultarAutoria.Controls.Add(Me.btnShowStatus)
        Me.tpConsultarAutoria.Controls.Add(Me.btnSendAfip)
        Me.tpConsultarAutoria.Controls.Add(Me.btnStop)
        Me.tpConsultarAutoria.Controls.Add(Me.lvAutoria)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.tpConsultarAutoria, True)
        Me.RequiredValidator1.SetDisplayName(Me.tpConsultarAutoria, "")
        Me.tpConsultarAutoria.Location = New System.Drawing.Point(4, 22)
        Me.tpConsultarAutoria.Name = "tpConsultarAutoria"
        Me.tpConsultarAutoria.Padding = New System.Windows.Forms.Padding(3)
        Me.RequiredValidator1.SetRequired(Me.tpConsultarAutoria, False)
        Me.tpConsultarAutoria.Size = New System.Drawing.Size(725, 547)
        Me.tpConsultarAutoria.TabIndex = 0
        Me.tpConsultarAutoria.Text = "Consultar Declaraciones para Ratificar Autoria"
        '
        'btnExport
        '
        Me.btnExport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExport.ForeColor = System.Drawing.Color.Black
        Me.btnExport.IconChar = FontAwesome.Sharp.IconChar.FileExcel
        Me.btnExport.IconColor = System.Drawing.Color.Black
        Me.btnExport.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnExport.IconSize = 28
        Me.btnExport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExport.Location = New System.Drawing.Point(3, 8)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(47, 36)
        Me.btnExport.TabIndex = 27
        Me.btnExport.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnExport.UseVisualStyleBackColor = True
        '
        'lblFilter
        '
        Me.lblFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFilter.AutoSize = True
        Me.lblFilter.ForeColor = System.Drawing.Color.Black
        Me.lblFilter.Location = New System.Drawing.Point(520, 19)
        Me.lblFilter.Name = "lblFilter"
        Me.lblFilter.Size = New System.Drawing.Size(35, 13)
        Me.lblFilter.TabIndex = 10
        Me.lblFilter.Text = "Filtro:"
        '
        'txtFilter
        '
        Me.txtFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFilter.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtFilter, True)
        Me.TextboxValidator1.SetDataType(Me.txtFilter, DataTypeConstants.String)
        Me.TextboxValidator1.SetDisplayName(Me.txtFilter, "")
        Me.txtFilter.ForeColor = System.Drawing.Color.Black
        Me.txtFilter.Location = New System.Drawing.Point(579, 17)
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
        'btnRefresh
        '
        Me.btnRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefresh.ForeColor = System.Drawing.Color.Black
        Me.btnRefresh.IconChar = FontAwesome.Sharp.IconChar.SyncAlt
        Me.btnRefresh.IconColor = System.Drawing.Color.Black
        Me.btnRefresh.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnRefresh.IconSize = 28
        Me.btnRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefresh.Location = New System.Drawing.Point(400, 501)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(93, 40)
        Me.btnRefresh.TabIndex = 14
        Me.btnRefresh.Text = "Actualizar"
        Me.btnRefresh.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefresh.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'btnShowStatus
        '
        Me.btnShowStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnShowStatus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnShowStatus.ForeColor = System.Drawing.Color.Black
        Me.btnShowStatus.IconChar = FontAwesome.Sharp.IconChar.Etsy
        Me.btnShowStatus.IconColor = System.Drawing.Color.Black
        Me.btnShowStatus.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnShowStatus.IconSize = 28
        Me.btnShowStatus.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnShowStatus.Location = New System.Drawing.Point(3, 501)
        Me.btnShowStatus.Name = "btnShowStatus"
        Me.btnShowStatus.Size = New System.Drawing.Size(85, 40)
        Me.btnShowStatus.TabIndex = 13
        Me.btnShowStatus.Text = "Referencias"
        Me.btnShowStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnShowStatus.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnShowStatus.UseVisualStyleBackColor = True
        '
        'btnSendAfip
        '
        Me.btnSendAfip.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSendAfip.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSendAfip.ForeColor = System.Drawing.Color.Black
        Me.btnSendAfip.IconChar = FontAwesome.Sharp.IconChar.PaperPlane
        Me.btnSendAfip.IconColor = System.Drawing.Color.Black
        Me.btnSendAfip.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnSendAfip.IconSize = 28
        Me.btnSendAfip.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSendAfip.Location = New System.Drawing.Point(499, 501)
        Me.btnSendAfip.Name = "btnSendAfip"
        Me.btnSendAfip.Size = New System.Drawing.Size(124, 40)
        Me.btnSendAfip.TabIndex = 15
        Me.btnSendAfip.Text = "Ratificar AFIP"
        Me.btnSendAfip.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSendAfip.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSendAfip.UseVisualStyleBackColor = True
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
        Me.btnStop.Location = New System.Drawing.Point(629, 501)
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Size = New System.Drawing.Size(93, 40)
        Me.btnStop.TabIndex = 16
        Me.btnStop.Text = "Borrar"
        Me.btnStop.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStop.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnStop.UseVisualStyleBackColor = True
        '
        'lvAutoria
        '
        Me.lvAutoria.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvAutoria.CheckBoxes = True
        Me.lvAutoria.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader11, Me.ColumnHeader6, Me.ColumnHeader7})
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.lvAutoria, True)
        Me.RequiredValidator1.SetDisplayName(Me.lvAutoria, "")
        Me.lvAutoria.FullRowSelect = True
        Me.lvAutoria.HideSelection = False
        Me.lvAutoria.Location = New System.Drawing.Point(3, 51)
        Me.lvAutoria.MultiSelect = False
        Me.lvAutoria.Name = "lvAutoria"
        Me.RequiredValidator1.SetRequired(Me.lvAutoria, False)
        Me.lvAutoria.Size = New System.Drawing.Size(719, 444)
        Me.lvAutoria.TabIndex = 12
        Me.lvAutoria.UseCompatibleStateImageBehavior = False
        Me.lvAutoria.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Declarations"
        Me.ColumnHeader2.Width = 123
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Fecha de Oficialización"
        Me.ColumnHeader3.Width = 116
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "CUIT"
        Me.ColumnHeader4.Width = 95
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Razón Social"
        Me.ColumnHeader5.Width = 193
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Resultado"
        Me.ColumnHeader11.Width = 84
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Estado"
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Fecha de Estado"
        Me.ColumnHeader7.Width = 106
        '
        'ValidationManager1
        '
        Me.ValidationManager1.CustomValidationHolder = Nothing
        Me.ValidationManager1.CustomValidator = Nothing
        Me.ValidationManager1.RequiredValidator = Me.RequiredValidator1
        Me.ValidationManager1.TextboxValidator = Me.TextboxValidator1
        '
        'RequiredValidator1
        '
        Me.RequiredValidator1.BlinkRate = 250
        Me.RequiredValidator1.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.RequiredValidator1.CustomValidationHolder = Nothing
        Me.RequiredValidator1.InvalidBackColor = System.Drawing.Color.Empty
        Me.RequiredValidator1.TooltipProvider = Nothing
        '
        'TextboxValidator1
        '
        Me.TextboxValidator1.BlinkRate = 250
        Me.TextboxValidator1.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.TextboxValidator1.CustomValidationHolder = Nothing
        Me.TextboxValidator1.InvalidBackColor = System.Drawing.Color.Empty
        Me.TextboxValidator1.TooltipProvider = Nothing
        '
        'RatifyAuthorship
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(733, 573)
        Me.Controls.Add(Me.TabControl)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me, True)
        Me.RequiredValidator1.SetDisplayName(Me, "")
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RatifyAuthorship"
        Me.RequiredValidator1.SetRequired(Me, False)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Ratificar Autoria"
        Me.TabControl.ResumeLayout(False)
        Me.tpRegistrarDeclaracion.ResumeLayout(False)
        Me.tpRegistrarDeclaracion.PerformLayout()
        Me.grpDec.ResumeLayout(False)
        Me.grpDec.PerformLayout()
        Me.tpConsultarAutoria.ResumeLayout(False)
        Me.tpConsultarAutoria.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents tpConsultarAutoria As TabPage
    Friend WithEvents btnSendAfip As FontAwesome.Sharp.IconButton
    Friend WithEvents btnStop As FontAwesome.Sharp.IconButton
    Friend WithEvents lvAutoria As ListView
    Friend WithEvents tpRegistrarDeclaracion As TabPage
    Friend WithEvents btnSave As FontAwesome.Sharp.IconButton
    Friend WithEvents TextboxValidator1 As TextboxValidator
    Friend WithEvents ValidationManager1 As ValidationManager
    Friend WithEvents lvDeclarationToRegister As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents btnShowStatus As FontAwesome.Sharp.IconButton
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents ColumnHeader6 As ColumnHeader
    Friend WithEvents ColumnHeader7 As ColumnHeader
    Friend WithEvents grpDec As GroupBox
    Friend WithEvents txtIDDT As TextBox
    Friend WithEvents btnIDDT As Button
    Friend WithEvents lblIdent As Label
    Friend WithEvents btnDeleteDeclaration As FontAwesome.Sharp.IconButton
    Friend WithEvents ColumnHeader8 As ColumnHeader
    Friend WithEvents ColumnHeader9 As ColumnHeader
    Friend WithEvents ColumnHeader10 As ColumnHeader
    Friend WithEvents btnRefresh As FontAwesome.Sharp.IconButton
    Friend WithEvents lblFilter As Label
    Friend WithEvents txtFilter As TextBox
    Friend WithEvents ColumnHeader11 As ColumnHeader
    Friend WithEvents RequiredValidator1 As RequiredValidator
    Friend WithEvents cboAduana As ComboBox
    Friend WithEvents lblAdu As Label
    Friend WithEvents btnExport As FontAwesome.Sharp.IconButton
End Class
