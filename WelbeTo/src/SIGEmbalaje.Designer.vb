<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SIGEmbalaje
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SIGEmbalaje))
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.tpVincularDeclaracion = New System.Windows.Forms.TabPage()
        Me.btnDeleteDeclaration = New FontAwesome.Sharp.IconButton()
        Me.grpDec = New System.Windows.Forms.GroupBox()
        Me.cboAduana = New System.Windows.Forms.ComboBox()
        Me.lblAdu = New System.Windows.Forms.Label()
        Me.btnSIGInsertar = New FontAwesome.Sharp.IconButton()
        Me.txtDDJJSenasa = New System.Windows.Forms.TextBox()
        Me.lblDdjjsenasa = New System.Windows.Forms.Label()
        Me.txtIDDT = New System.Windows.Forms.TextBox()
        Me.btnIDDT = New System.Windows.Forms.Button()
        Me.lblIdent = New System.Windows.Forms.Label()
        Me.lvDeclarationToVincular = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btnSave = New FontAwesome.Sharp.IconButton()
        Me.tpConsultarSIG = New System.Windows.Forms.TabPage()
        Me.btnExport = New FontAwesome.Sharp.IconButton()
        Me.btnDownload = New FontAwesome.Sharp.IconButton()
        Me.lblFilter = New System.Windows.Forms.Label()
        Me.btnRefresh = New FontAwesome.Sharp.IconButton()
        Me.btnShowStatus = New FontAwesome.Sharp.IconButton()
        Me.btnSendAfip = New FontAwesome.Sharp.IconButton()
        Me.btnStop = New FontAwesome.Sharp.IconButton()
        Me.txtFilter = New System.Windows.Forms.TextBox()
        Me.lvSenasaVincular = New System.Windows.Forms.ListView()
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
        Me.tpVincularDeclaracion.SuspendLayout()
        Me.grpDec.SuspendLayout()
        Me.tpConsultarSIG.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.tpVincularDeclaracion)
        Me.TabControl.Controls.Add(Me.tpConsultarSIG)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.Location = New System.Drawing.Point(0, 0)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(733, 573)
        Me.TabControl.TabIndex = 0
        '
        'tpVincularDeclaracion
        '
        Me.tpVincularDeclaracion.BackColor = System.Drawing.Color.White
        Me.tpVincularDeclaracion.Controls.Add(Me.btnDeleteDeclaration)
        Me.tpVincularDeclaracion.Controls.Add(Me.grpDec)
        Me.tpVincularDeclaracion.Controls.Add(Me.lvDeclarationToVincular)
        Me.tpVincularDeclaracion.Controls.Add(Me.btnSave)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.tpVincularDeclaracion, True)
        Me.RequiredValidator1.SetDisplayName(Me.tpVincularDeclaracion, "")
        Me.tpVincularDeclaracion.Location = New System.Drawing.Point(4, 22)
        Me.tpVincularDeclaracion.Name = "tpVincularDeclaracion"
        Me.tpVincularDeclaracion.Padding = New System.Windows.Forms.Padding(3)
        Me.RequiredValidator1.SetRequired(Me.tpVincularDeclaracion, False)
        Me.tpVincularDeclaracion.Size = New System.Drawing.Size(725, 547)
        Me.tpVincularDeclaracion.TabIndex = 1
        Me.tpVincularDeclaracion.Text = "Vincular Declaraciones"
        '
        'btnDeleteDeclaration
        '
        Me.btnDeleteDeclaration.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteDeclaration.AutoSize = True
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
        Me.btnDeleteDeclaration.TabIndex = 10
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
        Me.grpDec.Controls.Add(Me.btnSIGInsertar)
        Me.grpDec.Controls.Add(Me.txtDDJJSenasa)
        Me.grpDec.Controls.Add(Me.lblDdjjsenasa)
        Me.grpDec.Controls.Add(Me.txtIDDT)
        Me.grpDec.Controls.Add(Me.btnIDDT)
        Me.grpDec.Controls.Add(Me.lblIdent)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.grpDec, True)
        Me.RequiredValidator1.SetDisplayName(Me.grpDec, "")
        Me.grpDec.ForeColor = System.Drawing.Color.Black
        Me.grpDec.Location = New System.Drawing.Point(144, 6)
        Me.grpDec.Name = "grpDec"
        Me.RequiredValidator1.SetRequired(Me.grpDec, False)
        Me.grpDec.Size = New System.Drawing.Size(407, 158)
        Me.grpDec.TabIndex = 0
        Me.grpDec.TabStop = False
        Me.grpDec.Text = "Identificacion de la Declaracion"
        '
        'cboAduana
        '
        Me.cboAduana.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cboAduana.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboAduana.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.cboAduana, True)
        Me.RequiredValidator1.SetDisplayName(Me.cboAduana, "")
        Me.cboAduana.Enabled = False
        Me.cboAduana.FormattingEnabled = True
        Me.cboAduana.Location = New System.Drawing.Point(124, 28)
        Me.cboAduana.MaxDropDownItems = 20
        Me.cboAduana.Name = "cboAduana"
        Me.RequiredValidator1.SetRequired(Me.cboAduana, False)
        Me.cboAduana.Size = New System.Drawing.Size(215, 21)
        Me.cboAduana.TabIndex = 2
        '
        'lblAdu
        '
        Me.lblAdu.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblAdu.AutoSize = True
        Me.lblAdu.ForeColor = System.Drawing.Color.Black
        Me.lblAdu.Location = New System.Drawing.Point(45, 31)
        Me.lblAdu.Name = "lblAdu"
        Me.lblAdu.Size = New System.Drawing.Size(47, 13)
        Me.lblAdu.TabIndex = 1
        Me.lblAdu.Text = "Aduana"
        '
        'btnSIGInsertar
        '
        Me.btnSIGInsertar.AutoSize = True
        Me.btnSIGInsertar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSIGInsertar.ForeColor = System.Drawing.Color.Black
        Me.btnSIGInsertar.IconChar = FontAwesome.Sharp.IconChar.PlusCircle
        Me.btnSIGInsertar.IconColor = System.Drawing.Color.Black
        Me.btnSIGInsertar.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnSIGInsertar.IconSize = 28
        Me.btnSIGInsertar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSIGInsertar.Location = New System.Drawing.Point(300, 103)
        Me.btnSIGInsertar.Name = "btnSIGInsertar"
        Me.btnSIGInsertar.Size = New System.Drawing.Size(95, 36)
        Me.btnSIGInsertar.TabIndex = 8
        Me.btnSIGInsertar.Text = "Agregar"
        Me.btnSIGInsertar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSIGInsertar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSIGInsertar.UseVisualStyleBackColor = True
        '
        'txtDDJJSenasa
        '
        Me.txtDDJJSenasa.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtDDJJSenasa, True)
        Me.TextboxValidator1.SetDataType(Me.txtDDJJSenasa, DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtDDJJSenasa, "DDJJ Senasa")
        Me.txtDDJJSenasa.Location = New System.Drawing.Point(124, 99)
        Me.txtDDJJSenasa.MaxLength = 16
        Me.TextboxValidator1.SetMaxValue(Me.txtDDJJSenasa, "")
        Me.TextboxValidator1.SetMinValue(Me.txtDDJJSenasa, "")
        Me.txtDDJJSenasa.Name = "txtDDJJSenasa"
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtDDJJSenasa, "")
        Me.TextboxValidator1.SetRegularExpression(Me.txtDDJJSenasa, "")
        Me.TextboxValidator1.SetRequired(Me.txtDDJJSenasa, True)
        Me.txtDDJJSenasa.Size = New System.Drawing.Size(166, 20)
        Me.txtDDJJSenasa.TabIndex = 7
        '
        'lblDdjjsenasa
        '
        Me.lblDdjjsenasa.AutoSize = True
        Me.lblDdjjsenasa.Location = New System.Drawing.Point(45, 102)
        Me.lblDdjjsenasa.Name = "lblDdjjsenasa"
        Me.lblDdjjsenasa.Size = New System.Drawing.Size(62, 13)
        Me.lblDdjjsenasa.TabIndex = 6
        Me.lblDdjjsenasa.Text = "DDJJ Senasa"
        '
        'txtIDDT
        '
        Me.txtIDDT.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtIDDT, True)
        Me.TextboxValidator1.SetDataType(Me.txtIDDT, DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtIDDT, "Identificacion de la Declaracion")
        Me.txtIDDT.Location = New System.Drawing.Point(124, 64)
        Me.txtIDDT.MaxLength = 16
        Me.TextboxValidator1.SetMaxValue(Me.txtIDDT, "")
        Me.TextboxValidator1.SetMinValue(Me.txtIDDT, "")
        Me.txtIDDT.Name = "txtIDDT"
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtIDDT, "Campo invalido.")
        Me.TextboxValidator1.SetRegularExpression(Me.txtIDDT, "(([a-zA-Z0-9]){2}([a-zA-Z0-9\-]){3}-([a-zA-Z]){1}-([0-9]){6}-([a-zA-Z0-9]){1})|"& _ 
        "(^([a-zA-Z0-9\-]).+)")
        Me.TextboxValidator1.SetRequired(Me.txtIDDT, True)
        Me.txtIDDT.Size = New System.Drawing.Size(166, 20)
        Me.txtIDDT.TabIndex = 4
        '
        'btnIDDT
        '
        Me.btnIDDT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnIDDT.Location = New System.Drawing.Point(296, 63)
        Me.btnIDDT.Name = "btnIDDT"
        Me.btnIDDT.Size = New System.Drawing.Size(26, 23)
        Me.btnIDDT.TabIndex = 5
        Me.btnIDDT.Text = "..."
        Me.btnIDDT.UseVisualStyleBackColor = True
        '
        'lblIdent
        '
        Me.lblIdent.AutoSize = True
        Me.lblIdent.Location = New System.Drawing.Point(45, 67)
        Me.lblIdent.Name = "lblIdent"
        Me.lblIdent.Size = New System.Drawing.Size(68, 13)
        Me.lblIdent.TabIndex = 3
        Me.lblIdent.Text = "Identificacion"
        '
        'lvDeclarationToVincular
        '
        Me.lvDeclarationToVincular.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvDeclarationToVincular.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader14, Me.ColumnHeader15})
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.lvDeclarationToVincular, True)
        Me.RequiredValidator1.SetDisplayName(Me.lvDeclarationToVincular, "")
        Me.lvDeclarationToVincular.FullRowSelect = True
        Me.lvDeclarationToVincular.HideSelection = False
        Me.lvDeclarationToVincular.Location = New System.Drawing.Point(3, 176)
        Me.lvDeclarationToVincular.MultiSelect = False
        Me.lvDeclarationToVincular.Name = "lvDeclarationToVincular"
        Me.RequiredValidator1.SetRequired(Me.lvDeclarationToVincular, False)
        Me.lvDeclarationToVincular.Size = New System.Drawing.Size(719, 317)
        Me.lvDeclarationToVincular.TabIndex = 9
        Me.lvDeclarationToVincular.UseCompatibleStateImageBehavior = False
        Me.lvDeclarationToVincular.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Identificacion"
        Me.ColumnHeader1.Width = 155
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "DDJJ Senasa"
        Me.ColumnHeader12.Width = 123
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "CUIT Importador"
        Me.ColumnHeader13.Width = 150
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Razon Social Importador"
        Me.ColumnHeader8.Width = 191
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Fecha Oficializacion"
        Me.ColumnHeader9.Width = 137
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "Manifiesto Asociado"
        Me.ColumnHeader14.Width = 173
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "Tipo y Nro de Guia"
        Me.ColumnHeader15.Width = 181
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.AutoSize = True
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
        Me.btnSave.TabIndex = 11
        Me.btnSave.Text = "Vincular"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'tpConsultarSIG
        '
        Me.tpConsultarSIG.BackColor = System.Drawing.Color.White
        Me.tpConsultarSIG.Controls.Add(Me.btnExport)
        Me.tpConsultarSIG.Controls.Add(Me.btnDownload)
        Me.tpConsultarSIG.Controls.Add(Me.lblFilter)
        Me.tpConsultarSIG.Controls.Add(Me.btnRefresh)
        Me.tpConsultarSIG.Controls.Add(Me.btnShowStatus)
        Me.tpConsultarSIG.Controls.Add(Me.btnSendAfip)
        Me.tpConsultarSIG.Controls.Add(Me.btnStop)
        Me.tpConsultarSIG.Controls.Add(Me.txtFilter)
        Me.tpConsultarSIG.Controls.Add(Me.lvSenasaVincular)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.tpConsultarSIG, True)
        Me.RequiredValidator1.SetDisplayName(Me.tpConsultarSIG, "")
        Me.tpConsultarSIG.Location = New System.Drawing.Point(4, 22)
        Me.tpConsultarSIG.Name = "tpConsultarSIG"
        Me.tpConsultarSIG.Padding = New System.Windows.Forms.Padding(3)
        Me.RequiredValidator1.SetRequired(Me.tpConsultarSIG, False)
        Me.tpConsultarSIG.Size = New System.Drawing.Size(725, 547)
        Me.tpConsultarSIG.TabIndex = 0
        Me.tpConsultarSIG.Text = "Consultar Declaraciones"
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
        Me.btnExport.TabIndex = 27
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
        Me.btnDownload.Location = New System.Drawing.Point(397, 501)
        Me.btnDownload.Name = "btnDownload"
        Me.btnDownload.Size = New System.Drawing.Size(120, 40)
        Me.btnDownload.TabIndex = 17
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
        Me.lblFilter.Location = New System.Drawing.Point(520, 17)
        Me.lblFilter.Name = "lblFilter"
        Me.lblFilter.Size = New System.Drawing.Size(35, 13)
        Me.lblFilter.TabIndex = 12
        Me.lblFilter.Text = "Filtro:"
        '
        'btnRefresh
        '
        Me.btnRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRefresh.AutoSize = True
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefresh.ForeColor = System.Drawing.Color.Black
        Me.btnRefresh.IconChar = FontAwesome.Sharp.IconChar.SyncAlt
        Me.btnRefresh.IconColor = System.Drawing.Color.Black
        Me.btnRefresh.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnRefresh.IconSize = 28
        Me.btnRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefresh.Location = New System.Drawing.Point(298, 501)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(93, 40)
        Me.btnRefresh.TabIndex = 16
        Me.btnRefresh.Text = "Refrescar"
        Me.btnRefresh.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefresh.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'btnShowStatus
        '
        Me.btnShowStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnShowStatus.AutoSize = True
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
        Me.btnShowStatus.TabIndex = 15
        Me.btnShowStatus.Text = "Detalle"
        Me.btnShowStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnShowStatus.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnShowStatus.UseVisualStyleBackColor = True
        '
        'btnSendAfip
        '
        Me.btnSendAfip.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSendAfip.AutoSize = True
        Me.btnSendAfip.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSendAfip.ForeColor = System.Drawing.Color.Black
        Me.btnSendAfip.IconChar = FontAwesome.Sharp.IconChar.PaperPlane
        Me.btnSendAfip.IconColor = System.Drawing.Color.Black
        Me.btnSendAfip.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnSendAfip.IconSize = 28
        Me.btnSendAfip.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSendAfip.Location = New System.Drawing.Point(523, 501)
        Me.btnSendAfip.Name = "btnSendAfip"
        Me.btnSendAfip.Size = New System.Drawing.Size(100, 40)
        Me.btnSendAfip.TabIndex = 18
        Me.btnSendAfip.Text = "Vincular"
        Me.btnSendAfip.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSendAfip.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSendAfip.UseVisualStyleBackColor = True
        '
        'btnStop
        '
        Me.btnStop.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnStop.AutoSize = True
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
        Me.btnStop.TabIndex = 19
        Me.btnStop.Text = "Borrar"
        Me.btnStop.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStop.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnStop.UseVisualStyleBackColor = True
        '
        'txtFilter
        '
        Me.txtFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFilter.BackColor = System.Drawing.SystemColors.Window
        Me.txtFilter.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtFilter, True)
        Me.TextboxValidator1.SetDataType(Me.txtFilter, DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtFilter, "")
        Me.txtFilter.ForeColor = System.Drawing.Color.Black
        Me.txtFilter.Location = New System.Drawing.Point(579, 15)
        Me.txtFilter.MaxLength = 13
        Me.TextboxValidator1.SetMaxValue(Me.txtFilter, "")
        Me.TextboxValidator1.SetMinValue(Me.txtFilter, "")
        Me.txtFilter.Name = "txtFilter"
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtFilter, "")
        Me.TextboxValidator1.SetRegularExpression(Me.txtFilter, "")
        Me.TextboxValidator1.SetRequired(Me.txtFilter, False)
        Me.txtFilter.Size = New System.Drawing.Size(143, 20)
        Me.txtFilter.TabIndex = 13
        '
        'lvSenasaVincular
        '
        Me.lvSenasaVincular.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvSenasaVincular.CheckBoxes = True
        Me.lvSenasaVincular.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader11, Me.ColumnHeader6, Me.ColumnHeader7})
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.lvSenasaVincular, True)
        Me.RequiredValidator1.SetDisplayName(Me.lvSenasaVincular, "")
        Me.lvSenasaVincular.FullRowSelect = True
        Me.lvSenasaVincular.HideSelection = False
        Me.lvSenasaVincular.Location = New System.Drawing.Point(3, 48)
        Me.lvSenasaVincular.MultiSelect = False
        Me.lvSenasaVincular.Name = "lvSenasaVincular"
        Me.RequiredValidator1.SetRequired(Me.lvSenasaVincular, False)
        Me.lvSenasaVincular.Size = New System.Drawing.Size(719, 447)
        Me.lvSenasaVincular.TabIndex = 14
        Me.lvSenasaVincular.UseCompatibleStateImageBehavior = False
        Me.lvSenasaVincular.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Identificacion de la Declaracion"
        Me.ColumnHeader2.Width = 123
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Fecha Oficializacion"
        Me.ColumnHeader3.Width = 116
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "CUIT Importador"
        Me.ColumnHeader4.Width = 95
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Razon Social Importador"
        Me.ColumnHeader5.Width = 193
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "DDJJ Senasa"
        Me.ColumnHeader11.Width = 84
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Estado"
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Resultado"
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
        'SIGEmbalaje
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(733, 573)
        Me.Controls.Add(Me.TabControl)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me, True)
        Me.RequiredValidator1.SetDisplayName(Me, "")
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SIGEmbalaje"
        Me.RequiredValidator1.SetRequired(Me, False)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "SIG Embalaje"
        Me.TabControl.ResumeLayout(False)
        Me.tpVincularDeclaracion.ResumeLayout(False)
        Me.tpVincularDeclaracion.PerformLayout()
        Me.grpDec.ResumeLayout(False)
        Me.grpDec.PerformLayout()
        Me.tpConsultarSIG.ResumeLayout(False)
        Me.tpConsultarSIG.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl As TabControl
    Friend WithEvents tpConsultarSIG As TabPage
    Friend WithEvents btnSendAfip As FontAwesome.Sharp.IconButton
    Friend WithEvents btnStop As FontAwesome.Sharp.IconButton
    Friend WithEvents lvSenasaVincular As ListView
    Friend WithEvents tpVincularDeclaracion As TabPage
    Friend WithEvents btnSave As FontAwesome.Sharp.IconButton
    Friend WithEvents TextboxValidator1 As TextboxValidator
    Friend WithEvents ValidationManager1 As ValidationManager
    Friend WithEvents lvDeclarationToVincular As ListView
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
    Friend WithEvents btnRefresh As FontAwesome.Sharp.IconButton
    Friend WithEvents lblFilter As Label
    Friend WithEvents txtFilter As TextBox
    Friend WithEvents ColumnHeader11 As ColumnHeader
    Friend WithEvents txtDDJJSenasa As TextBox
    Friend WithEvents lblDdjjsenasa As Label
    Friend WithEvents btnSIGInsertar As FontAwesome.Sharp.IconButton
    Friend WithEvents ColumnHeader12 As ColumnHeader
    Friend WithEvents ColumnHeader13 As ColumnHeader
    Friend WithEvents ColumnHeader14 As ColumnHeader
    Friend WithEvents ColumnHeader15 As ColumnHeader
    Friend WithEvents cboAduana As ComboBox
    Friend WithEvents lblAdu As Label
    Friend WithEvents RequiredValidator1 As RequiredValidator
    Friend WithEvents btnDownload As FontAwesome.Sharp.IconButton
    Friend WithEvents btnExport As FontAwesome.Sharp.IconButton
End Class
