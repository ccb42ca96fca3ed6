Imports FontAwesome.Sharp

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CertificateOfDigitalOrigin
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CertificateOfDigitalOrigin))
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.tpRegistrarCOD = New System.Windows.Forms.TabPage()
        Me.cboImporter = New System.Windows.Forms.ComboBox()
        Me.lblImpo = New System.Windows.Forms.Label()
        Me.btnDownloadCOD = New FontAwesome.Sharp.IconButton()
        Me.btnSelectFiles = New FontAwesome.Sharp.IconButton()
        Me.lvCodToRegister = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader17 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btnCODEliminar = New FontAwesome.Sharp.IconButton()
        Me.btnCODInsertar = New FontAwesome.Sharp.IconButton()
        Me.txtRef = New System.Windows.Forms.TextBox()
        Me.lblRef = New System.Windows.Forms.Label()
        Me.btnSave = New FontAwesome.Sharp.IconButton()
        Me.tpConsultarCOD = New System.Windows.Forms.TabPage()
        Me.btnExport = New FontAwesome.Sharp.IconButton()
        Me.lblFilter = New System.Windows.Forms.Label()
        Me.txtFilter = New System.Windows.Forms.TextBox()
        Me.btnRefresh = New FontAwesome.Sharp.IconButton()
        Me.btnShowStatus = New FontAwesome.Sharp.IconButton()
        Me.btnDownload = New FontAwesome.Sharp.IconButton()
        Me.btnSendAfip = New FontAwesome.Sharp.IconButton()
        Me.btnStop = New FontAwesome.Sharp.IconButton()
        Me.lvCOD = New System.Windows.Forms.ListView()
        Me.ColumnHeader23 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader21 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader16 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ValidationManager1 = New ValidationManager(Me.components)
        Me.RequiredValidator1 = New RequiredValidator(Me.components)
        Me.TextboxValidator1 = New TextboxValidator(Me.components)
        Me.TabControl.SuspendLayout()
        Me.tpRegistrarCOD.SuspendLayout()
        Me.tpConsultarCOD.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.tpRegistrarCOD)
        Me.TabControl.Controls.Add(Me.tpConsultarCOD)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.Location = New System.Drawing.Point(0, 0)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(733, 573)
        Me.TabControl.TabIndex = 0
        '
        'tpRegistrarCOD
        '
        Me.tpRegistrarCOD.BackColor = System.Drawing.Color.White
        Me.tpRegistrarCOD.Controls.Add(Me.cboImporter)
        Me.tpRegistrarCOD.Controls.Add(Me.lblImpo)
        Me.tpRegistrarCOD.Controls.Add(Me.btnDownloadCOD)
        Me.tpRegistrarCOD.Controls.Add(Me.btnSelectFiles)
        Me.tpRegistrarCOD.Controls.Add(Me.lvCodToRegister)
        Me.tpRegistrarCOD.Controls.Add(Me.btnCODEliminar)
        Me.tpRegistrarCOD.Controls.Add(Me.btnCODInsertar)
        Me.tpRegistrarCOD.Controls.Add(Me.txtRef)
        Me.tpRegistrarCOD.Controls.Add(Me.lblRef)
        Me.tpRegistrarCOD.Controls.Add(Me.btnSave)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.tpRegistrarCOD, True)
        Me.RequiredValidator1.SetDisplayName(Me.tpRegistrarCOD, "")
        Me.tpRegistrarCOD.Location = New System.Drawing.Point(4, 22)
        Me.tpRegistrarCOD.Name = "tpRegistrarCOD"
        Me.tpRegistrarCOD.Padding = New System.Windows.Forms.Padding(3)
        Me.RequiredValidator1.SetRequired(Me.tpRegistrarCOD, False)
        Me.tpRegistrarCOD.Size = New System.Drawing.Size(725, 547)
        Me.tpRegistrarCOD.TabIndex = 1
        Me.tpRegistrarCOD.Text = "Guardar"
        '
        'cboImporter
        '
        Me.cboImporter.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboImporter.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.cboImporter, True)
        Me.RequiredValidator1.SetDisplayName(Me.cboImporter, "Cuit Impo Expo")
        Me.cboImporter.FormattingEnabled = True
        Me.cboImporter.Location = New System.Drawing.Point(249, 74)
        Me.cboImporter.MaxDropDownItems = 20
        Me.cboImporter.Name = "cboImporter"
        Me.RequiredValidator1.SetRequired(Me.cboImporter, False)
        Me.cboImporter.Size = New System.Drawing.Size(251, 21)
        Me.cboImporter.TabIndex = 14
        Me.cboImporter.Visible = False
        '
        'lblImpo
        '
        Me.lblImpo.AutoSize = True
        Me.lblImpo.ForeColor = System.Drawing.Color.Black
        Me.lblImpo.Location = New System.Drawing.Point(183, 77)
        Me.lblImpo.Name = "lblImpo"
        Me.lblImpo.Size = New System.Drawing.Size(60, 13)
        Me.lblImpo.TabIndex = 13
        Me.lblImpo.Text = "Importador"
        Me.lblImpo.Visible = False
        '
        'btnDownloadCOD
        '
        Me.btnDownloadCOD.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDownloadCOD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDownloadCOD.ForeColor = System.Drawing.Color.Black
        Me.btnDownloadCOD.IconChar = CType(61550, FontAwesome.Sharp.IconChar)
        Me.btnDownloadCOD.IconColor = System.Drawing.Color.Black
        Me.btnDownloadCOD.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnDownloadCOD.IconSize = 28
        Me.btnDownloadCOD.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDownloadCOD.Location = New System.Drawing.Point(3, 499)
        Me.btnDownloadCOD.Name = "btnDownloadCOD"
        Me.btnDownloadCOD.Size = New System.Drawing.Size(117, 40)
        Me.btnDownloadCOD.TabIndex = 11
        Me.btnDownloadCOD.Text = "Descargar"
        Me.btnDownloadCOD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDownloadCOD.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDownloadCOD.UseVisualStyleBackColor = True
        Me.btnDownloadCOD.Visible = False
        '
        'btnSelectFiles
        '
        Me.btnSelectFiles.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelectFiles.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelectFiles.ForeColor = System.Drawing.Color.Black
        Me.btnSelectFiles.IconChar = CType(61525, FontAwesome.Sharp.IconChar)
        Me.btnSelectFiles.IconColor = System.Drawing.Color.Black
        Me.btnSelectFiles.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnSelectFiles.IconSize = 28
        Me.btnSelectFiles.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSelectFiles.Location = New System.Drawing.Point(572, 6)
        Me.btnSelectFiles.Name = "btnSelectFiles"
        Me.btnSelectFiles.Size = New System.Drawing.Size(150, 47)
        Me.btnSelectFiles.TabIndex = 1
        Me.btnSelectFiles.Text = "Sel. COD"
        Me.btnSelectFiles.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSelectFiles.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSelectFiles.UseVisualStyleBackColor = True
        '
        'lvCodToRegister
        '
        Me.lvCodToRegister.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lvCodToRegister.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader17, Me.ColumnHeader12})
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.lvCodToRegister, True)
        Me.RequiredValidator1.SetDisplayName(Me.lvCodToRegister, "")
        Me.lvCodToRegister.FullRowSelect = True
        Me.lvCodToRegister.HideSelection = False
        Me.lvCodToRegister.Location = New System.Drawing.Point(3, 107)
        Me.lvCodToRegister.MultiSelect = False
        Me.lvCodToRegister.Name = "lvCodToRegister"
        Me.RequiredValidator1.SetRequired(Me.lvCodToRegister, False)
        Me.lvCodToRegister.Size = New System.Drawing.Size(719, 386)
        Me.lvCodToRegister.TabIndex = 10
        Me.lvCodToRegister.UseCompatibleStateImageBehavior = False
        Me.lvCodToRegister.View = System.Windows.Forms.View.Details
        Me.lvCodToRegister.Visible = False
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "COD"
        Me.ColumnHeader1.Width = 147
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Pais Exportador"
        Me.ColumnHeader3.Width = 143
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Imp-Exp"
        Me.ColumnHeader4.Width = 42
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Razon Social Importador"
        Me.ColumnHeader6.Width = 151
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Referencia"
        Me.ColumnHeader7.Width = 104
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Fecha emisión"
        Me.ColumnHeader8.Width = 90
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "Razon Social Exportador"
        Me.ColumnHeader17.Width = 165
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Archivo"
        Me.ColumnHeader12.Width = 74
        '
        'btnCODEliminar
        '
        Me.btnCODEliminar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCODEliminar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCODEliminar.ForeColor = System.Drawing.Color.Black
        Me.btnCODEliminar.IconChar = CType(61526, FontAwesome.Sharp.IconChar)
        Me.btnCODEliminar.IconColor = System.Drawing.Color.Black
        Me.btnCODEliminar.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnCODEliminar.IconSize = 28
        Me.btnCODEliminar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCODEliminar.Location = New System.Drawing.Point(627, 65)
        Me.btnCODEliminar.Name = "btnCODEliminar"
        Me.btnCODEliminar.Size = New System.Drawing.Size(95, 36)
        Me.btnCODEliminar.TabIndex = 9
        Me.btnCODEliminar.Text = "Anular"
        Me.btnCODEliminar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCODEliminar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCODEliminar.UseVisualStyleBackColor = True
        Me.btnCODEliminar.Visible = False
        '
        'btnCODInsertar
        '
        Me.btnCODInsertar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCODInsertar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCODInsertar.ForeColor = System.Drawing.Color.Black
        Me.btnCODInsertar.IconChar = CType(61525, FontAwesome.Sharp.IconChar)
        Me.btnCODInsertar.IconColor = System.Drawing.Color.Black
        Me.btnCODInsertar.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnCODInsertar.IconSize = 28
        Me.btnCODInsertar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCODInsertar.Location = New System.Drawing.Point(526, 65)
        Me.btnCODInsertar.Name = "btnCODInsertar"
        Me.btnCODInsertar.Size = New System.Drawing.Size(95, 36)
        Me.btnCODInsertar.TabIndex = 8
        Me.btnCODInsertar.Text = "Grabar"
        Me.btnCODInsertar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCODInsertar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCODInsertar.UseVisualStyleBackColor = True
        Me.btnCODInsertar.Visible = False
        '
        'txtRef
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtRef, True)
        Me.TextboxValidator1.SetDataType(Me.txtRef, DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtRef, "")
        Me.txtRef.ForeColor = System.Drawing.Color.Black
        Me.txtRef.Location = New System.Drawing.Point(72, 74)
        Me.txtRef.MaxLength = 50
        Me.TextboxValidator1.SetMaxValue(Me.txtRef, "")
        Me.TextboxValidator1.SetMinValue(Me.txtRef, "")
        Me.txtRef.Name = "txtRef"
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtRef, "")
        Me.TextboxValidator1.SetRegularExpression(Me.txtRef, "")
        Me.TextboxValidator1.SetRequired(Me.txtRef, False)
        Me.txtRef.Size = New System.Drawing.Size(87, 20)
        Me.txtRef.TabIndex = 5
        Me.txtRef.Visible = False
        '
        'lblRef
        '
        Me.lblRef.AutoSize = True
        Me.lblRef.ForeColor = System.Drawing.Color.Black
        Me.lblRef.Location = New System.Drawing.Point(4, 77)
        Me.lblRef.Name = "lblRef"
        Me.lblRef.Size = New System.Drawing.Size(62, 13)
        Me.lblRef.TabIndex = 4
        Me.lblRef.Text = "Referencia"
        Me.lblRef.Visible = False
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.ForeColor = System.Drawing.Color.Black
        Me.btnSave.IconChar = CType(61639, FontAwesome.Sharp.IconChar)
        Me.btnSave.IconColor = System.Drawing.Color.Black
        Me.btnSave.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnSave.IconSize = 28
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.Location = New System.Drawing.Point(632, 499)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(90, 40)
        Me.btnSave.TabIndex = 12
        Me.btnSave.Text = "Grabar"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSave.UseVisualStyleBackColor = True
        Me.btnSave.Visible = False
        '
        'tpConsultarCOD
        '
        Me.tpConsultarCOD.BackColor = System.Drawing.Color.White
        Me.tpConsultarCOD.Controls.Add(Me.btnExport)
        Me.tpConsultarCOD.Controls.Add(Me.lblFilter)
        Me.tpConsultarCOD.Controls.Add(Me.txtFilter)
        Me.tpConsultarCOD.Controls.Add(Me.btnRefresh)
        Me.tpConsultarCOD.Controls.Add(Me.btnShowStatus)
        Me.tpConsultarCOD.Controls.Add(Me.btnDownload)
        Me.tpConsultarCOD.Controls.Add(Me.btnSendAfip)
        Me.tpConsultarCOD.Controls.Add(Me.btnStop)
        Me.tpConsultarCOD.Controls.Add(Me.lvCOD)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.tpConsultarCOD, True)
        Me.RequiredValidator1.SetDisplayName(Me.tpConsultarCOD, "")
        Me.tpConsultarCOD.Location = New System.Drawing.Point(4, 22)
        Me.tpConsultarCOD.Name = "tpConsultarCOD"
        Me.tpConsultarCOD.Padding = New System.Windows.Forms.Padding(3)
        Me.RequiredValidator1.SetRequired(Me.tpConsultarCOD, False)
        Me.tpConsultarCOD.Size = New System.Drawing.Size(725, 547)
        Me.tpConsultarCOD.TabIndex = 0
        Me.tpConsultarCOD.Text = "Consultar"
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
        Me.lblFilter.Location = New System.Drawing.Point(520, 17)
        Me.lblFilter.Name = "lblFilter"
        Me.lblFilter.Size = New System.Drawing.Size(35, 13)
        Me.lblFilter.TabIndex = 14
        Me.lblFilter.Text = "Filtrar"
        '
        'txtFilter
        '
        Me.txtFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFilter.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtFilter, True)
        Me.TextboxValidator1.SetDataType(Me.txtFilter, DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtFilter, "")
        Me.txtFilter.ForeColor = System.Drawing.Color.Black
        Me.txtFilter.Location = New System.Drawing.Point(579, 15)
        Me.txtFilter.MaxLength = 30
        Me.TextboxValidator1.SetMaxValue(Me.txtFilter, "")
        Me.TextboxValidator1.SetMinValue(Me.txtFilter, "")
        Me.txtFilter.Name = "txtFilter"
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtFilter, "")
        Me.TextboxValidator1.SetRegularExpression(Me.txtFilter, "")
        Me.TextboxValidator1.SetRequired(Me.txtFilter, False)
        Me.txtFilter.Size = New System.Drawing.Size(143, 20)
        Me.txtFilter.TabIndex = 15
        '
        'btnRefresh
        '
        Me.btnRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefresh.ForeColor = System.Drawing.Color.Black
        Me.btnRefresh.IconChar = CType(62193, FontAwesome.Sharp.IconChar)
        Me.btnRefresh.IconColor = System.Drawing.Color.Black
        Me.btnRefresh.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnRefresh.IconSize = 28
        Me.btnRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefresh.Location = New System.Drawing.Point(295, 501)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(93, 40)
        Me.btnRefresh.TabIndex = 18
        Me.btnRefresh.Text = "Render"
        Me.btnRefresh.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefresh.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'btnShowStatus
        '
        Me.btnShowStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnShowStatus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnShowStatus.ForeColor = System.Drawing.Color.Black
        Me.btnShowStatus.IconChar = CType(62167, FontAwesome.Sharp.IconChar)
        Me.btnShowStatus.IconColor = System.Drawing.Color.Black
        Me.btnShowStatus.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnShowStatus.IconSize = 28
        Me.btnShowStatus.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnShowStatus.Location = New System.Drawing.Point(3, 501)
        Me.btnShowStatus.Name = "btnShowStatus"
        Me.btnShowStatus.Size = New System.Drawing.Size(85, 40)
        Me.btnShowStatus.TabIndex = 17
        Me.btnShowStatus.Text = "Estado"
        Me.btnShowStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnShowStatus.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnShowStatus.UseVisualStyleBackColor = True
        '
        'btnDownload
        '
        Me.btnDownload.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDownload.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDownload.ForeColor = System.Drawing.Color.Black
        Me.btnDownload.IconChar = CType(61889, FontAwesome.Sharp.IconChar)
        Me.btnDownload.IconColor = System.Drawing.Color.Black
        Me.btnDownload.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnDownload.IconSize = 28
        Me.btnDownload.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDownload.Location = New System.Drawing.Point(394, 501)
        Me.btnDownload.Name = "btnDownload"
        Me.btnDownload.Size = New System.Drawing.Size(120, 40)
        Me.btnDownload.TabIndex = 19
        Me.btnDownload.Text = "Descargar"
        Me.btnDownload.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDownload.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDownload.UseVisualStyleBackColor = True
        '
        'btnSendAfip
        '
        Me.btnSendAfip.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSendAfip.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSendAfip.ForeColor = System.Drawing.Color.Black
        Me.btnSendAfip.IconChar = CType(61912, FontAwesome.Sharp.IconChar)
        Me.btnSendAfip.IconColor = System.Drawing.Color.Black
        Me.btnSendAfip.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnSendAfip.IconSize = 28
        Me.btnSendAfip.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSendAfip.Location = New System.Drawing.Point(520, 501)
        Me.btnSendAfip.Name = "btnSendAfip"
        Me.btnSendAfip.Size = New System.Drawing.Size(103, 40)
        Me.btnSendAfip.TabIndex = 20
        Me.btnSendAfip.Text = "A AFIP"
        Me.btnSendAfip.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSendAfip.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSendAfip.UseVisualStyleBackColor = True
        '
        'btnStop
        '
        Me.btnStop.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnStop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStop.ForeColor = System.Drawing.Color.Black
        Me.btnStop.IconChar = CType(61527, FontAwesome.Sharp.IconChar)
        Me.btnStop.IconColor = System.Drawing.Color.Black
        Me.btnStop.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnStop.IconSize = 28
        Me.btnStop.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStop.Location = New System.Drawing.Point(629, 501)
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Size = New System.Drawing.Size(93, 40)
        Me.btnStop.TabIndex = 21
        Me.btnStop.Text = "Borrar"
        Me.btnStop.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStop.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnStop.UseVisualStyleBackColor = True
        '
        'lvCOD
        '
        Me.lvCOD.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvCOD.CheckBoxes = True
        Me.lvCOD.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader23, Me.ColumnHeader21, Me.ColumnHeader5, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader2, Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader16})
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.lvCOD, True)
        Me.RequiredValidator1.SetDisplayName(Me.lvCOD, "")
        Me.lvCOD.FullRowSelect = True
        Me.lvCOD.HideSelection = False
        Me.lvCOD.Location = New System.Drawing.Point(3, 50)
        Me.lvCOD.MultiSelect = False
        Me.lvCOD.Name = "lvCOD"
        Me.RequiredValidator1.SetRequired(Me.lvCOD, False)
        Me.lvCOD.Size = New System.Drawing.Size(719, 445)
        Me.lvCOD.TabIndex = 16
        Me.lvCOD.UseCompatibleStateImageBehavior = False
        Me.lvCOD.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader23
        '
        Me.ColumnHeader23.Text = "Pais Exportador"
        Me.ColumnHeader23.Width = 122
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = "País Exp."
        Me.ColumnHeader21.Width = 36
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Razon Social Importador"
        Me.ColumnHeader5.Width = 111
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Archivo"
        Me.ColumnHeader9.Width = 64
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Cuit Despach."
        Me.ColumnHeader10.Width = 80
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Cuit Impo Expo"
        Me.ColumnHeader11.Width = 86
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Fecha Subida SIF"
        Me.ColumnHeader2.Width = 86
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "Estado"
        Me.ColumnHeader13.Width = 48
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "Fecha Estado"
        Me.ColumnHeader14.Width = 90
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "FechaHora Presentacion AFIP"
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "ID Transacción"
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
        'CertificateOfDigitalOrigin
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
        Me.Name = "CertificateOfDigitalOrigin"
        Me.RequiredValidator1.SetRequired(Me, False)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Certificado de Origen Digital"
        Me.TabControl.ResumeLayout(False)
        Me.tpRegistrarCOD.ResumeLayout(False)
        Me.tpRegistrarCOD.PerformLayout()
        Me.tpConsultarCOD.ResumeLayout(False)
        Me.tpConsultarCOD.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents tpConsultarCOD As System.Windows.Forms.TabPage
    Friend WithEvents btnDownload As IconButton
    Friend WithEvents btnSendAfip As IconButton
    Friend WithEvents btnStop As IconButton
    Friend WithEvents lvCOD As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader23 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader21 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents tpRegistrarCOD As System.Windows.Forms.TabPage
    Friend WithEvents btnSave As IconButton
    Friend WithEvents TextboxValidator1 As TextboxValidator
    Friend WithEvents ValidationManager1 As ValidationManager
    Friend WithEvents txtRef As System.Windows.Forms.TextBox
    Friend WithEvents lblRef As System.Windows.Forms.Label
    Friend WithEvents lvCodToRegister As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnCODEliminar As IconButton
    Friend WithEvents btnCODInsertar As IconButton
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnSelectFiles As IconButton
    Friend WithEvents btnShowStatus As IconButton
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnDownloadCOD As IconButton
    Friend WithEvents btnRefresh As IconButton
    Friend WithEvents lblFilter As System.Windows.Forms.Label
    Friend WithEvents txtFilter As System.Windows.Forms.TextBox
    Friend WithEvents cboImporter As System.Windows.Forms.ComboBox
    Friend WithEvents lblImpo As System.Windows.Forms.Label
    Friend WithEvents RequiredValidator1 As RequiredValidator
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnExport As IconButton
End Class
