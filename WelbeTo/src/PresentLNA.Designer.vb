<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class PresentLNA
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PresentLNA))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.tpRegistrarLNA = New System.Windows.Forms.TabPage()
        Me.btnDeleteDeclaration = New FontAwesome.Sharp.IconButton()
        Me.grpDec = New System.Windows.Forms.GroupBox()
        Me.cboAduana = New System.Windows.Forms.ComboBox()
        Me.lblAdu = New System.Windows.Forms.Label()
        Me.btnSaveLNA = New FontAwesome.Sharp.IconButton()
        Me.txtObservaciones = New System.Windows.Forms.TextBox()
        Me.lblObservaciones = New System.Windows.Forms.Label()
        Me.btnSelectAdicional = New FontAwesome.Sharp.IconButton()
        Me.btnSelectAnexo = New FontAwesome.Sharp.IconButton()
        Me.txtIDDT = New System.Windows.Forms.TextBox()
        Me.btnIDDT = New System.Windows.Forms.Button()
        Me.lblIdent = New System.Windows.Forms.Label()
        Me.lvLNAToRegister = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btnSave = New FontAwesome.Sharp.IconButton()
        Me.tpConsultarLNA = New System.Windows.Forms.TabPage()
        Me.btnExport = New FontAwesome.Sharp.IconButton()
        Me.btnDownload = New FontAwesome.Sharp.IconButton()
        Me.lblFilter = New System.Windows.Forms.Label()
        Me.txtFilter = New System.Windows.Forms.TextBox()
        Me.btnRefresh = New FontAwesome.Sharp.IconButton()
        Me.btnShowStatus = New FontAwesome.Sharp.IconButton()
        Me.btnSendAfip = New FontAwesome.Sharp.IconButton()
        Me.btnStop = New FontAwesome.Sharp.IconButton()
        Me.lvLNA = New System.Windows.Forms.ListView()
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader16 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader17 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.PanelTitle = New System.Windows.Forms.Panel()
        Me.lblFormTitle = New System.Windows.Forms.Label()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.RequiredValidator1 = New RequiredValidator(Me.components)
        Me.ValidationManager1 = New ValidationManager(Me.components)
        Me.Panel1.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.tpRegistrarLNA.SuspendLayout()
        Me.grpDec.SuspendLayout()
        Me.tpConsultarLNA.SuspendLayout()
        Me.PanelTitle.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.TabControl)
        Me.Panel1.Controls.Add(Me.PanelTitle)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.Panel1, True)
        Me.RequiredValidator1.SetDisplayName(Me.Panel1, Global.WelbeTo.My.Resources.ResourcesLabels.cmbNot)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.RequiredValidator1.SetRequired(Me.Panel1, False)
        Me.Panel1.Size = New System.Drawing.Size(717, 534)
        Me.Panel1.TabIndex = 4
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.tpRegistrarLNA)
        Me.TabControl.Controls.Add(Me.tpConsultarLNA)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.Location = New System.Drawing.Point(0, 27)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(717, 507)
        Me.TabControl.TabIndex = 3
        '
        'tpRegistrarLNA
        '
        Me.tpRegistrarLNA.BackColor = System.Drawing.Color.White
        Me.tpRegistrarLNA.Controls.Add(Me.btnDeleteDeclaration)
        Me.tpRegistrarLNA.Controls.Add(Me.grpDec)
        Me.tpRegistrarLNA.Controls.Add(Me.lvLNAToRegister)
        Me.tpRegistrarLNA.Controls.Add(Me.btnSave)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.tpRegistrarLNA, True)
        Me.RequiredValidator1.SetDisplayName(Me.tpRegistrarLNA, Global.WelbeTo.My.Resources.ResourcesLabels.cmbNot)
        Me.tpRegistrarLNA.Location = New System.Drawing.Point(4, 22)
        Me.tpRegistrarLNA.Name = "tpRegistrarLNA"
        Me.tpRegistrarLNA.Padding = New System.Windows.Forms.Padding(3)
        Me.RequiredValidator1.SetRequired(Me.tpRegistrarLNA, False)
        Me.tpRegistrarLNA.Size = New System.Drawing.Size(709, 481)
        Me.tpRegistrarLNA.TabIndex = 1
        Me.tpRegistrarLNA.Text = "Registrar LNA"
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
        Me.btnDeleteDeclaration.Location = New System.Drawing.Point(515, 433)
        Me.btnDeleteDeclaration.Name = "btnDeleteDeclaration"
        Me.btnDeleteDeclaration.Size = New System.Drawing.Size(95, 40)
        Me.btnDeleteDeclaration.TabIndex = 16
        Me.btnDeleteDeclaration.Text = "Borrar"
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
        Me.grpDec.Controls.Add(Me.btnSaveLNA)
        Me.grpDec.Controls.Add(Me.txtObservaciones)
        Me.grpDec.Controls.Add(Me.lblObservaciones)
        Me.grpDec.Controls.Add(Me.btnSelectAdicional)
        Me.grpDec.Controls.Add(Me.btnSelectAnexo)
        Me.grpDec.Controls.Add(Me.txtIDDT)
        Me.grpDec.Controls.Add(Me.btnIDDT)
        Me.grpDec.Controls.Add(Me.lblIdent)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.grpDec, True)
        Me.RequiredValidator1.SetDisplayName(Me.grpDec, Global.WelbeTo.My.Resources.ResourcesLabels.cmbNot)
        Me.grpDec.ForeColor = System.Drawing.Color.Black
        Me.grpDec.Location = New System.Drawing.Point(9, 6)
        Me.grpDec.Name = "grpDec"
        Me.RequiredValidator1.SetRequired(Me.grpDec, False)
        Me.grpDec.Size = New System.Drawing.Size(692, 211)
        Me.grpDec.TabIndex = 4
        Me.grpDec.TabStop = False
        Me.grpDec.Text = "Declaración"
        '
        'cboAduana
        '
        Me.cboAduana.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cboAduana.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboAduana.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.cboAduana, True)
        Me.RequiredValidator1.SetDisplayName(Me.cboAduana, Global.WelbeTo.My.Resources.ResourcesLabels.cboCountry)
        Me.cboAduana.Enabled = False
        Me.cboAduana.FormattingEnabled = True
        Me.cboAduana.Location = New System.Drawing.Point(99, 15)
        Me.cboAduana.MaxDropDownItems = 20
        Me.cboAduana.Name = "cboAduana"
        Me.RequiredValidator1.SetRequired(Me.cboAduana, True)
        Me.cboAduana.Size = New System.Drawing.Size(224, 21)
        Me.cboAduana.TabIndex = 6
        '
        'lblAdu
        '
        Me.lblAdu.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblAdu.AutoSize = True
        Me.lblAdu.ForeColor = System.Drawing.Color.Black
        Me.lblAdu.Location = New System.Drawing.Point(13, 18)
        Me.lblAdu.Name = "lblAdu"
        Me.lblAdu.Size = New System.Drawing.Size(47, 13)
        Me.lblAdu.TabIndex = 5
        Me.lblAdu.Text = "Aduana"
        '
        'btnSaveLNA
        '
        Me.btnSaveLNA.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveLNA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveLNA.ForeColor = System.Drawing.Color.Black
        Me.btnSaveLNA.IconChar = FontAwesome.Sharp.IconChar.PlusCircle
        Me.btnSaveLNA.IconColor = System.Drawing.Color.Black
        Me.btnSaveLNA.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnSaveLNA.IconSize = 28
        Me.btnSaveLNA.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSaveLNA.Location = New System.Drawing.Point(589, 145)
        Me.btnSaveLNA.Name = "btnSaveLNA"
        Me.btnSaveLNA.Size = New System.Drawing.Size(96, 47)
        Me.btnSaveLNA.TabIndex = 14
        Me.btnSaveLNA.Text = "Agregar"
        Me.btnSaveLNA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSaveLNA.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSaveLNA.UseVisualStyleBackColor = True
        '
        'txtObservaciones
        '
        Me.txtObservaciones.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtObservaciones.Location = New System.Drawing.Point(99, 81)
        Me.txtObservaciones.MaxLength = 500
        Me.txtObservaciones.Multiline = True
        Me.txtObservaciones.Name = "txtObservaciones"
        Me.txtObservaciones.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtObservaciones.Size = New System.Drawing.Size(224, 111)
        Me.txtObservaciones.TabIndex = 11
        '
        'lblObservaciones
        '
        Me.lblObservaciones.AutoSize = True
        Me.lblObservaciones.Location = New System.Drawing.Point(12, 81)
        Me.lblObservaciones.Name = "lblObservaciones"
        Me.lblObservaciones.Size = New System.Drawing.Size(81, 13)
        Me.lblObservaciones.TabIndex = 10
        Me.lblObservaciones.Text = "Observaciones:"
        '
        'btnSelectAdicional
        '
        Me.btnSelectAdicional.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelectAdicional.ForeColor = System.Drawing.Color.Black
        Me.btnSelectAdicional.IconChar = FontAwesome.Sharp.IconChar.FilePdf
        Me.btnSelectAdicional.IconColor = System.Drawing.Color.Black
        Me.btnSelectAdicional.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnSelectAdicional.IconSize = 28
        Me.btnSelectAdicional.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSelectAdicional.Location = New System.Drawing.Point(533, 15)
        Me.btnSelectAdicional.Name = "btnSelectAdicional"
        Me.btnSelectAdicional.Size = New System.Drawing.Size(152, 47)
        Me.btnSelectAdicional.TabIndex = 13
        Me.btnSelectAdicional.Text = "Agregar Adicional"
        Me.btnSelectAdicional.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSelectAdicional.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSelectAdicional.UseVisualStyleBackColor = True
        '
        'btnSelectAnexo
        '
        Me.btnSelectAnexo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelectAnexo.ForeColor = System.Drawing.Color.Black
        Me.btnSelectAnexo.IconChar = FontAwesome.Sharp.IconChar.FilePdf
        Me.btnSelectAnexo.IconColor = System.Drawing.Color.Black
        Me.btnSelectAnexo.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnSelectAnexo.IconSize = 28
        Me.btnSelectAnexo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSelectAnexo.Location = New System.Drawing.Point(394, 15)
        Me.btnSelectAnexo.Name = "btnSelectAnexo"
        Me.btnSelectAnexo.Size = New System.Drawing.Size(123, 47)
        Me.btnSelectAnexo.TabIndex = 12
        Me.btnSelectAnexo.Text = "Agregar Anexo"
        Me.btnSelectAnexo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSelectAnexo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSelectAnexo.UseVisualStyleBackColor = True
        '
        'txtIDDT
        '
        Me.txtIDDT.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtIDDT.Location = New System.Drawing.Point(99, 47)
        Me.txtIDDT.MaxLength = 16
        Me.txtIDDT.Name = "txtIDDT"
        Me.txtIDDT.Size = New System.Drawing.Size(192, 20)
        Me.txtIDDT.TabIndex = 8
        '
        'btnIDDT
        '
        Me.btnIDDT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnIDDT.Location = New System.Drawing.Point(297, 46)
        Me.btnIDDT.Name = "btnIDDT"
        Me.btnIDDT.Size = New System.Drawing.Size(26, 23)
        Me.btnIDDT.TabIndex = 9
        Me.btnIDDT.Text = "..."
        Me.btnIDDT.UseVisualStyleBackColor = True
        '
        'lblIdent
        '
        Me.lblIdent.AutoSize = True
        Me.lblIdent.Location = New System.Drawing.Point(12, 52)
        Me.lblIdent.Name = "lblIdent"
        Me.lblIdent.Size = New System.Drawing.Size(68, 13)
        Me.lblIdent.TabIndex = 7
        Me.lblIdent.Text = "Identificador:"
        '
        'lvLNAToRegister
        '
        Me.lvLNAToRegister.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lvLNAToRegister.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader12, Me.ColumnHeader15})
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.lvLNAToRegister, True)
        Me.RequiredValidator1.SetDisplayName(Me.lvLNAToRegister, Global.WelbeTo.My.Resources.ResourcesLabels.cmbNot)
        Me.lvLNAToRegister.FullRowSelect = True
        Me.lvLNAToRegister.HideSelection = False
        Me.lvLNAToRegister.Location = New System.Drawing.Point(3, 225)
        Me.lvLNAToRegister.MultiSelect = False
        Me.lvLNAToRegister.Name = "lvLNAToRegister"
        Me.RequiredValidator1.SetRequired(Me.lvLNAToRegister, False)
        Me.lvLNAToRegister.Size = New System.Drawing.Size(703, 202)
        Me.lvLNAToRegister.TabIndex = 15
        Me.lvLNAToRegister.UseCompatibleStateImageBehavior = False
        Me.lvLNAToRegister.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Declaración"
        Me.ColumnHeader1.Width = 111
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Importador"
        Me.ColumnHeader3.Width = 209
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Fec. Oficialización"
        Me.ColumnHeader4.Width = 129
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Observaciones"
        Me.ColumnHeader5.Width = 242
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Anexo"
        Me.ColumnHeader12.Width = 248
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "Adicional"
        Me.ColumnHeader15.Width = 245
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
        Me.btnSave.Location = New System.Drawing.Point(616, 433)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(90, 40)
        Me.btnSave.TabIndex = 17
        Me.btnSave.Text = "Enviar"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'tpConsultarLNA
        '
        Me.tpConsultarLNA.BackColor = System.Drawing.Color.White
        Me.tpConsultarLNA.Controls.Add(Me.btnExport)
        Me.tpConsultarLNA.Controls.Add(Me.btnDownload)
        Me.tpConsultarLNA.Controls.Add(Me.lblFilter)
        Me.tpConsultarLNA.Controls.Add(Me.txtFilter)
        Me.tpConsultarLNA.Controls.Add(Me.btnRefresh)
        Me.tpConsultarLNA.Controls.Add(Me.btnShowStatus)
        Me.tpConsultarLNA.Controls.Add(Me.btnSendAfip)
        Me.tpConsultarLNA.Controls.Add(Me.btnStop)
        Me.tpConsultarLNA.Controls.Add(Me.lvLNA)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.tpConsultarLNA, True)
        Me.RequiredValidator1.SetDisplayName(Me.tpConsultarLNA, Global.WelbeTo.My.Resources.ResourcesLabels.cmbNot)
        Me.tpConsultarLNA.Location = New System.Drawing.Point(4, 22)
        Me.tpConsultarLNA.Name = "tpConsultarLNA"
        Me.tpConsultarLNA.Padding = New System.Windows.Forms.Padding(3)
        Me.RequiredValidator1.SetRequired(Me.tpConsultarLNA, False)
        Me.tpConsultarLNA.Size = New System.Drawing.Size(709, 481)
        Me.tpConsultarLNA.TabIndex = 0
        Me.tpConsultarLNA.Text = "Consultar LNA"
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
        Me.btnExport.Location = New System.Drawing.Point(3, 6)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(47, 36)
        Me.btnExport.TabIndex = 26
        Me.btnExport.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnExport.UseVisualStyleBackColor = True
        '
        'btnDownload
        '
        Me.btnDownload.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDownload.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDownload.ForeColor = System.Drawing.Color.Black
        Me.btnDownload.IconChar = FontAwesome.Sharp.IconChar.FilePdf
        Me.btnDownload.IconColor = System.Drawing.Color.Black
        Me.btnDownload.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnDownload.IconSize = 28
        Me.btnDownload.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDownload.Location = New System.Drawing.Point(258, 435)
        Me.btnDownload.Name = "btnDownload"
        Me.btnDownload.Size = New System.Drawing.Size(120, 40)
        Me.btnDownload.TabIndex = 22
        Me.btnDownload.Text = "Descargar"
        Me.btnDownload.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDownload.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDownload.UseVisualStyleBackColor = True
        '
        'lblFilter
        '
        Me.lblFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFilter.AutoSize = True
        Me.lblFilter.ForeColor = System.Drawing.Color.Black
        Me.lblFilter.Location = New System.Drawing.Point(504, 17)
        Me.lblFilter.Name = "lblFilter"
        Me.lblFilter.Size = New System.Drawing.Size(35, 13)
        Me.lblFilter.TabIndex = 18
        Me.lblFilter.Text = "Filtrar"
        '
        'txtFilter
        '
        Me.txtFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFilter.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFilter.ForeColor = System.Drawing.Color.Black
        Me.txtFilter.Location = New System.Drawing.Point(563, 15)
        Me.txtFilter.MaxLength = 30
        Me.txtFilter.Name = "txtFilter"
        Me.txtFilter.Size = New System.Drawing.Size(143, 20)
        Me.txtFilter.TabIndex = 19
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
        Me.btnRefresh.Location = New System.Drawing.Point(384, 435)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(93, 40)
        Me.btnRefresh.TabIndex = 23
        Me.btnRefresh.Text = "Refrescar"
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
        Me.btnShowStatus.Location = New System.Drawing.Point(3, 435)
        Me.btnShowStatus.Name = "btnShowStatus"
        Me.btnShowStatus.Size = New System.Drawing.Size(85, 40)
        Me.btnShowStatus.TabIndex = 21
        Me.btnShowStatus.Text = "Estado"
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
        Me.btnSendAfip.Location = New System.Drawing.Point(483, 435)
        Me.btnSendAfip.Name = "btnSendAfip"
        Me.btnSendAfip.Size = New System.Drawing.Size(124, 40)
        Me.btnSendAfip.TabIndex = 24
        Me.btnSendAfip.Text = "Enviar AFIP"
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
        Me.btnStop.Location = New System.Drawing.Point(613, 435)
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Size = New System.Drawing.Size(93, 40)
        Me.btnStop.TabIndex = 25
        Me.btnStop.Text = "Anular"
        Me.btnStop.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStop.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnStop.UseVisualStyleBackColor = True
        '
        'lvLNA
        '
        Me.lvLNA.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvLNA.CheckBoxes = True
        Me.lvLNA.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader16, Me.ColumnHeader17, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader13})
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.lvLNA, True)
        Me.RequiredValidator1.SetDisplayName(Me.lvLNA, Global.WelbeTo.My.Resources.ResourcesLabels.cmbNot)
        Me.lvLNA.FullRowSelect = True
        Me.lvLNA.HideSelection = False
        Me.lvLNA.Location = New System.Drawing.Point(3, 48)
        Me.lvLNA.MultiSelect = False
        Me.lvLNA.Name = "lvLNA"
        Me.RequiredValidator1.SetRequired(Me.lvLNA, False)
        Me.lvLNA.Size = New System.Drawing.Size(703, 381)
        Me.lvLNA.TabIndex = 20
        Me.lvLNA.UseCompatibleStateImageBehavior = False
        Me.lvLNA.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Declaración"
        Me.ColumnHeader2.Width = 151
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Fec. Oficialización"
        Me.ColumnHeader6.Width = 139
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "CUIT"
        Me.ColumnHeader7.Width = 103
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Nombre Importador"
        Me.ColumnHeader8.Width = 285
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Observaciones"
        Me.ColumnHeader9.Width = 242
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "Anexo"
        Me.ColumnHeader16.Width = 185
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "Adicional"
        Me.ColumnHeader17.Width = 160
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Estado"
        Me.ColumnHeader10.Width = 63
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Fec. Estado"
        Me.ColumnHeader11.Width = 136
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "Fec. Presentación"
        Me.ColumnHeader13.Width = 138
        '
        'PanelTitle
        '
        Me.PanelTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(104, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.PanelTitle.Controls.Add(Me.lblFormTitle)
        Me.PanelTitle.Controls.Add(Me.btnExit)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.PanelTitle, True)
        Me.RequiredValidator1.SetDisplayName(Me.PanelTitle, Global.WelbeTo.My.Resources.ResourcesLabels.cmbNot)
        Me.PanelTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTitle.Location = New System.Drawing.Point(0, 0)
        Me.PanelTitle.Margin = New System.Windows.Forms.Padding(0, 4, 0, 4)
        Me.PanelTitle.Name = "PanelTitle"
        Me.RequiredValidator1.SetRequired(Me.PanelTitle, False)
        Me.PanelTitle.Size = New System.Drawing.Size(717, 27)
        Me.PanelTitle.TabIndex = 2
        Me.PanelTitle.Visible = False
        '
        'lblFormTitle
        '
        Me.lblFormTitle.AutoSize = True
        Me.lblFormTitle.ForeColor = System.Drawing.Color.White
        Me.lblFormTitle.Location = New System.Drawing.Point(8, 8)
        Me.lblFormTitle.Margin = New System.Windows.Forms.Padding(0)
        Me.lblFormTitle.Name = "lblFormTitle"
        Me.lblFormTitle.Size = New System.Drawing.Size(76, 13)
        Me.lblFormTitle.TabIndex = 2
        Me.lblFormTitle.Text = "PRESENTAR"
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.AutoSize = True
        Me.btnExit.FlatAppearance.BorderSize = 0
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExit.ForeColor = System.Drawing.Color.White
        Me.btnExit.Location = New System.Drawing.Point(693, 4)
        Me.btnExit.Margin = New System.Windows.Forms.Padding(0, 4, 0, 4)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(24, 23)
        Me.btnExit.TabIndex = 3
        Me.btnExit.Text = "X"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'RequiredValidator1
        '
        Me.RequiredValidator1.BlinkRate = 250
        Me.RequiredValidator1.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.RequiredValidator1.CustomValidationHolder = Nothing
        Me.RequiredValidator1.InvalidBackColor = System.Drawing.Color.Empty
        Me.RequiredValidator1.TooltipProvider = Nothing
        '
        'ValidationManager1
        '
        Me.ValidationManager1.CustomValidationHolder = Nothing
        Me.ValidationManager1.CustomValidator = Nothing
        Me.ValidationManager1.RequiredValidator = Me.RequiredValidator1
        Me.ValidationManager1.TextboxValidator = Nothing
        '
        'PresentLNA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(717, 534)
        Me.Controls.Add(Me.Panel1)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me, True)
        Me.RequiredValidator1.SetDisplayName(Me, Global.WelbeTo.My.Resources.ResourcesLabels.cmbNot)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PresentLNA"
        Me.RequiredValidator1.SetRequired(Me, False)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "PRESENTAR"
        Me.Panel1.ResumeLayout(False)
        Me.TabControl.ResumeLayout(False)
        Me.tpRegistrarLNA.ResumeLayout(False)
        Me.tpRegistrarLNA.PerformLayout()
        Me.grpDec.ResumeLayout(False)
        Me.grpDec.PerformLayout()
        Me.tpConsultarLNA.ResumeLayout(False)
        Me.tpConsultarLNA.PerformLayout()
        Me.PanelTitle.ResumeLayout(False)
        Me.PanelTitle.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents PanelTitle As Panel
    Friend WithEvents lblFormTitle As Label
    Friend WithEvents btnExit As Button
    Friend WithEvents TabControl As TabControl
    Friend WithEvents tpRegistrarLNA As TabPage
    Friend WithEvents btnDeleteDeclaration As FontAwesome.Sharp.IconButton
    Friend WithEvents grpDec As GroupBox
    Friend WithEvents txtIDDT As TextBox
    Friend WithEvents btnIDDT As Button
    Friend WithEvents lblIdent As Label
    Friend WithEvents lvLNAToRegister As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents btnSave As FontAwesome.Sharp.IconButton
    Friend WithEvents tpConsultarLNA As TabPage
    Friend WithEvents lblFilter As Label
    Friend WithEvents txtFilter As TextBox
    Friend WithEvents btnRefresh As FontAwesome.Sharp.IconButton
    Friend WithEvents btnShowStatus As FontAwesome.Sharp.IconButton
    Friend WithEvents btnSendAfip As FontAwesome.Sharp.IconButton
    Friend WithEvents btnStop As FontAwesome.Sharp.IconButton
    Friend WithEvents lvLNA As ListView
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents btnSelectAdicional As FontAwesome.Sharp.IconButton
    Friend WithEvents btnSelectAnexo As FontAwesome.Sharp.IconButton
    Friend WithEvents txtObservaciones As TextBox
    Friend WithEvents lblObservaciones As Label
    Friend WithEvents btnSaveLNA As FontAwesome.Sharp.IconButton
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents ColumnHeader6 As ColumnHeader
    Friend WithEvents ColumnHeader7 As ColumnHeader
    Friend WithEvents ColumnHeader8 As ColumnHeader
    Friend WithEvents ColumnHeader9 As ColumnHeader
    Friend WithEvents ColumnHeader10 As ColumnHeader
    Friend WithEvents ColumnHeader11 As ColumnHeader
    Friend WithEvents ColumnHeader13 As ColumnHeader
    Friend WithEvents ColumnHeader12 As ColumnHeader
    Friend WithEvents ColumnHeader15 As ColumnHeader
    Friend WithEvents btnDownload As FontAwesome.Sharp.IconButton
    Friend WithEvents ColumnHeader16 As ColumnHeader
    Friend WithEvents ColumnHeader17 As ColumnHeader
    Friend WithEvents cboAduana As ComboBox
    Friend WithEvents lblAdu As Label
    Friend WithEvents RequiredValidator1 As RequiredValidator
    Friend WithEvents ValidationManager1 As ValidationManager
    Friend WithEvents btnExport As FontAwesome.Sharp.IconButton
End Class
