Partial Class ValueSheet
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ValueSheet))
        Me.PanelForm = New System.Windows.Forms.Panel()
        Me.PanelConceptos = New System.Windows.Forms.Panel()
        Me.btnSave = New FontAwesome.Sharp.IconButton()
        Me.gbFacturas = New System.Windows.Forms.GroupBox()
        Me.btnCargaRapidaFacturas = New FontAwesome.Sharp.IconButton()
        Me.dtpFacturasFecha = New System.Windows.Forms.DateTimePicker()
        Me.ContextMenuStripDeleteDate = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.BorrarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cboFacturasIndDescuento = New System.Windows.Forms.ComboBox()
        Me.lvFacturas = New System.Windows.Forms.ListView()
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btnFacturasBorrar = New FontAwesome.Sharp.IconButton()
        Me.btnFacturasInsertar = New FontAwesome.Sharp.IconButton()
        Me.lblFacturasIndDescuento = New System.Windows.Forms.Label()
        Me.lblFacturasFecha = New System.Windows.Forms.Label()
        Me.cboFacturas = New System.Windows.Forms.ComboBox()
        Me.lblFacturas = New System.Windows.Forms.Label()
        Me.gbConcepto = New System.Windows.Forms.GroupBox()
        Me.btnCargaRapidaConceptos = New FontAwesome.Sharp.IconButton()
        Me.lblImporteAjuste = New System.Windows.Forms.Label()
        Me.lblConcepto = New System.Windows.Forms.Label()
        Me.txtImporteAjuste = New System.Windows.Forms.TextBox()
        Me.lblTotalAjuDed = New System.Windows.Forms.Label()
        Me.lblAjuDed = New System.Windows.Forms.Label()
        Me.btnBorarAjuste = New FontAwesome.Sharp.IconButton()
        Me.btnInsertarAjuste = New FontAwesome.Sharp.IconButton()
        Me.lblTotalAjuInc = New System.Windows.Forms.Label()
        Me.cboAjusteIncDed = New System.Windows.Forms.ComboBox()
        Me.lblAjuInc = New System.Windows.Forms.Label()
        Me.lvConcepto = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txt10Explicaciones = New System.Windows.Forms.TextBox()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.rb10bNo = New System.Windows.Forms.RadioButton()
        Me.ContextMenuStripDeleteCheck = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DesmarcarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.rb10bSi = New System.Windows.Forms.RadioButton()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.rb9bNo = New System.Windows.Forms.RadioButton()
        Me.rb9bSi = New System.Windows.Forms.RadioButton()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.rb8bNo = New System.Windows.Forms.RadioButton()
        Me.rb8bSi = New System.Windows.Forms.RadioButton()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.rb8aNo = New System.Windows.Forms.RadioButton()
        Me.rb8aSi = New System.Windows.Forms.RadioButton()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.rb8cNo = New System.Windows.Forms.RadioButton()
        Me.rb8cSi = New System.Windows.Forms.RadioButton()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.rb9aNo = New System.Windows.Forms.RadioButton()
        Me.rb9aSi = New System.Windows.Forms.RadioButton()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txt8Explicaciones = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txt9Explicaciones = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.rb10aNo = New System.Windows.Forms.RadioButton()
        Me.rb10aSi = New System.Windows.Forms.RadioButton()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.txt11Explicaciones = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Panel19 = New System.Windows.Forms.Panel()
        Me.txtLugarImportacion = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txtVendedor = New System.Windows.Forms.TextBox()
        Me.txtDomicilioVendedor = New System.Windows.Forms.TextBox()
        Me.lblDomicilioVendedor = New System.Windows.Forms.Label()
        Me.cboNivelVendedor = New System.Windows.Forms.ComboBox()
        Me.lblNivelVendedor = New System.Windows.Forms.Label()
        Me.lblTituloInfo = New System.Windows.Forms.Label()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblDomicilioImpoInfo = New System.Windows.Forms.Label()
        Me.lblDomicilioImpo = New System.Windows.Forms.Label()
        Me.cboNivelImpo = New System.Windows.Forms.ComboBox()
        Me.lblNivelImpo = New System.Windows.Forms.Label()
        Me.lblImpoName = New System.Windows.Forms.Label()
        Me.txtContratoVtaNumero = New System.Windows.Forms.TextBox()
        Me.dtpContratoVtaFecha = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtContratoVtaRealizacion = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.rbContratoVtaNo = New System.Windows.Forms.RadioButton()
        Me.rbContratoVtaSi = New System.Windows.Forms.RadioButton()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.rbConsultaClasNo = New System.Windows.Forms.RadioButton()
        Me.rbConsultaClasSi = New System.Windows.Forms.RadioButton()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.rbResolucionAduaneraNo = New System.Windows.Forms.RadioButton()
        Me.rbResolucionAduaneraSi = New System.Windows.Forms.RadioButton()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtConsultaClasResolucion = New System.Windows.Forms.TextBox()
        Me.txtResolucionAduaneraNumero = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.dtpResolucionAduaneraFecha = New System.Windows.Forms.DateTimePicker()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.rbResolucionAduaneraEscNo = New System.Windows.Forms.RadioButton()
        Me.rbResolucionAduaneraEscSi = New System.Windows.Forms.RadioButton()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtResolucionAduaneraDisp = New System.Windows.Forms.TextBox()
        Me.cboCondicionVta = New System.Windows.Forms.ComboBox()
        Me.tpConsultarHojaValor = New System.Windows.Forms.TabPage()
        Me.btnExport = New FontAwesome.Sharp.IconButton()
        Me.lblFilter = New System.Windows.Forms.Label()
        Me.txtFilter = New System.Windows.Forms.TextBox()
        Me.btnRefresh = New FontAwesome.Sharp.IconButton()
        Me.btnOficialiceToAfip = New FontAwesome.Sharp.IconButton()
        Me.btnDownload = New FontAwesome.Sharp.IconButton()
        Me.btnSendAfip = New FontAwesome.Sharp.IconButton()
        Me.btnContinue = New FontAwesome.Sharp.IconButton()
        Me.btnStop = New FontAwesome.Sharp.IconButton()
        Me.lvHDV = New System.Windows.Forms.ListView()
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader23 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader21 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.tpRegistrarHojaValor = New System.Windows.Forms.TabPage()
        Me.btnCargaRapidaVendedor = New FontAwesome.Sharp.IconButton()
        Me.lblHoja = New System.Windows.Forms.Label()
        Me.btnNext = New FontAwesome.Sharp.IconButton()
        Me.btnLast = New FontAwesome.Sharp.IconButton()
        Me.btnNueva = New FontAwesome.Sharp.IconButton()
        Me.grpDec = New System.Windows.Forms.GroupBox()
        Me.cboAduana = New System.Windows.Forms.ComboBox()
        Me.lblAdu = New System.Windows.Forms.Label()
        Me.lblEstado = New System.Windows.Forms.Label()
        Me.txtIDDT = New System.Windows.Forms.TextBox()
        Me.btnIDDT = New System.Windows.Forms.Button()
        Me.lblIdent = New System.Windows.Forms.Label()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TextboxValidator1 = New WelbeTo.TextboxValidator(Me.components)
        Me.ValidationManager1 = New WelbeTo.ValidationManager(Me.components)
        Me.RequiredValidator1 = New WelbeTo.RequiredValidator(Me.components)
        Me.PanelForm.SuspendLayout()
        Me.PanelConceptos.SuspendLayout()
        Me.gbFacturas.SuspendLayout()
        Me.ContextMenuStripDeleteDate.SuspendLayout()
        Me.gbConcepto.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.ContextMenuStripDeleteCheck.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.Panel19.SuspendLayout()
        Me.TableLayoutPanel.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.tpConsultarHojaValor.SuspendLayout()
        Me.tpRegistrarHojaValor.SuspendLayout()
        Me.grpDec.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelForm
        '
        Me.PanelForm.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.PanelForm.AutoScroll = True
        Me.PanelForm.Controls.Add(Me.PanelConceptos)
        Me.PanelForm.Controls.Add(Me.TableLayoutPanel1)
        Me.PanelForm.Controls.Add(Me.TableLayoutPanel)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.PanelForm, True)
        Me.RequiredValidator1.SetDisplayName(Me.PanelForm, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.PanelForm.Location = New System.Drawing.Point(-3, 140)
        Me.PanelForm.Name = Global.WelbeTo.My.Resources.Resources.PanelForm_Name
        Me.RequiredValidator1.SetRequired(Me.PanelForm, False)
        Me.PanelForm.Size = New System.Drawing.Size(730, 406)
        Me.PanelForm.TabIndex = 0
        Me.PanelForm.Visible = False
        '
        'PanelConceptos
        '
        Me.PanelConceptos.Controls.Add(Me.btnSave)
        Me.PanelConceptos.Controls.Add(Me.gbFacturas)
        Me.PanelConceptos.Controls.Add(Me.gbConcepto)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.PanelConceptos, True)
        Me.RequiredValidator1.SetDisplayName(Me.PanelConceptos, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.PanelConceptos.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelConceptos.Location = New System.Drawing.Point(0, 1447)
        Me.PanelConceptos.Name = Global.WelbeTo.My.Resources.Resources.PanelConceptos_Name
        Me.RequiredValidator1.SetRequired(Me.PanelConceptos, False)
        Me.PanelConceptos.Size = New System.Drawing.Size(713, 628)
        Me.PanelConceptos.TabIndex = 109
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.ForeColor = System.Drawing.Color.Black
        Me.btnSave.IconChar = FontAwesome.Sharp.IconChar.Save
        Me.btnSave.IconColor = System.Drawing.Color.Black
        Me.btnSave.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnSave.IconSize = 28
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.Location = New System.Drawing.Point(602, 572)
        Me.btnSave.Name = Global.WelbeTo.My.Resources.Resources.btnSave_Name
        Me.btnSave.Size = New System.Drawing.Size(90, 40)
        Me.btnSave.TabIndex = 134
        Me.btnSave.Text = Global.WelbeTo.My.Resources.Resources.btnSave_Text
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'gbFacturas
        '
        Me.gbFacturas.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.gbFacturas.Controls.Add(Me.btnCargaRapidaFacturas)
        Me.gbFacturas.Controls.Add(Me.dtpFacturasFecha)
        Me.gbFacturas.Controls.Add(Me.cboFacturasIndDescuento)
        Me.gbFacturas.Controls.Add(Me.lvFacturas)
        Me.gbFacturas.Controls.Add(Me.btnFacturasBorrar)
        Me.gbFacturas.Controls.Add(Me.btnFacturasInsertar)
        Me.gbFacturas.Controls.Add(Me.lblFacturasIndDescuento)
        Me.gbFacturas.Controls.Add(Me.lblFacturasFecha)
        Me.gbFacturas.Controls.Add(Me.cboFacturas)
        Me.gbFacturas.Controls.Add(Me.lblFacturas)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.gbFacturas, True)
        Me.RequiredValidator1.SetDisplayName(Me.gbFacturas, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.gbFacturas.Location = New System.Drawing.Point(19, 295)
        Me.gbFacturas.Name = Global.WelbeTo.My.Resources.Resources.gbFacturas_Name
        Me.RequiredValidator1.SetRequired(Me.gbFacturas, False)
        Me.gbFacturas.Size = New System.Drawing.Size(673, 271)
        Me.gbFacturas.TabIndex = 123
        Me.gbFacturas.TabStop = False
        Me.gbFacturas.Text = Global.WelbeTo.My.Resources.Resources.gbFacturas_Text
        '
        'btnCargaRapidaFacturas
        '
        Me.btnCargaRapidaFacturas.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCargaRapidaFacturas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCargaRapidaFacturas.ForeColor = System.Drawing.Color.Black
        Me.btnCargaRapidaFacturas.IconChar = FontAwesome.Sharp.IconChar.TachometerAlt
        Me.btnCargaRapidaFacturas.IconColor = System.Drawing.Color.Black
        Me.btnCargaRapidaFacturas.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnCargaRapidaFacturas.IconSize = 28
        Me.btnCargaRapidaFacturas.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCargaRapidaFacturas.Location = New System.Drawing.Point(505, 12)
        Me.btnCargaRapidaFacturas.Name = Global.WelbeTo.My.Resources.Resources.btnCargaRapidaFacturas_Name
        Me.btnCargaRapidaFacturas.Size = New System.Drawing.Size(121, 40)
        Me.btnCargaRapidaFacturas.TabIndex = 126
        Me.btnCargaRapidaFacturas.Text = Global.WelbeTo.My.Resources.Resources.btnCargaRapidaFacturas_Text
        Me.btnCargaRapidaFacturas.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCargaRapidaFacturas.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCargaRapidaFacturas.UseVisualStyleBackColor = True
        Me.btnCargaRapidaFacturas.Visible = False
        '
        'dtpFacturasFecha
        '
        Me.dtpFacturasFecha.ContextMenuStrip = Me.ContextMenuStripDeleteDate
        Me.dtpFacturasFecha.CustomFormat = Global.WelbeTo.My.Resources.Resources.DATE_FORMAT
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.dtpFacturasFecha, True)
        Me.RequiredValidator1.SetDisplayName(Me.dtpFacturasFecha, Global.WelbeTo.My.Resources.Resources.dtpFacturasFecha_DisplayName)
        Me.dtpFacturasFecha.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFacturasFecha.Location = New System.Drawing.Point(106, 45)
        Me.dtpFacturasFecha.MaxDate = New Date(3000, 12, 31, 0, 0, 0, 0)
        Me.dtpFacturasFecha.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.dtpFacturasFecha.Name = Global.WelbeTo.My.Resources.Resources.dtpFacturasFecha_Name
        Me.RequiredValidator1.SetRequired(Me.dtpFacturasFecha, False)
        Me.dtpFacturasFecha.Size = New System.Drawing.Size(116, 20)
        Me.dtpFacturasFecha.TabIndex = 128
        '
        'ContextMenuStripDeleteDate
        '
        Me.ContextMenuStripDeleteDate.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BorrarToolStripMenuItem})
        Me.ContextMenuStripDeleteDate.Name = Global.WelbeTo.My.Resources.Resources.ContextMenuStripDeleteDate_Name
        Me.ContextMenuStripDeleteDate.Size = New System.Drawing.Size(107, 26)
        '
        'BorrarToolStripMenuItem
        '
        Me.BorrarToolStripMenuItem.Name = Global.WelbeTo.My.Resources.Resources.BorrarToolStripMenuItem_Name
        Me.BorrarToolStripMenuItem.Size = New System.Drawing.Size(106, 22)
        Me.BorrarToolStripMenuItem.Text = Global.WelbeTo.My.Resources.Resources.BorrarToolStripMenuItem_Text
        '
        'cboFacturasIndDescuento
        '
        Me.cboFacturasIndDescuento.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboFacturasIndDescuento.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.cboFacturasIndDescuento, True)
        Me.RequiredValidator1.SetDisplayName(Me.cboFacturasIndDescuento, Global.WelbeTo.My.Resources.Resources.cboFacturasIndDescuento_DisplayName)
        Me.cboFacturasIndDescuento.FormattingEnabled = True
        Me.cboFacturasIndDescuento.Items.AddRange(New Object() {Global.WelbeTo.My.Resources.Resources.YES, Global.WelbeTo.My.Resources.Resources.NO})
        Me.cboFacturasIndDescuento.Location = New System.Drawing.Point(221, 74)
        Me.cboFacturasIndDescuento.Name = Global.WelbeTo.My.Resources.Resources.cboFacturasIndDescuento_Name
        Me.RequiredValidator1.SetRequired(Me.cboFacturasIndDescuento, False)
        Me.cboFacturasIndDescuento.Size = New System.Drawing.Size(172, 21)
        Me.cboFacturasIndDescuento.TabIndex = 130
        '
        'lvFacturas
        '
        Me.lvFacturas.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8})
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.lvFacturas, True)
        Me.RequiredValidator1.SetDisplayName(Me.lvFacturas, Global.WelbeTo.My.Resources.Resources.gbFacturas_Text)
        Me.lvFacturas.FullRowSelect = True
        Me.lvFacturas.HideSelection = False
        Me.lvFacturas.Location = New System.Drawing.Point(51, 109)
        Me.lvFacturas.MultiSelect = False
        Me.lvFacturas.Name = Global.WelbeTo.My.Resources.Resources.lvFacturas_Name
        Me.RequiredValidator1.SetRequired(Me.lvFacturas, False)
        Me.lvFacturas.Size = New System.Drawing.Size(575, 142)
        Me.lvFacturas.TabIndex = 133
        Me.lvFacturas.UseCompatibleStateImageBehavior = False
        Me.lvFacturas.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = Global.WelbeTo.My.Resources.Resources.ColumnHeader6_Text
        Me.ColumnHeader6.Width = 93
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = Global.WelbeTo.My.Resources.Resources.ColumnHeader7_Text
        Me.ColumnHeader7.Width = 122
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = Global.WelbeTo.My.Resources.Resources.ColumnHeader8_Text
        Me.ColumnHeader8.Width = 91
        '
        'btnFacturasBorrar
        '
        Me.btnFacturasBorrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFacturasBorrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFacturasBorrar.ForeColor = System.Drawing.Color.Black
        Me.btnFacturasBorrar.IconChar = FontAwesome.Sharp.IconChar.MinusCircle
        Me.btnFacturasBorrar.IconColor = System.Drawing.Color.Black
        Me.btnFacturasBorrar.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnFacturasBorrar.IconSize = 28
        Me.btnFacturasBorrar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFacturasBorrar.Location = New System.Drawing.Point(531, 67)
        Me.btnFacturasBorrar.Name = Global.WelbeTo.My.Resources.Resources.btnFacturasBorrar_Name
        Me.btnFacturasBorrar.Size = New System.Drawing.Size(95, 36)
        Me.btnFacturasBorrar.TabIndex = 132
        Me.btnFacturasBorrar.Text = Global.WelbeTo.My.Resources.Resources.btnFacturasBorrar_Text
        Me.btnFacturasBorrar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFacturasBorrar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnFacturasBorrar.UseVisualStyleBackColor = True
        '
        'btnFacturasInsertar
        '
        Me.btnFacturasInsertar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFacturasInsertar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFacturasInsertar.ForeColor = System.Drawing.Color.Black
        Me.btnFacturasInsertar.IconChar = FontAwesome.Sharp.IconChar.PlusCircle
        Me.btnFacturasInsertar.IconColor = System.Drawing.Color.Black
        Me.btnFacturasInsertar.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnFacturasInsertar.IconSize = 28
        Me.btnFacturasInsertar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFacturasInsertar.Location = New System.Drawing.Point(430, 67)
        Me.btnFacturasInsertar.Name = Global.WelbeTo.My.Resources.Resources.btnFacturasInsertar_Name
        Me.btnFacturasInsertar.Size = New System.Drawing.Size(95, 36)
        Me.btnFacturasInsertar.TabIndex = 131
        Me.btnFacturasInsertar.Text = Global.WelbeTo.My.Resources.Resources.btnFacturasInsertar_Text
        Me.btnFacturasInsertar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFacturasInsertar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnFacturasInsertar.UseVisualStyleBackColor = True
        '
        'lblFacturasIndDescuento
        '
        Me.lblFacturasIndDescuento.AutoSize = True
        Me.lblFacturasIndDescuento.Location = New System.Drawing.Point(47, 77)
        Me.lblFacturasIndDescuento.Name = Global.WelbeTo.My.Resources.Resources.lblFacturasIndDescuento_Name
        Me.lblFacturasIndDescuento.Size = New System.Drawing.Size(159, 13)
        Me.lblFacturasIndDescuento.TabIndex = 129
        Me.lblFacturasIndDescuento.Text = Global.WelbeTo.My.Resources.Resources.lblFacturasIndDescuento_Text
        '
        'lblFacturasFecha
        '
        Me.lblFacturasFecha.AutoSize = True
        Me.lblFacturasFecha.Location = New System.Drawing.Point(47, 51)
        Me.lblFacturasFecha.Name = Global.WelbeTo.My.Resources.Resources.lblFacturasFecha_Name
        Me.lblFacturasFecha.Size = New System.Drawing.Size(42, 13)
        Me.lblFacturasFecha.TabIndex = 127
        Me.lblFacturasFecha.Text = Global.WelbeTo.My.Resources.Resources.lblFacturasFecha_Text
        '
        'cboFacturas
        '
        Me.cboFacturas.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboFacturas.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.cboFacturas, True)
        Me.RequiredValidator1.SetDisplayName(Me.cboFacturas, Global.WelbeTo.My.Resources.Resources.gbFacturas_Text)
        Me.cboFacturas.FormattingEnabled = True
        Me.cboFacturas.Location = New System.Drawing.Point(106, 20)
        Me.cboFacturas.Name = Global.WelbeTo.My.Resources.Resources.cboFacturas_Name
        Me.RequiredValidator1.SetRequired(Me.cboFacturas, False)
        Me.cboFacturas.Size = New System.Drawing.Size(390, 21)
        Me.cboFacturas.TabIndex = 125
        '
        'lblFacturas
        '
        Me.lblFacturas.AutoSize = True
        Me.lblFacturas.Location = New System.Drawing.Point(47, 23)
        Me.lblFacturas.Name = Global.WelbeTo.My.Resources.Resources.lblFacturas_Name
        Me.lblFacturas.Size = New System.Drawing.Size(48, 13)
        Me.lblFacturas.TabIndex = 124
        Me.lblFacturas.Text = Global.WelbeTo.My.Resources.Resources.gbFacturas_Text
        '
        'gbConcepto
        '
        Me.gbConcepto.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.gbConcepto.Controls.Add(Me.btnCargaRapidaConceptos)
        Me.gbConcepto.Controls.Add(Me.lblImporteAjuste)
        Me.gbConcepto.Controls.Add(Me.lblConcepto)
        Me.gbConcepto.Controls.Add(Me.txtImporteAjuste)
        Me.gbConcepto.Controls.Add(Me.lblTotalAjuDed)
        Me.gbConcepto.Controls.Add(Me.lblAjuDed)
        Me.gbConcepto.Controls.Add(Me.btnBorarAjuste)
        Me.gbConcepto.Controls.Add(Me.btnInsertarAjuste)
        Me.gbConcepto.Controls.Add(Me.lblTotalAjuInc)
        Me.gbConcepto.Controls.Add(Me.cboAjusteIncDed)
        Me.gbConcepto.Controls.Add(Me.lblAjuInc)
        Me.gbConcepto.Controls.Add(Me.lvConcepto)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.gbConcepto, True)
        Me.RequiredValidator1.SetDisplayName(Me.gbConcepto, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.gbConcepto.Location = New System.Drawing.Point(19, 12)
        Me.gbConcepto.Name = Global.WelbeTo.My.Resources.Resources.gbConcepto_Name
        Me.RequiredValidator1.SetRequired(Me.gbConcepto, False)
        Me.gbConcepto.Size = New System.Drawing.Size(673, 277)
        Me.gbConcepto.TabIndex = 110
        Me.gbConcepto.TabStop = False
        Me.gbConcepto.Text = Global.WelbeTo.My.Resources.Resources.gbConcepto_Text
        '
        'btnCargaRapidaConceptos
        '
        Me.btnCargaRapidaConceptos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCargaRapidaConceptos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCargaRapidaConceptos.ForeColor = System.Drawing.Color.Black
        Me.btnCargaRapidaConceptos.IconChar = FontAwesome.Sharp.IconChar.TachometerAlt
        Me.btnCargaRapidaConceptos.IconColor = System.Drawing.Color.Black
        Me.btnCargaRapidaConceptos.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnCargaRapidaConceptos.IconSize = 28
        Me.btnCargaRapidaConceptos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCargaRapidaConceptos.Location = New System.Drawing.Point(504, 28)
        Me.btnCargaRapidaConceptos.Name = Global.WelbeTo.My.Resources.Resources.btnCargaRapidaConceptos_Name
        Me.btnCargaRapidaConceptos.Size = New System.Drawing.Size(122, 40)
        Me.btnCargaRapidaConceptos.TabIndex = 115
        Me.btnCargaRapidaConceptos.Text = Global.WelbeTo.My.Resources.Resources.btnCargaRapidaConceptos_Text
        Me.btnCargaRapidaConceptos.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCargaRapidaConceptos.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCargaRapidaConceptos.UseVisualStyleBackColor = True
        Me.btnCargaRapidaConceptos.Visible = False
        '
        'lblImporteAjuste
        '
        Me.lblImporteAjuste.AutoSize = True
        Me.lblImporteAjuste.Location = New System.Drawing.Point(51, 113)
        Me.lblImporteAjuste.Name = Global.WelbeTo.My.Resources.Resources.lblImporteAjuste_Name
        Me.lblImporteAjuste.Size = New System.Drawing.Size(45, 13)
        Me.lblImporteAjuste.TabIndex = 118
        Me.lblImporteAjuste.Text = Global.WelbeTo.My.Resources.Resources.FIELD_IMPORTE
        Me.lblImporteAjuste.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblConcepto
        '
        Me.lblConcepto.AutoSize = True
        Me.lblConcepto.Location = New System.Drawing.Point(51, 84)
        Me.lblConcepto.Name = Global.WelbeTo.My.Resources.Resources.lblConcepto_Name
        Me.lblConcepto.Size = New System.Drawing.Size(56, 13)
        Me.lblConcepto.TabIndex = 116
        Me.lblConcepto.Text = Global.WelbeTo.My.Resources.Resources.lblConcepto_Text
        Me.lblConcepto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtImporteAjuste
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtImporteAjuste, True)
        Me.TextboxValidator1.SetDataType(Me.txtImporteAjuste, WelbeTo.DataTypeConstants.[Decimal])
        Me.TextboxValidator1.SetDisplayName(Me.txtImporteAjuste, Global.WelbeTo.My.Resources.Resources.txtImporteAjuste_DisplayName)
        Me.txtImporteAjuste.Location = New System.Drawing.Point(187, 110)
        Me.txtImporteAjuste.MaxLength = 201
        Me.TextboxValidator1.SetMaxValue(Me.txtImporteAjuste, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.TextboxValidator1.SetMinValue(Me.txtImporteAjuste, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_MINVALUE)
        Me.txtImporteAjuste.Name = Global.WelbeTo.My.Resources.Resources.txtImporteAjuste_Name
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtImporteAjuste, Global.WelbeTo.My.Resources.Resources.REGEX_NUMERIC_ERRMSG)
        Me.TextboxValidator1.SetRegularExpression(Me.txtImporteAjuste, Global.WelbeTo.My.Resources.Resources.REGEX_NUMERIC)
        Me.TextboxValidator1.SetRequired(Me.txtImporteAjuste, False)
        Me.txtImporteAjuste.Size = New System.Drawing.Size(171, 20)
        Me.txtImporteAjuste.TabIndex = 119
        '
        'lblTotalAjuDed
        '
        Me.lblTotalAjuDed.AutoSize = True
        Me.lblTotalAjuDed.Location = New System.Drawing.Point(184, 55)
        Me.lblTotalAjuDed.Name = Global.WelbeTo.My.Resources.Resources.lblTotalAjuDed_Name
        Me.lblTotalAjuDed.Size = New System.Drawing.Size(43, 13)
        Me.lblTotalAjuDed.TabIndex = 114
        Me.lblTotalAjuDed.Text = Global.WelbeTo.My.Resources.Resources.GENERIC_TOTAL
        '
        'lblAjuDed
        '
        Me.lblAjuDed.AutoSize = True
        Me.lblAjuDed.Location = New System.Drawing.Point(51, 55)
        Me.lblAjuDed.Name = Global.WelbeTo.My.Resources.Resources.lblAjuDed_Name
        Me.lblAjuDed.Size = New System.Drawing.Size(115, 13)
        Me.lblAjuDed.TabIndex = 113
        Me.lblAjuDed.Text = Global.WelbeTo.My.Resources.Resources.lblAjuDed_Text
        '
        'btnBorarAjuste
        '
        Me.btnBorarAjuste.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBorarAjuste.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBorarAjuste.ForeColor = System.Drawing.Color.Black
        Me.btnBorarAjuste.IconChar = FontAwesome.Sharp.IconChar.MinusCircle
        Me.btnBorarAjuste.IconColor = System.Drawing.Color.Black
        Me.btnBorarAjuste.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnBorarAjuste.IconSize = 28
        Me.btnBorarAjuste.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBorarAjuste.Location = New System.Drawing.Point(531, 110)
        Me.btnBorarAjuste.Name = Global.WelbeTo.My.Resources.Resources.btnBorarAjuste_Name
        Me.btnBorarAjuste.Size = New System.Drawing.Size(95, 36)
        Me.btnBorarAjuste.TabIndex = 121
        Me.btnBorarAjuste.Text = Global.WelbeTo.My.Resources.Resources.btnFacturasBorrar_Text
        Me.btnBorarAjuste.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBorarAjuste.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnBorarAjuste.UseVisualStyleBackColor = True
        '
        'btnInsertarAjuste
        '
        Me.btnInsertarAjuste.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnInsertarAjuste.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInsertarAjuste.ForeColor = System.Drawing.Color.Black
        Me.btnInsertarAjuste.IconChar = FontAwesome.Sharp.IconChar.PlusCircle
        Me.btnInsertarAjuste.IconColor = System.Drawing.Color.Black
        Me.btnInsertarAjuste.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnInsertarAjuste.IconSize = 28
        Me.btnInsertarAjuste.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnInsertarAjuste.Location = New System.Drawing.Point(430, 110)
        Me.btnInsertarAjuste.Name = Global.WelbeTo.My.Resources.Resources.btnInsertarAjuste_Name
        Me.btnInsertarAjuste.Size = New System.Drawing.Size(95, 36)
        Me.btnInsertarAjuste.TabIndex = 120
        Me.btnInsertarAjuste.Text = Global.WelbeTo.My.Resources.Resources.btnFacturasInsertar_Text
        Me.btnInsertarAjuste.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnInsertarAjuste.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnInsertarAjuste.UseVisualStyleBackColor = True
        '
        'lblTotalAjuInc
        '
        Me.lblTotalAjuInc.AutoSize = True
        Me.lblTotalAjuInc.Location = New System.Drawing.Point(184, 29)
        Me.lblTotalAjuInc.Name = Global.WelbeTo.My.Resources.Resources.lblTotalAjuInc_Name
        Me.lblTotalAjuInc.Size = New System.Drawing.Size(43, 13)
        Me.lblTotalAjuInc.TabIndex = 112
        Me.lblTotalAjuInc.Text = Global.WelbeTo.My.Resources.Resources.GENERIC_TOTAL
        '
        'cboAjusteIncDed
        '
        Me.cboAjusteIncDed.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboAjusteIncDed.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.cboAjusteIncDed, True)
        Me.RequiredValidator1.SetDisplayName(Me.cboAjusteIncDed, Global.WelbeTo.My.Resources.Resources.cboAjusteIncDed_DisplayName)
        Me.cboAjusteIncDed.FormattingEnabled = True
        Me.cboAjusteIncDed.Location = New System.Drawing.Point(187, 81)
        Me.cboAjusteIncDed.Name = Global.WelbeTo.My.Resources.Resources.cboAjusteIncDed_Name
        Me.RequiredValidator1.SetRequired(Me.cboAjusteIncDed, False)
        Me.cboAjusteIncDed.Size = New System.Drawing.Size(439, 21)
        Me.cboAjusteIncDed.TabIndex = 116
        '
        'lblAjuInc
        '
        Me.lblAjuInc.AutoSize = True
        Me.lblAjuInc.Location = New System.Drawing.Point(51, 29)
        Me.lblAjuInc.Name = Global.WelbeTo.My.Resources.Resources.lblAjuInc_Name
        Me.lblAjuInc.Size = New System.Drawing.Size(106, 13)
        Me.lblAjuInc.TabIndex = 111
        Me.lblAjuInc.Text = Global.WelbeTo.My.Resources.Resources.lblAjuInc_Text
        '
        'lvConcepto
        '
        Me.lvConcepto.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.lvConcepto, True)
        Me.RequiredValidator1.SetDisplayName(Me.lvConcepto, Global.WelbeTo.My.Resources.Resources.gbConcepto_Text)
        Me.lvConcepto.FullRowSelect = True
        Me.lvConcepto.HideSelection = False
        Me.lvConcepto.Location = New System.Drawing.Point(51, 152)
        Me.lvConcepto.MultiSelect = False
        Me.lvConcepto.Name = Global.WelbeTo.My.Resources.Resources.lvConcepto_Name
        Me.RequiredValidator1.SetRequired(Me.lvConcepto, False)
        Me.lvConcepto.Size = New System.Drawing.Size(575, 115)
        Me.lvConcepto.TabIndex = 122
        Me.lvConcepto.UseCompatibleStateImageBehavior = False
        Me.lvConcepto.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = Global.WelbeTo.My.Resources.Resources.cboAjusteIncDed_DisplayName
        Me.ColumnHeader1.Width = 98
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = Global.WelbeTo.My.Resources.Resources.ColumnHeader3_Text
        Me.ColumnHeader3.Width = 113
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = Global.WelbeTo.My.Resources.Resources.ColumnHeader4_Text
        Me.ColumnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader4.Width = 134
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.OutsetPartial
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 76.06602!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 23.93398!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel16, 0, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel15, 1, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel11, 1, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel8, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label22, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label23, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel7, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label24, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel9, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel10, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label25, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel12, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label27, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label28, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label29, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel13, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.Label31, 0, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel14, 1, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.Label32, 0, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.Label33, 0, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.Label36, 0, 13)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel18, 0, 14)
        Me.TableLayoutPanel1.Controls.Add(Me.Label37, 0, 15)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel19, 0, 16)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.TableLayoutPanel1, True)
        Me.RequiredValidator1.SetDisplayName(Me.TableLayoutPanel1, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 690)
        Me.TableLayoutPanel1.Name = Global.WelbeTo.My.Resources.Resources.TableLayoutPanel1_Name
        Me.RequiredValidator1.SetRequired(Me.TableLayoutPanel1, False)
        Me.TableLayoutPanel1.RowCount = 17
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(713, 757)
        Me.TableLayoutPanel1.TabIndex = 59
        '
        'Panel16
        '
        Me.Panel16.Controls.Add(Me.Label34)
        Me.Panel16.Controls.Add(Me.txt10Explicaciones)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.Panel16, True)
        Me.RequiredValidator1.SetDisplayName(Me.Panel16, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.Panel16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel16.Location = New System.Drawing.Point(6, 502)
        Me.Panel16.Name = Global.WelbeTo.My.Resources.Resources.Panel16_Name
        Me.RequiredValidator1.SetRequired(Me.Panel16, False)
        Me.Panel16.Size = New System.Drawing.Size(529, 64)
        Me.Panel16.TabIndex = 97
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(5, 6)
        Me.Label34.Name = Global.WelbeTo.My.Resources.Resources.Label34_Name
        Me.Label34.Size = New System.Drawing.Size(519, 26)
        Me.Label34.TabIndex = 98
        Me.Label34.Text = Global.WelbeTo.My.Resources.Resources.Label34_Text
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt10Explicaciones
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txt10Explicaciones, True)
        Me.TextboxValidator1.SetDataType(Me.txt10Explicaciones, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txt10Explicaciones, Global.WelbeTo.My.Resources.Resources.EXPLICATION)
        Me.txt10Explicaciones.Location = New System.Drawing.Point(7, 37)
        Me.txt10Explicaciones.MaxLength = 200
        Me.TextboxValidator1.SetMaxValue(Me.txt10Explicaciones, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.TextboxValidator1.SetMinValue(Me.txt10Explicaciones, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.txt10Explicaciones.Name = Global.WelbeTo.My.Resources.Resources.txt10Explicaciones_Name
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txt10Explicaciones, Global.WelbeTo.My.Resources.Resources.REGEX_VALID_ERRMSG)
        Me.TextboxValidator1.SetRegularExpression(Me.txt10Explicaciones, Global.WelbeTo.My.Resources.Resources.REGEX_VALID)
        Me.TextboxValidator1.SetRequired(Me.txt10Explicaciones, False)
        Me.txt10Explicaciones.Size = New System.Drawing.Size(495, 20)
        Me.txt10Explicaciones.TabIndex = 99
        '
        'Panel15
        '
        Me.Panel15.Controls.Add(Me.rb10bNo)
        Me.Panel15.Controls.Add(Me.rb10bSi)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.Panel15, True)
        Me.RequiredValidator1.SetDisplayName(Me.Panel15, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.Panel15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel15.Location = New System.Drawing.Point(544, 464)
        Me.Panel15.Name = Global.WelbeTo.My.Resources.Resources.Panel15_Name
        Me.RequiredValidator1.SetRequired(Me.Panel15, False)
        Me.Panel15.Size = New System.Drawing.Size(163, 29)
        Me.Panel15.TabIndex = 94
        '
        'rb10bNo
        '
        Me.rb10bNo.AutoSize = True
        Me.rb10bNo.ContextMenuStrip = Me.ContextMenuStripDeleteCheck
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.rb10bNo, True)
        Me.RequiredValidator1.SetDisplayName(Me.rb10bNo, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.rb10bNo.Location = New System.Drawing.Point(90, 5)
        Me.rb10bNo.Name = Global.WelbeTo.My.Resources.Resources.rb10bNo_Name
        Me.RequiredValidator1.SetRequired(Me.rb10bNo, False)
        Me.rb10bNo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.rb10bNo.Size = New System.Drawing.Size(41, 17)
        Me.rb10bNo.TabIndex = 96
        Me.rb10bNo.TabStop = True
        Me.rb10bNo.Text = Global.WelbeTo.My.Resources.Resources.NO
        Me.rb10bNo.UseVisualStyleBackColor = True
        '
        'ContextMenuStripDeleteCheck
        '
        Me.ContextMenuStripDeleteCheck.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DesmarcarToolStripMenuItem})
        Me.ContextMenuStripDeleteCheck.Name = Global.WelbeTo.My.Resources.Resources.ContextMenuStripDeleteDate_Name
        Me.ContextMenuStripDeleteCheck.Size = New System.Drawing.Size(131, 26)
        '
        'DesmarcarToolStripMenuItem
        '
        Me.DesmarcarToolStripMenuItem.Name = Global.WelbeTo.My.Resources.Resources.DesmarcarToolStripMenuItem_Name
        Me.DesmarcarToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.DesmarcarToolStripMenuItem.Text = Global.WelbeTo.My.Resources.Resources.DesmarcarToolStripMenuItem_Text
        '
        'rb10bSi
        '
        Me.rb10bSi.AutoSize = True
        Me.rb10bSi.ContextMenuStrip = Me.ContextMenuStripDeleteCheck
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.rb10bSi, True)
        Me.RequiredValidator1.SetDisplayName(Me.rb10bSi, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.rb10bSi.Location = New System.Drawing.Point(36, 5)
        Me.rb10bSi.Name = Global.WelbeTo.My.Resources.Resources.rb10bSi_Name
        Me.RequiredValidator1.SetRequired(Me.rb10bSi, False)
        Me.rb10bSi.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.rb10bSi.Size = New System.Drawing.Size(35, 17)
        Me.rb10bSi.TabIndex = 95
        Me.rb10bSi.TabStop = True
        Me.rb10bSi.Text = Global.WelbeTo.My.Resources.Resources.YES
        Me.rb10bSi.UseVisualStyleBackColor = True
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.rb9bNo)
        Me.Panel11.Controls.Add(Me.rb9bSi)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.Panel11, True)
        Me.RequiredValidator1.SetDisplayName(Me.Panel11, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel11.Location = New System.Drawing.Point(544, 287)
        Me.Panel11.Name = Global.WelbeTo.My.Resources.Resources.Panel11_Name
        Me.RequiredValidator1.SetRequired(Me.Panel11, False)
        Me.Panel11.Size = New System.Drawing.Size(163, 29)
        Me.Panel11.TabIndex = 82
        '
        'rb9bNo
        '
        Me.rb9bNo.AutoSize = True
        Me.rb9bNo.ContextMenuStrip = Me.ContextMenuStripDeleteCheck
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.rb9bNo, True)
        Me.RequiredValidator1.SetDisplayName(Me.rb9bNo, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.rb9bNo.Location = New System.Drawing.Point(90, 6)
        Me.rb9bNo.Name = Global.WelbeTo.My.Resources.Resources.rb9bNo_Name
        Me.RequiredValidator1.SetRequired(Me.rb9bNo, False)
        Me.rb9bNo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.rb9bNo.Size = New System.Drawing.Size(41, 17)
        Me.rb9bNo.TabIndex = 84
        Me.rb9bNo.TabStop = True
        Me.rb9bNo.Text = Global.WelbeTo.My.Resources.Resources.NO
        Me.rb9bNo.UseVisualStyleBackColor = True
        '
        'rb9bSi
        '
        Me.rb9bSi.AutoSize = True
        Me.rb9bSi.ContextMenuStrip = Me.ContextMenuStripDeleteCheck
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.rb9bSi, True)
        Me.RequiredValidator1.SetDisplayName(Me.rb9bSi, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.rb9bSi.Location = New System.Drawing.Point(36, 6)
        Me.rb9bSi.Name = Global.WelbeTo.My.Resources.Resources.rb9bSi_Name
        Me.RequiredValidator1.SetRequired(Me.rb9bSi, False)
        Me.rb9bSi.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.rb9bSi.Size = New System.Drawing.Size(35, 17)
        Me.rb9bSi.TabIndex = 83
        Me.rb9bSi.TabStop = True
        Me.rb9bSi.Text = Global.WelbeTo.My.Resources.Resources.YES
        Me.rb9bSi.UseVisualStyleBackColor = True
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.rb8bNo)
        Me.Panel8.Controls.Add(Me.rb8bSi)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.Panel8, True)
        Me.RequiredValidator1.SetDisplayName(Me.Panel8, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel8.Location = New System.Drawing.Point(544, 72)
        Me.Panel8.Name = Global.WelbeTo.My.Resources.Resources.Panel8_Name
        Me.RequiredValidator1.SetRequired(Me.Panel8, False)
        Me.Panel8.Size = New System.Drawing.Size(163, 29)
        Me.Panel8.TabIndex = 66
        '
        'rb8bNo
        '
        Me.rb8bNo.AutoSize = True
        Me.rb8bNo.ContextMenuStrip = Me.ContextMenuStripDeleteCheck
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.rb8bNo, True)
        Me.RequiredValidator1.SetDisplayName(Me.rb8bNo, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.rb8bNo.Location = New System.Drawing.Point(90, 6)
        Me.rb8bNo.Name = Global.WelbeTo.My.Resources.Resources.rb8bNo_Name
        Me.RequiredValidator1.SetRequired(Me.rb8bNo, False)
        Me.rb8bNo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.rb8bNo.Size = New System.Drawing.Size(41, 17)
        Me.rb8bNo.TabIndex = 68
        Me.rb8bNo.TabStop = True
        Me.rb8bNo.Text = Global.WelbeTo.My.Resources.Resources.NO
        Me.rb8bNo.UseVisualStyleBackColor = True
        '
        'rb8bSi
        '
        Me.rb8bSi.AutoSize = True
        Me.rb8bSi.ContextMenuStrip = Me.ContextMenuStripDeleteCheck
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.rb8bSi, True)
        Me.RequiredValidator1.SetDisplayName(Me.rb8bSi, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.rb8bSi.Location = New System.Drawing.Point(36, 6)
        Me.rb8bSi.Name = Global.WelbeTo.My.Resources.Resources.rb8bSi_Name
        Me.RequiredValidator1.SetRequired(Me.rb8bSi, False)
        Me.rb8bSi.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.rb8bSi.Size = New System.Drawing.Size(35, 17)
        Me.rb8bSi.TabIndex = 67
        Me.rb8bSi.TabStop = True
        Me.rb8bSi.Text = Global.WelbeTo.My.Resources.Resources.YES
        Me.rb8bSi.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label22.Location = New System.Drawing.Point(6, 3)
        Me.Label22.Name = Global.WelbeTo.My.Resources.Resources.Label8_Name
        Me.Label22.Size = New System.Drawing.Size(529, 20)
        Me.Label22.TabIndex = 60
        Me.Label22.Text = Global.WelbeTo.My.Resources.Resources.Label8_Text
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label23.Location = New System.Drawing.Point(6, 26)
        Me.Label23.Name = Global.WelbeTo.My.Resources.Resources.Label9_Name
        Me.Label23.Size = New System.Drawing.Size(529, 40)
        Me.Label23.TabIndex = 61
        Me.Label23.Text = Global.WelbeTo.My.Resources.Resources.Label9_Text
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.rb8aNo)
        Me.Panel7.Controls.Add(Me.rb8aSi)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.Panel7, True)
        Me.RequiredValidator1.SetDisplayName(Me.Panel7, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(544, 29)
        Me.Panel7.Name = Global.WelbeTo.My.Resources.Resources.Panel7_Name
        Me.RequiredValidator1.SetRequired(Me.Panel7, False)
        Me.Panel7.Size = New System.Drawing.Size(163, 34)
        Me.Panel7.TabIndex = 62
        '
        'rb8aNo
        '
        Me.rb8aNo.AutoSize = True
        Me.rb8aNo.ContextMenuStrip = Me.ContextMenuStripDeleteCheck
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.rb8aNo, True)
        Me.RequiredValidator1.SetDisplayName(Me.rb8aNo, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.rb8aNo.Location = New System.Drawing.Point(90, 9)
        Me.rb8aNo.Name = Global.WelbeTo.My.Resources.Resources.rb8aNo_Name
        Me.RequiredValidator1.SetRequired(Me.rb8aNo, False)
        Me.rb8aNo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.rb8aNo.Size = New System.Drawing.Size(41, 17)
        Me.rb8aNo.TabIndex = 64
        Me.rb8aNo.TabStop = True
        Me.rb8aNo.Text = Global.WelbeTo.My.Resources.Resources.NO
        Me.rb8aNo.UseVisualStyleBackColor = True
        '
        'rb8aSi
        '
        Me.rb8aSi.AutoSize = True
        Me.rb8aSi.ContextMenuStrip = Me.ContextMenuStripDeleteCheck
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.rb8aSi, True)
        Me.RequiredValidator1.SetDisplayName(Me.rb8aSi, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.rb8aSi.Location = New System.Drawing.Point(36, 9)
        Me.rb8aSi.Name = Global.WelbeTo.My.Resources.Resources.rb8aSi_Name
        Me.RequiredValidator1.SetRequired(Me.rb8aSi, False)
        Me.rb8aSi.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.rb8aSi.Size = New System.Drawing.Size(35, 17)
        Me.rb8aSi.TabIndex = 63
        Me.rb8aSi.TabStop = True
        Me.rb8aSi.Text = Global.WelbeTo.My.Resources.Resources.YES
        Me.rb8aSi.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label24.Location = New System.Drawing.Point(6, 69)
        Me.Label24.Name = Global.WelbeTo.My.Resources.Resources.Label10_Name
        Me.Label24.Size = New System.Drawing.Size(529, 35)
        Me.Label24.TabIndex = 65
        Me.Label24.Text = Global.WelbeTo.My.Resources.Resources.Label10_Text
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.rb8cNo)
        Me.Panel9.Controls.Add(Me.rb8cSi)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.Panel9, True)
        Me.RequiredValidator1.SetDisplayName(Me.Panel9, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel9.Location = New System.Drawing.Point(544, 110)
        Me.Panel9.Name = Global.WelbeTo.My.Resources.Resources.Panel9_Name
        Me.RequiredValidator1.SetRequired(Me.Panel9, False)
        Me.Panel9.Size = New System.Drawing.Size(163, 29)
        Me.Panel9.TabIndex = 70
        '
        'rb8cNo
        '
        Me.rb8cNo.AutoSize = True
        Me.rb8cNo.ContextMenuStrip = Me.ContextMenuStripDeleteCheck
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.rb8cNo, True)
        Me.RequiredValidator1.SetDisplayName(Me.rb8cNo, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.rb8cNo.Location = New System.Drawing.Point(90, 6)
        Me.rb8cNo.Name = Global.WelbeTo.My.Resources.Resources.rb8cNo_Name
        Me.RequiredValidator1.SetRequired(Me.rb8cNo, False)
        Me.rb8cNo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.rb8cNo.Size = New System.Drawing.Size(41, 17)
        Me.rb8cNo.TabIndex = 72
        Me.rb8cNo.TabStop = True
        Me.rb8cNo.Text = Global.WelbeTo.My.Resources.Resources.NO
        Me.rb8cNo.UseVisualStyleBackColor = True
        '
        'rb8cSi
        '
        Me.rb8cSi.AutoSize = True
        Me.rb8cSi.ContextMenuStrip = Me.ContextMenuStripDeleteCheck
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.rb8cSi, True)
        Me.RequiredValidator1.SetDisplayName(Me.rb8cSi, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.rb8cSi.Location = New System.Drawing.Point(36, 6)
        Me.rb8cSi.Name = Global.WelbeTo.My.Resources.Resources.rb8cSi_Name
        Me.RequiredValidator1.SetRequired(Me.rb8cSi, False)
        Me.rb8cSi.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.rb8cSi.Size = New System.Drawing.Size(35, 17)
        Me.rb8cSi.TabIndex = 71
        Me.rb8cSi.TabStop = True
        Me.rb8cSi.Text = Global.WelbeTo.My.Resources.Resources.YES
        Me.rb8cSi.UseVisualStyleBackColor = True
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.rb9aNo)
        Me.Panel10.Controls.Add(Me.rb9aSi)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.Panel10, True)
        Me.RequiredValidator1.SetDisplayName(Me.Panel10, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel10.Location = New System.Drawing.Point(544, 224)
        Me.Panel10.Name = Global.WelbeTo.My.Resources.Resources.Panel10_Name
        Me.RequiredValidator1.SetRequired(Me.Panel10, False)
        Me.Panel10.Size = New System.Drawing.Size(163, 54)
        Me.Panel10.TabIndex = 78
        '
        'rb9aNo
        '
        Me.rb9aNo.AutoSize = True
        Me.rb9aNo.ContextMenuStrip = Me.ContextMenuStripDeleteCheck
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.rb9aNo, True)
        Me.RequiredValidator1.SetDisplayName(Me.rb9aNo, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.rb9aNo.Location = New System.Drawing.Point(90, 19)
        Me.rb9aNo.Name = Global.WelbeTo.My.Resources.Resources.rb9aNo_Name
        Me.RequiredValidator1.SetRequired(Me.rb9aNo, False)
        Me.rb9aNo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.rb9aNo.Size = New System.Drawing.Size(41, 17)
        Me.rb9aNo.TabIndex = 80
        Me.rb9aNo.TabStop = True
        Me.rb9aNo.Text = Global.WelbeTo.My.Resources.Resources.NO
        Me.rb9aNo.UseVisualStyleBackColor = True
        '
        'rb9aSi
        '
        Me.rb9aSi.AutoSize = True
        Me.rb9aSi.ContextMenuStrip = Me.ContextMenuStripDeleteCheck
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.rb9aSi, True)
        Me.RequiredValidator1.SetDisplayName(Me.rb9aSi, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.rb9aSi.Location = New System.Drawing.Point(36, 19)
        Me.rb9aSi.Name = Global.WelbeTo.My.Resources.Resources.rb9aSi_Name
        Me.RequiredValidator1.SetRequired(Me.rb9aSi, False)
        Me.rb9aSi.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.rb9aSi.Size = New System.Drawing.Size(35, 17)
        Me.rb9aSi.TabIndex = 79
        Me.rb9aSi.TabStop = True
        Me.rb9aSi.Text = Global.WelbeTo.My.Resources.Resources.YES
        Me.rb9aSi.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label25.Location = New System.Drawing.Point(6, 107)
        Me.Label25.Name = Global.WelbeTo.My.Resources.Resources.Label11_Name
        Me.Label25.Size = New System.Drawing.Size(529, 35)
        Me.Label25.TabIndex = 69
        Me.Label25.Text = Global.WelbeTo.My.Resources.Resources.Label11_Text
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel12
        '
        Me.Panel12.Controls.Add(Me.Label26)
        Me.Panel12.Controls.Add(Me.txt8Explicaciones)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.Panel12, True)
        Me.RequiredValidator1.SetDisplayName(Me.Panel12, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.Panel12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel12.Location = New System.Drawing.Point(6, 148)
        Me.Panel12.Name = Global.WelbeTo.My.Resources.Resources.Panel12_Name
        Me.RequiredValidator1.SetRequired(Me.Panel12, False)
        Me.Panel12.Size = New System.Drawing.Size(529, 44)
        Me.Panel12.TabIndex = 73
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(1, 4)
        Me.Label26.Name = Global.WelbeTo.My.Resources.Resources.Label12_Name
        Me.Label26.Size = New System.Drawing.Size(239, 13)
        Me.Label26.TabIndex = 74
        Me.Label26.Text = Global.WelbeTo.My.Resources.Resources.Label12_Text
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt8Explicaciones
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txt8Explicaciones, True)
        Me.TextboxValidator1.SetDataType(Me.txt8Explicaciones, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txt8Explicaciones, Global.WelbeTo.My.Resources.Resources.txt8Explicaciones_DisplayName)
        Me.txt8Explicaciones.Location = New System.Drawing.Point(3, 21)
        Me.txt8Explicaciones.MaxLength = 200
        Me.TextboxValidator1.SetMaxValue(Me.txt8Explicaciones, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.TextboxValidator1.SetMinValue(Me.txt8Explicaciones, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.txt8Explicaciones.Name = Global.WelbeTo.My.Resources.Resources.txt8Explicaciones_Name
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txt8Explicaciones, Global.WelbeTo.My.Resources.Resources.REGEX_ALPHA_ERRMSG)
        Me.TextboxValidator1.SetRegularExpression(Me.txt8Explicaciones, Global.WelbeTo.My.Resources.Resources.REGEX_VALID)
        Me.TextboxValidator1.SetRequired(Me.txt8Explicaciones, False)
        Me.txt8Explicaciones.Size = New System.Drawing.Size(499, 20)
        Me.txt8Explicaciones.TabIndex = 75
        '
        'Label27
        '
        Me.Label27.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label27.Location = New System.Drawing.Point(6, 198)
        Me.Label27.Name = Global.WelbeTo.My.Resources.Resources.Label13_Name
        Me.Label27.Size = New System.Drawing.Size(529, 20)
        Me.Label27.TabIndex = 76
        Me.Label27.Text = Global.WelbeTo.My.Resources.Resources.Label13_Text
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label28
        '
        Me.Label28.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label28.Location = New System.Drawing.Point(6, 221)
        Me.Label28.Name = Global.WelbeTo.My.Resources.Resources.Label14_Name
        Me.Label28.Size = New System.Drawing.Size(529, 60)
        Me.Label28.TabIndex = 77
        Me.Label28.Text = resources.GetString(Global.WelbeTo.My.Resources.Resources.Label14_Text)
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label29
        '
        Me.Label29.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label29.Location = New System.Drawing.Point(6, 284)
        Me.Label29.Name = Global.WelbeTo.My.Resources.Resources.Label15_Name
        Me.Label29.Size = New System.Drawing.Size(529, 35)
        Me.Label29.TabIndex = 81
        Me.Label29.Text = Global.WelbeTo.My.Resources.Resources.Label15_Text
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel13
        '
        Me.Panel13.Controls.Add(Me.Label30)
        Me.Panel13.Controls.Add(Me.txt9Explicaciones)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.Panel13, True)
        Me.RequiredValidator1.SetDisplayName(Me.Panel13, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.Panel13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel13.Location = New System.Drawing.Point(6, 325)
        Me.Panel13.Name = Global.WelbeTo.My.Resources.Resources.Panel13_Name
        Me.RequiredValidator1.SetRequired(Me.Panel13, False)
        Me.Panel13.Size = New System.Drawing.Size(529, 64)
        Me.Panel13.TabIndex = 85
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(5, 6)
        Me.Label30.Name = Global.WelbeTo.My.Resources.Resources.Label16_Name
        Me.Label30.Size = New System.Drawing.Size(508, 26)
        Me.Label30.TabIndex = 86
        Me.Label30.Text = resources.GetString(Global.WelbeTo.My.Resources.Resources.Label16_Text)
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt9Explicaciones
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txt9Explicaciones, True)
        Me.TextboxValidator1.SetDataType(Me.txt9Explicaciones, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txt9Explicaciones, Global.WelbeTo.My.Resources.Resources.txt9Explicaciones_DisplayName)
        Me.txt9Explicaciones.Location = New System.Drawing.Point(7, 38)
        Me.txt9Explicaciones.MaxLength = 200
        Me.TextboxValidator1.SetMaxValue(Me.txt9Explicaciones, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.TextboxValidator1.SetMinValue(Me.txt9Explicaciones, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.txt9Explicaciones.Name = Global.WelbeTo.My.Resources.Resources.txt9Explicaciones_Name
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txt9Explicaciones, Global.WelbeTo.My.Resources.Resources.REGEX_ALPHA_ERRMSG_2)
        Me.TextboxValidator1.SetRegularExpression(Me.txt9Explicaciones, Global.WelbeTo.My.Resources.Resources.REGEX_VALID)
        Me.TextboxValidator1.SetRequired(Me.txt9Explicaciones, False)
        Me.txt9Explicaciones.Size = New System.Drawing.Size(495, 20)
        Me.txt9Explicaciones.TabIndex = 87
        '
        'Label31
        '
        Me.Label31.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label31.Location = New System.Drawing.Point(6, 395)
        Me.Label31.Name = Global.WelbeTo.My.Resources.Resources.Label17_Name
        Me.Label31.Size = New System.Drawing.Size(529, 20)
        Me.Label31.TabIndex = 88
        Me.Label31.Text = Global.WelbeTo.My.Resources.Resources.Label17_Text
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel14
        '
        Me.Panel14.Controls.Add(Me.rb10aNo)
        Me.Panel14.Controls.Add(Me.rb10aSi)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.Panel14, True)
        Me.RequiredValidator1.SetDisplayName(Me.Panel14, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.Panel14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel14.Location = New System.Drawing.Point(544, 421)
        Me.Panel14.Name = Global.WelbeTo.My.Resources.Resources.Panel14_Name
        Me.RequiredValidator1.SetRequired(Me.Panel14, False)
        Me.Panel14.Size = New System.Drawing.Size(163, 34)
        Me.Panel14.TabIndex = 90
        '
        'rb10aNo
        '
        Me.rb10aNo.AutoSize = True
        Me.rb10aNo.ContextMenuStrip = Me.ContextMenuStripDeleteCheck
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.rb10aNo, True)
        Me.RequiredValidator1.SetDisplayName(Me.rb10aNo, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.rb10aNo.Location = New System.Drawing.Point(90, 9)
        Me.rb10aNo.Name = Global.WelbeTo.My.Resources.Resources.rb10aNo_Name
        Me.RequiredValidator1.SetRequired(Me.rb10aNo, False)
        Me.rb10aNo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.rb10aNo.Size = New System.Drawing.Size(41, 17)
        Me.rb10aNo.TabIndex = 92
        Me.rb10aNo.TabStop = True
        Me.rb10aNo.Text = Global.WelbeTo.My.Resources.Resources.NO
        Me.rb10aNo.UseVisualStyleBackColor = True
        '
        'rb10aSi
        '
        Me.rb10aSi.AutoSize = True
        Me.rb10aSi.ContextMenuStrip = Me.ContextMenuStripDeleteCheck
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.rb10aSi, True)
        Me.RequiredValidator1.SetDisplayName(Me.rb10aSi, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.rb10aSi.Location = New System.Drawing.Point(36, 9)
        Me.rb10aSi.Name = Global.WelbeTo.My.Resources.Resources.rb10aSi_Name
        Me.RequiredValidator1.SetRequired(Me.rb10aSi, False)
        Me.rb10aSi.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.rb10aSi.Size = New System.Drawing.Size(35, 17)
        Me.rb10aSi.TabIndex = 91
        Me.rb10aSi.TabStop = True
        Me.rb10aSi.Text = Global.WelbeTo.My.Resources.Resources.YES
        Me.rb10aSi.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label32.Location = New System.Drawing.Point(6, 418)
        Me.Label32.Name = Global.WelbeTo.My.Resources.Resources.Label19_Name
        Me.Label32.Size = New System.Drawing.Size(529, 40)
        Me.Label32.TabIndex = 89
        Me.Label32.Text = Global.WelbeTo.My.Resources.Resources.Label19_Text
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label33
        '
        Me.Label33.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label33.Location = New System.Drawing.Point(6, 461)
        Me.Label33.Name = Global.WelbeTo.My.Resources.Resources.Label20_Name
        Me.Label33.Size = New System.Drawing.Size(529, 35)
        Me.Label33.TabIndex = 93
        Me.Label33.Text = resources.GetString(Global.WelbeTo.My.Resources.Resources.Label20_Text)
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label36
        '
        Me.Label36.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label36.Location = New System.Drawing.Point(6, 572)
        Me.Label36.Name = Global.WelbeTo.My.Resources.Resources.Label23_Name
        Me.Label36.Size = New System.Drawing.Size(529, 20)
        Me.Label36.TabIndex = 100
        Me.Label36.Text = Global.WelbeTo.My.Resources.Resources.Label23_Text
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel18
        '
        Me.Panel18.Controls.Add(Me.txt11Explicaciones)
        Me.Panel18.Controls.Add(Me.Label35)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.Panel18, True)
        Me.RequiredValidator1.SetDisplayName(Me.Panel18, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.Panel18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel18.Location = New System.Drawing.Point(6, 598)
        Me.Panel18.Name = Global.WelbeTo.My.Resources.Resources.Panel18_Name
        Me.RequiredValidator1.SetRequired(Me.Panel18, False)
        Me.Panel18.Size = New System.Drawing.Size(529, 64)
        Me.Panel18.TabIndex = 101
        '
        'txt11Explicaciones
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txt11Explicaciones, True)
        Me.TextboxValidator1.SetDataType(Me.txt11Explicaciones, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txt11Explicaciones, Global.WelbeTo.My.Resources.Resources.txt11Explicaciones_DisplayName)
        Me.txt11Explicaciones.Location = New System.Drawing.Point(7, 37)
        Me.txt11Explicaciones.MaxLength = 201
        Me.TextboxValidator1.SetMaxValue(Me.txt11Explicaciones, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.TextboxValidator1.SetMinValue(Me.txt11Explicaciones, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.txt11Explicaciones.Name = Global.WelbeTo.My.Resources.Resources.txt11Explicaciones_Name
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txt11Explicaciones, Global.WelbeTo.My.Resources.Resources.REGEX_VALID_ABREVIATED_NAMES_ERRMSG)
        Me.TextboxValidator1.SetRegularExpression(Me.txt11Explicaciones, Global.WelbeTo.My.Resources.Resources.REGEX_VALID_ABREVIATED_NAMES)
        Me.TextboxValidator1.SetRequired(Me.txt11Explicaciones, False)
        Me.txt11Explicaciones.Size = New System.Drawing.Size(495, 20)
        Me.txt11Explicaciones.TabIndex = 104
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(7, 7)
        Me.Label35.Name = Global.WelbeTo.My.Resources.Resources.Label22_Name
        Me.Label35.Size = New System.Drawing.Size(502, 26)
        Me.Label35.TabIndex = 103
        Me.Label35.Text = Global.WelbeTo.My.Resources.Resources.Label22_Text
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label37
        '
        Me.Label37.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label37.Location = New System.Drawing.Point(6, 668)
        Me.Label37.Name = Global.WelbeTo.My.Resources.Resources.Label24_Name
        Me.Label37.Size = New System.Drawing.Size(529, 20)
        Me.Label37.TabIndex = 105
        Me.Label37.Text = Global.WelbeTo.My.Resources.Resources.Label24_Text
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel19
        '
        Me.Panel19.Controls.Add(Me.txtLugarImportacion)
        Me.Panel19.Controls.Add(Me.Label38)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.Panel19, True)
        Me.RequiredValidator1.SetDisplayName(Me.Panel19, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.Panel19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel19.Location = New System.Drawing.Point(6, 694)
        Me.Panel19.Name = Global.WelbeTo.My.Resources.Resources.Panel19_Name
        Me.RequiredValidator1.SetRequired(Me.Panel19, False)
        Me.Panel19.Size = New System.Drawing.Size(529, 57)
        Me.Panel19.TabIndex = 106
        '
        'txtLugarImportacion
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtLugarImportacion, True)
        Me.TextboxValidator1.SetDataType(Me.txtLugarImportacion, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtLugarImportacion, Global.WelbeTo.My.Resources.Resources.txtLugarImportacion_DisplayName)
        Me.txtLugarImportacion.Location = New System.Drawing.Point(7, 25)
        Me.txtLugarImportacion.MaxLength = 30
        Me.TextboxValidator1.SetMaxValue(Me.txtLugarImportacion, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.TextboxValidator1.SetMinValue(Me.txtLugarImportacion, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.txtLugarImportacion.Name = Global.WelbeTo.My.Resources.Resources.txtLugarImportacion_Name
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtLugarImportacion, Global.WelbeTo.My.Resources.Resources.txtLugarImportacion_RegExErrorMessage)
        Me.TextboxValidator1.SetRegularExpression(Me.txtLugarImportacion, Global.WelbeTo.My.Resources.Resources.txtLugarImportacion_RegularExpression)
        Me.TextboxValidator1.SetRequired(Me.txtLugarImportacion, True)
        Me.txtLugarImportacion.Size = New System.Drawing.Size(495, 20)
        Me.txtLugarImportacion.TabIndex = 108
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(7, 7)
        Me.Label38.Name = Global.WelbeTo.My.Resources.Resources.Label25_Name
        Me.Label38.Size = New System.Drawing.Size(107, 13)
        Me.Label38.TabIndex = 107
        Me.Label38.Text = Global.WelbeTo.My.Resources.Resources.Label25_Text
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel
        '
        Me.TableLayoutPanel.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.OutsetPartial
        Me.TableLayoutPanel.ColumnCount = 2
        Me.TableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 53.57644!))
        Me.TableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 46.42356!))
        Me.TableLayoutPanel.Controls.Add(Me.Panel2, 1, 2)
        Me.TableLayoutPanel.Controls.Add(Me.lblTituloInfo, 1, 0)
        Me.TableLayoutPanel.Controls.Add(Me.lblTitulo, 0, 0)
        Me.TableLayoutPanel.Controls.Add(Me.Label3, 0, 1)
        Me.TableLayoutPanel.Controls.Add(Me.Label6, 1, 1)
        Me.TableLayoutPanel.Controls.Add(Me.Label9, 1, 3)
        Me.TableLayoutPanel.Controls.Add(Me.Label10, 0, 5)
        Me.TableLayoutPanel.Controls.Add(Me.Label11, 1, 5)
        Me.TableLayoutPanel.Controls.Add(Me.Panel1, 0, 2)
        Me.TableLayoutPanel.Controls.Add(Me.txtContratoVtaNumero, 1, 4)
        Me.TableLayoutPanel.Controls.Add(Me.dtpContratoVtaFecha, 1, 6)
        Me.TableLayoutPanel.Controls.Add(Me.Label4, 1, 7)
        Me.TableLayoutPanel.Controls.Add(Me.txtContratoVtaRealizacion, 1, 8)
        Me.TableLayoutPanel.Controls.Add(Me.Label8, 1, 9)
        Me.TableLayoutPanel.Controls.Add(Me.Label12, 1, 11)
        Me.TableLayoutPanel.Controls.Add(Me.Panel3, 1, 10)
        Me.TableLayoutPanel.Controls.Add(Me.Label16, 0, 11)
        Me.TableLayoutPanel.Controls.Add(Me.Panel4, 0, 12)
        Me.TableLayoutPanel.Controls.Add(Me.Panel5, 1, 12)
        Me.TableLayoutPanel.Controls.Add(Me.Label17, 0, 13)
        Me.TableLayoutPanel.Controls.Add(Me.Label18, 1, 13)
        Me.TableLayoutPanel.Controls.Add(Me.txtConsultaClasResolucion, 0, 14)
        Me.TableLayoutPanel.Controls.Add(Me.txtResolucionAduaneraNumero, 1, 14)
        Me.TableLayoutPanel.Controls.Add(Me.Label19, 1, 15)
        Me.TableLayoutPanel.Controls.Add(Me.Label20, 1, 17)
        Me.TableLayoutPanel.Controls.Add(Me.dtpResolucionAduaneraFecha, 1, 16)
        Me.TableLayoutPanel.Controls.Add(Me.Panel6, 1, 18)
        Me.TableLayoutPanel.Controls.Add(Me.Label21, 1, 19)
        Me.TableLayoutPanel.Controls.Add(Me.txtResolucionAduaneraDisp, 1, 20)
        Me.TableLayoutPanel.Controls.Add(Me.cboCondicionVta, 0, 6)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.TableLayoutPanel, True)
        Me.RequiredValidator1.SetDisplayName(Me.TableLayoutPanel, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.TableLayoutPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel.Name = Global.WelbeTo.My.Resources.Resources.TableLayoutPanel_Name
        Me.RequiredValidator1.SetRequired(Me.TableLayoutPanel, False)
        Me.TableLayoutPanel.RowCount = 21
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel.Size = New System.Drawing.Size(713, 690)
        Me.TableLayoutPanel.TabIndex = 10
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.txtVendedor)
        Me.Panel2.Controls.Add(Me.txtDomicilioVendedor)
        Me.Panel2.Controls.Add(Me.lblDomicilioVendedor)
        Me.Panel2.Controls.Add(Me.cboNivelVendedor)
        Me.Panel2.Controls.Add(Me.lblNivelVendedor)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.Panel2, True)
        Me.RequiredValidator1.SetDisplayName(Me.Panel2, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(386, 112)
        Me.Panel2.Name = Global.WelbeTo.My.Resources.Resources.Panel2_Name
        Me.RequiredValidator1.SetRequired(Me.Panel2, False)
        Me.Panel2.Size = New System.Drawing.Size(321, 94)
        Me.Panel2.TabIndex = 21
        '
        'txtVendedor
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtVendedor, True)
        Me.TextboxValidator1.SetDataType(Me.txtVendedor, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtVendedor, Global.WelbeTo.My.Resources.Resources.FIELD_SELLER)
        Me.txtVendedor.Location = New System.Drawing.Point(3, 6)
        Me.txtVendedor.MaxLength = 50
        Me.TextboxValidator1.SetMaxValue(Me.txtVendedor, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.TextboxValidator1.SetMinValue(Me.txtVendedor, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.txtVendedor.Name = Global.WelbeTo.My.Resources.Resources.txtVendedor_Name
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtVendedor, Global.WelbeTo.My.Resources.Resources.REGEX_VALID_ADDITIONAL_TEXTS_ERRMSG)
        Me.TextboxValidator1.SetRegularExpression(Me.txtVendedor, Global.WelbeTo.My.Resources.Resources.REGEX_VALID_ADDITIONAL_TEXTS)
        Me.TextboxValidator1.SetRequired(Me.txtVendedor, True)
        Me.txtVendedor.Size = New System.Drawing.Size(295, 20)
        Me.txtVendedor.TabIndex = 22
        '
        'txtDomicilioVendedor
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtDomicilioVendedor, True)
        Me.TextboxValidator1.SetDataType(Me.txtDomicilioVendedor, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtDomicilioVendedor, Global.WelbeTo.My.Resources.Resources.txtDomicilioVendedor_DisplayName)
        Me.txtDomicilioVendedor.Location = New System.Drawing.Point(64, 65)
        Me.txtDomicilioVendedor.MaxLength = 50
        Me.TextboxValidator1.SetMaxValue(Me.txtDomicilioVendedor, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.TextboxValidator1.SetMinValue(Me.txtDomicilioVendedor, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.txtDomicilioVendedor.Name = Global.WelbeTo.My.Resources.Resources.txtDomicilioVendedor_Name
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtDomicilioVendedor, Global.WelbeTo.My.Resources.Resources.REGEX_VALID_ADDRESS_ERRMSG)
        Me.TextboxValidator1.SetRegularExpression(Me.txtDomicilioVendedor, Global.WelbeTo.My.Resources.Resources.REGEX_VALID_ADDITIONAL_TEXTS)
        Me.TextboxValidator1.SetRequired(Me.txtDomicilioVendedor, True)
        Me.txtDomicilioVendedor.Size = New System.Drawing.Size(234, 20)
        Me.txtDomicilioVendedor.TabIndex = 26
        '
        'lblDomicilioVendedor
        '
        Me.lblDomicilioVendedor.AutoSize = True
        Me.lblDomicilioVendedor.Location = New System.Drawing.Point(6, 68)
        Me.lblDomicilioVendedor.Name = Global.WelbeTo.My.Resources.Resources.FIELD_ADDRESS
        Me.lblDomicilioVendedor.Size = New System.Drawing.Size(52, 13)
        Me.lblDomicilioVendedor.TabIndex = 25
        Me.lblDomicilioVendedor.Text = Global.WelbeTo.My.Resources.Resources.FIELD_ADDRESS_TEXT
        '
        'cboNivelVendedor
        '
        Me.cboNivelVendedor.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboNivelVendedor.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.cboNivelVendedor, True)
        Me.RequiredValidator1.SetDisplayName(Me.cboNivelVendedor, Global.WelbeTo.My.Resources.Resources.FIELD_PLACE_TYPE)
        Me.cboNivelVendedor.FormattingEnabled = True
        Me.cboNivelVendedor.Items.AddRange(New Object() {Global.WelbeTo.My.Resources.Resources.cboNivelVendedor_Items, Global.WelbeTo.My.Resources.Resources.cboNivelVendedor_Items_1, Global.WelbeTo.My.Resources.Resources.cboNivelVendedor_Items_2})
        Me.cboNivelVendedor.Location = New System.Drawing.Point(46, 36)
        Me.cboNivelVendedor.Name = Global.WelbeTo.My.Resources.Resources.cboNivelVendedor_Name
        Me.RequiredValidator1.SetRequired(Me.cboNivelVendedor, True)
        Me.cboNivelVendedor.Size = New System.Drawing.Size(252, 21)
        Me.cboNivelVendedor.TabIndex = 24
        '
        'lblNivelVendedor
        '
        Me.lblNivelVendedor.AutoSize = True
        Me.lblNivelVendedor.Location = New System.Drawing.Point(6, 40)
        Me.lblNivelVendedor.Name = Global.WelbeTo.My.Resources.Resources.lblNivelVendedor_Name
        Me.lblNivelVendedor.Size = New System.Drawing.Size(34, 13)
        Me.lblNivelVendedor.TabIndex = 23
        Me.lblNivelVendedor.Text = Global.WelbeTo.My.Resources.Resources.LEVEL
        '
        'lblTituloInfo
        '
        Me.lblTituloInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblTituloInfo.Location = New System.Drawing.Point(386, 3)
        Me.lblTituloInfo.Name = Global.WelbeTo.My.Resources.Resources.lblTituloInfo_Name
        Me.lblTituloInfo.Size = New System.Drawing.Size(321, 80)
        Me.lblTituloInfo.TabIndex = 12
        Me.lblTituloInfo.Text = Global.WelbeTo.My.Resources.Resources.lblTituloInfo_Text
        Me.lblTituloInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitulo
        '
        Me.lblTitulo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblTitulo.Location = New System.Drawing.Point(6, 3)
        Me.lblTitulo.Name = Global.WelbeTo.My.Resources.Resources.lblTitulo_Name
        Me.lblTitulo.Size = New System.Drawing.Size(371, 80)
        Me.lblTitulo.TabIndex = 11
        Me.lblTitulo.Text = Global.WelbeTo.My.Resources.Resources.lblTitulo_Text
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label3.Location = New System.Drawing.Point(6, 86)
        Me.Label3.Name = Global.WelbeTo.My.Resources.Resources.Label3_Name
        Me.Label3.Size = New System.Drawing.Size(371, 20)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = Global.WelbeTo.My.Resources.Resources.INFO_TITLE_IMPORTER
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label6.Location = New System.Drawing.Point(386, 86)
        Me.Label6.Name = Global.WelbeTo.My.Resources.Resources.Label6_Name
        Me.Label6.Size = New System.Drawing.Size(321, 20)
        Me.Label6.TabIndex = 20
        Me.Label6.Text = Global.WelbeTo.My.Resources.Resources.Label6_Text
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label9.Location = New System.Drawing.Point(386, 212)
        Me.Label9.Name = Global.WelbeTo.My.Resources.Resources.Label9_Name1
        Me.Label9.Size = New System.Drawing.Size(321, 20)
        Me.Label9.TabIndex = 27
        Me.Label9.Text = Global.WelbeTo.My.Resources.Resources.Label9_Text1
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label10.Location = New System.Drawing.Point(6, 263)
        Me.Label10.Name = Global.WelbeTo.My.Resources.Resources.Label10_Name1
        Me.Label10.Size = New System.Drawing.Size(371, 20)
        Me.Label10.TabIndex = 37
        Me.Label10.Text = Global.WelbeTo.My.Resources.Resources.Label10_Text1
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label11.Location = New System.Drawing.Point(386, 263)
        Me.Label11.Name = Global.WelbeTo.My.Resources.Resources.Label11_Name1
        Me.Label11.Size = New System.Drawing.Size(321, 20)
        Me.Label11.TabIndex = 29
        Me.Label11.Text = Global.WelbeTo.My.Resources.Resources.Label11_Text1
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblDomicilioImpoInfo)
        Me.Panel1.Controls.Add(Me.lblDomicilioImpo)
        Me.Panel1.Controls.Add(Me.cboNivelImpo)
        Me.Panel1.Controls.Add(Me.lblNivelImpo)
        Me.Panel1.Controls.Add(Me.lblImpoName)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.Panel1, True)
        Me.RequiredValidator1.SetDisplayName(Me.Panel1, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(6, 112)
        Me.Panel1.Name = Global.WelbeTo.My.Resources.Resources.Panel1_Name
        Me.RequiredValidator1.SetRequired(Me.Panel1, False)
        Me.Panel1.Size = New System.Drawing.Size(371, 94)
        Me.Panel1.TabIndex = 14
        '
        'lblDomicilioImpoInfo
        '
        Me.lblDomicilioImpoInfo.AutoSize = True
        Me.lblDomicilioImpoInfo.Location = New System.Drawing.Point(64, 68)
        Me.lblDomicilioImpoInfo.Name = Global.WelbeTo.My.Resources.Resources.lblDomicilioImpoInfo_Name
        Me.lblDomicilioImpoInfo.Size = New System.Drawing.Size(138, 13)
        Me.lblDomicilioImpoInfo.TabIndex = 19
        Me.lblDomicilioImpoInfo.Text = Global.WelbeTo.My.Resources.Resources.lblDomicilioImpoInfo_Text
        '
        'lblDomicilioImpo
        '
        Me.lblDomicilioImpo.AutoSize = True
        Me.lblDomicilioImpo.Location = New System.Drawing.Point(6, 68)
        Me.lblDomicilioImpo.Name = Global.WelbeTo.My.Resources.Resources.lblDomicilioImpo_Name
        Me.lblDomicilioImpo.Size = New System.Drawing.Size(52, 13)
        Me.lblDomicilioImpo.TabIndex = 18
        Me.lblDomicilioImpo.Text = Global.WelbeTo.My.Resources.Resources.FIELD_ADDRESS_TEXT
        '
        'cboNivelImpo
        '
        Me.cboNivelImpo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboNivelImpo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.cboNivelImpo, True)
        Me.RequiredValidator1.SetDisplayName(Me.cboNivelImpo, Global.WelbeTo.My.Resources.Resources.FIELD_IMPO_PLACE_TYPE)
        Me.cboNivelImpo.FormattingEnabled = True
        Me.cboNivelImpo.Items.AddRange(New Object() {Global.WelbeTo.My.Resources.Resources.cboNivelImpo_Items, Global.WelbeTo.My.Resources.Resources.cboNivelVendedor_Items_2, Global.WelbeTo.My.Resources.Resources.cboNivelImpo_Items_2, Global.WelbeTo.My.Resources.Resources.cboNivelImpo_Items_3, Global.WelbeTo.My.Resources.Resources.cboNivelImpo_Items_4})
        Me.cboNivelImpo.Location = New System.Drawing.Point(46, 36)
        Me.cboNivelImpo.Name = Global.WelbeTo.My.Resources.Resources.cboNivelImpo_Name
        Me.RequiredValidator1.SetRequired(Me.cboNivelImpo, True)
        Me.cboNivelImpo.Size = New System.Drawing.Size(305, 21)
        Me.cboNivelImpo.TabIndex = 17
        '
        'lblNivelImpo
        '
        Me.lblNivelImpo.AutoSize = True
        Me.lblNivelImpo.Location = New System.Drawing.Point(6, 40)
        Me.lblNivelImpo.Name = Global.WelbeTo.My.Resources.Resources.lblNivelImpo_Name
        Me.lblNivelImpo.Size = New System.Drawing.Size(34, 13)
        Me.lblNivelImpo.TabIndex = 16
        Me.lblNivelImpo.Text = Global.WelbeTo.My.Resources.Resources.LEVEL
        '
        'lblImpoName
        '
        Me.lblImpoName.AutoSize = True
        Me.lblImpoName.Location = New System.Drawing.Point(6, 13)
        Me.lblImpoName.Name = Global.WelbeTo.My.Resources.Resources.lblImpoName_Name
        Me.lblImpoName.Size = New System.Drawing.Size(130, 13)
        Me.lblImpoName.TabIndex = 15
        Me.lblImpoName.Text = Global.WelbeTo.My.Resources.Resources.lblImpoName_Text
        '
        'txtContratoVtaNumero
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtContratoVtaNumero, True)
        Me.TextboxValidator1.SetDataType(Me.txtContratoVtaNumero, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtContratoVtaNumero, Global.WelbeTo.My.Resources.Resources.FIELD_NUMBER_INVOICE)
        Me.txtContratoVtaNumero.Location = New System.Drawing.Point(386, 238)
        Me.txtContratoVtaNumero.MaxLength = 201
        Me.TextboxValidator1.SetMaxValue(Me.txtContratoVtaNumero, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.TextboxValidator1.SetMinValue(Me.txtContratoVtaNumero, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.txtContratoVtaNumero.Name = Global.WelbeTo.My.Resources.Resources.txtContratoVtaNumero_Name
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtContratoVtaNumero, Global.WelbeTo.My.Resources.Resources.REGEX_VALID_ADDITIONAL_NUMBERS_ERRMSG)
        Me.TextboxValidator1.SetRegularExpression(Me.txtContratoVtaNumero, Global.WelbeTo.My.Resources.Resources.REGEX_VALID_ABREVIATED_NAMES)
        Me.TextboxValidator1.SetRequired(Me.txtContratoVtaNumero, False)
        Me.txtContratoVtaNumero.Size = New System.Drawing.Size(298, 20)
        Me.txtContratoVtaNumero.TabIndex = 28
        '
        'dtpContratoVtaFecha
        '
        Me.dtpContratoVtaFecha.ContextMenuStrip = Me.ContextMenuStripDeleteDate
        Me.dtpContratoVtaFecha.CustomFormat = Global.WelbeTo.My.Resources.Resources.DATE_FORMAT
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.dtpContratoVtaFecha, True)
        Me.RequiredValidator1.SetDisplayName(Me.dtpContratoVtaFecha, Global.WelbeTo.My.Resources.Resources.FIELD_DATE_INVOICE)
        Me.dtpContratoVtaFecha.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpContratoVtaFecha.Location = New System.Drawing.Point(386, 289)
        Me.dtpContratoVtaFecha.MaxDate = New Date(3000, 12, 31, 0, 0, 0, 0)
        Me.dtpContratoVtaFecha.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtpContratoVtaFecha.Name = Global.WelbeTo.My.Resources.Resources.dtpContratoVtaFecha_Name
        Me.RequiredValidator1.SetRequired(Me.dtpContratoVtaFecha, False)
        Me.dtpContratoVtaFecha.Size = New System.Drawing.Size(100, 20)
        Me.dtpContratoVtaFecha.TabIndex = 30
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label4.Location = New System.Drawing.Point(386, 314)
        Me.Label4.Name = Global.WelbeTo.My.Resources.Resources.Label4_Name
        Me.Label4.Size = New System.Drawing.Size(321, 20)
        Me.Label4.TabIndex = 31
        Me.Label4.Text = Global.WelbeTo.My.Resources.Resources.Label4_Text
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtContratoVtaRealizacion
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtContratoVtaRealizacion, True)
        Me.TextboxValidator1.SetDataType(Me.txtContratoVtaRealizacion, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtContratoVtaRealizacion, Global.WelbeTo.My.Resources.Resources.FIELD_PLACE_DATE_INVOICE)
        Me.txtContratoVtaRealizacion.Location = New System.Drawing.Point(386, 340)
        Me.txtContratoVtaRealizacion.MaxLength = 40
        Me.TextboxValidator1.SetMaxValue(Me.txtContratoVtaRealizacion, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.TextboxValidator1.SetMinValue(Me.txtContratoVtaRealizacion, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.txtContratoVtaRealizacion.Name = Global.WelbeTo.My.Resources.Resources.txtContratoVtaRealizacion_Name
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtContratoVtaRealizacion, Global.WelbeTo.My.Resources.Resources.REGEX_VALID_ALPHA_ERRMSG)
        Me.TextboxValidator1.SetRegularExpression(Me.txtContratoVtaRealizacion, Global.WelbeTo.My.Resources.Resources.REGEX_VALID_ALPHA)
        Me.TextboxValidator1.SetRequired(Me.txtContratoVtaRealizacion, False)
        Me.txtContratoVtaRealizacion.Size = New System.Drawing.Size(298, 20)
        Me.txtContratoVtaRealizacion.TabIndex = 32
        '
        'Label8
        '
        Me.Label8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label8.Location = New System.Drawing.Point(386, 370)
        Me.Label8.Name = Global.WelbeTo.My.Resources.Resources.Label8_Name1
        Me.Label8.Size = New System.Drawing.Size(321, 20)
        Me.Label8.TabIndex = 33
        Me.Label8.Text = Global.WelbeTo.My.Resources.Resources.Label8_Text1
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label12.Location = New System.Drawing.Point(386, 426)
        Me.Label12.Name = Global.WelbeTo.My.Resources.Resources.Label12_Name1
        Me.Label12.Size = New System.Drawing.Size(321, 20)
        Me.Label12.TabIndex = 45
        Me.Label12.Text = "Aduanera / Servicio"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.rbContratoVtaNo)
        Me.Panel3.Controls.Add(Me.rbContratoVtaSi)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.Panel3, True)
        Me.RequiredValidator1.SetDisplayName(Me.Panel3, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(386, 396)
        Me.Panel3.Name = Global.WelbeTo.My.Resources.Resources.Panel3_Name
        Me.RequiredValidator1.SetRequired(Me.Panel3, False)
        Me.Panel3.Size = New System.Drawing.Size(321, 24)
        Me.Panel3.TabIndex = 34
        '
        'rbContratoVtaNo
        '
        Me.rbContratoVtaNo.AutoSize = True
        Me.rbContratoVtaNo.ContextMenuStrip = Me.ContextMenuStripDeleteCheck
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.rbContratoVtaNo, True)
        Me.RequiredValidator1.SetDisplayName(Me.rbContratoVtaNo, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.rbContratoVtaNo.Location = New System.Drawing.Point(64, 4)
        Me.rbContratoVtaNo.Name = Global.WelbeTo.My.Resources.Resources.rbContratoVtaNo_Name
        Me.RequiredValidator1.SetRequired(Me.rbContratoVtaNo, False)
        Me.rbContratoVtaNo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.rbContratoVtaNo.Size = New System.Drawing.Size(41, 17)
        Me.rbContratoVtaNo.TabIndex = 36
        Me.rbContratoVtaNo.TabStop = True
        Me.rbContratoVtaNo.Text = Global.WelbeTo.My.Resources.Resources.NO
        Me.rbContratoVtaNo.UseVisualStyleBackColor = True
        '
        'rbContratoVtaSi
        '
        Me.rbContratoVtaSi.AutoSize = True
        Me.rbContratoVtaSi.ContextMenuStrip = Me.ContextMenuStripDeleteCheck
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.rbContratoVtaSi, True)
        Me.RequiredValidator1.SetDisplayName(Me.rbContratoVtaSi, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.rbContratoVtaSi.Location = New System.Drawing.Point(10, 4)
        Me.rbContratoVtaSi.Name = Global.WelbeTo.My.Resources.Resources.rbContratoVtaSi_Name
        Me.RequiredValidator1.SetRequired(Me.rbContratoVtaSi, False)
        Me.rbContratoVtaSi.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.rbContratoVtaSi.Size = New System.Drawing.Size(35, 17)
        Me.rbContratoVtaSi.TabIndex = 35
        Me.rbContratoVtaSi.TabStop = True
        Me.rbContratoVtaSi.Text = Global.WelbeTo.My.Resources.Resources.YES
        Me.rbContratoVtaSi.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label16.Location = New System.Drawing.Point(6, 426)
        Me.Label16.Name = Global.WelbeTo.My.Resources.Resources.Label16_Name1
        Me.Label16.Size = New System.Drawing.Size(371, 20)
        Me.Label16.TabIndex = 39
        Me.Label16.Text = Global.WelbeTo.My.Resources.Resources.Label16_Text1
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.rbConsultaClasNo)
        Me.Panel4.Controls.Add(Me.rbConsultaClasSi)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.Panel4, True)
        Me.RequiredValidator1.SetDisplayName(Me.Panel4, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(6, 452)
        Me.Panel4.Name = Global.WelbeTo.My.Resources.Resources.Panel4_Name
        Me.RequiredValidator1.SetRequired(Me.Panel4, False)
        Me.Panel4.Size = New System.Drawing.Size(371, 24)
        Me.Panel4.TabIndex = 40
        '
        'rbConsultaClasNo
        '
        Me.rbConsultaClasNo.AutoSize = True
        Me.rbConsultaClasNo.ContextMenuStrip = Me.ContextMenuStripDeleteCheck
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.rbConsultaClasNo, True)
        Me.RequiredValidator1.SetDisplayName(Me.rbConsultaClasNo, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.rbConsultaClasNo.Location = New System.Drawing.Point(64, 4)
        Me.rbConsultaClasNo.Name = Global.WelbeTo.My.Resources.Resources.rbConsultaClasNo_Name
        Me.RequiredValidator1.SetRequired(Me.rbConsultaClasNo, False)
        Me.rbConsultaClasNo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.rbConsultaClasNo.Size = New System.Drawing.Size(41, 17)
        Me.rbConsultaClasNo.TabIndex = 42
        Me.rbConsultaClasNo.TabStop = True
        Me.rbConsultaClasNo.Text = Global.WelbeTo.My.Resources.Resources.NO
        Me.rbConsultaClasNo.UseVisualStyleBackColor = True
        '
        'rbConsultaClasSi
        '
        Me.rbConsultaClasSi.AutoSize = True
        Me.rbConsultaClasSi.ContextMenuStrip = Me.ContextMenuStripDeleteCheck
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.rbConsultaClasSi, True)
        Me.RequiredValidator1.SetDisplayName(Me.rbConsultaClasSi, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.rbConsultaClasSi.Location = New System.Drawing.Point(10, 4)
        Me.rbConsultaClasSi.Name = Global.WelbeTo.My.Resources.Resources.rbConsultaClasSi_Name
        Me.RequiredValidator1.SetRequired(Me.rbConsultaClasSi, False)
        Me.rbConsultaClasSi.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.rbConsultaClasSi.Size = New System.Drawing.Size(35, 17)
        Me.rbConsultaClasSi.TabIndex = 41
        Me.rbConsultaClasSi.TabStop = True
        Me.rbConsultaClasSi.Text = Global.WelbeTo.My.Resources.Resources.YES
        Me.rbConsultaClasSi.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.rbResolucionAduaneraNo)
        Me.Panel5.Controls.Add(Me.rbResolucionAduaneraSi)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.Panel5, True)
        Me.RequiredValidator1.SetDisplayName(Me.Panel5, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(386, 452)
        Me.Panel5.Name = Global.WelbeTo.My.Resources.Resources.Panel5_Name
        Me.RequiredValidator1.SetRequired(Me.Panel5, False)
        Me.Panel5.Size = New System.Drawing.Size(321, 24)
        Me.Panel5.TabIndex = 46
        '
        'rbResolucionAduaneraNo
        '
        Me.rbResolucionAduaneraNo.AutoSize = True
        Me.rbResolucionAduaneraNo.ContextMenuStrip = Me.ContextMenuStripDeleteCheck
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.rbResolucionAduaneraNo, True)
        Me.RequiredValidator1.SetDisplayName(Me.rbResolucionAduaneraNo, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.rbResolucionAduaneraNo.Location = New System.Drawing.Point(64, 4)
        Me.rbResolucionAduaneraNo.Name = Global.WelbeTo.My.Resources.Resources.rbResolucionAduaneraNo_Name
        Me.RequiredValidator1.SetRequired(Me.rbResolucionAduaneraNo, False)
        Me.rbResolucionAduaneraNo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.rbResolucionAduaneraNo.Size = New System.Drawing.Size(41, 17)
        Me.rbResolucionAduaneraNo.TabIndex = 48
        Me.rbResolucionAduaneraNo.TabStop = True
        Me.rbResolucionAduaneraNo.Text = Global.WelbeTo.My.Resources.Resources.NO
        Me.rbResolucionAduaneraNo.UseVisualStyleBackColor = True
        '
        'rbResolucionAduaneraSi
        '
        Me.rbResolucionAduaneraSi.AutoSize = True
        Me.rbResolucionAduaneraSi.ContextMenuStrip = Me.ContextMenuStripDeleteCheck
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.rbResolucionAduaneraSi, True)
        Me.RequiredValidator1.SetDisplayName(Me.rbResolucionAduaneraSi, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.rbResolucionAduaneraSi.Location = New System.Drawing.Point(10, 4)
        Me.rbResolucionAduaneraSi.Name = Global.WelbeTo.My.Resources.Resources.rbResolucionAduaneraSi_Name
        Me.RequiredValidator1.SetRequired(Me.rbResolucionAduaneraSi, False)
        Me.rbResolucionAduaneraSi.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.rbResolucionAduaneraSi.Size = New System.Drawing.Size(35, 17)
        Me.rbResolucionAduaneraSi.TabIndex = 47
        Me.rbResolucionAduaneraSi.TabStop = True
        Me.rbResolucionAduaneraSi.Text = Global.WelbeTo.My.Resources.Resources.YES
        Me.rbResolucionAduaneraSi.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label17.Location = New System.Drawing.Point(6, 482)
        Me.Label17.Name = Global.WelbeTo.My.Resources.Resources.Label17_Name1
        Me.Label17.Size = New System.Drawing.Size(371, 20)
        Me.Label17.TabIndex = 43
        Me.Label17.Text = Global.WelbeTo.My.Resources.Resources.Label17_Text1
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label18.Location = New System.Drawing.Point(386, 482)
        Me.Label18.Name = Global.WelbeTo.My.Resources.Resources.Label18_Name
        Me.Label18.Size = New System.Drawing.Size(321, 20)
        Me.Label18.TabIndex = 49
        Me.Label18.Text = Global.WelbeTo.My.Resources.Resources.Label18_Text
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtConsultaClasResolucion
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtConsultaClasResolucion, True)
        Me.TextboxValidator1.SetDataType(Me.txtConsultaClasResolucion, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtConsultaClasResolucion, Global.WelbeTo.My.Resources.Resources.txtConsultaClasResolucion_DisplayName)
        Me.txtConsultaClasResolucion.Location = New System.Drawing.Point(6, 508)
        Me.txtConsultaClasResolucion.MaxLength = 201
        Me.TextboxValidator1.SetMaxValue(Me.txtConsultaClasResolucion, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.TextboxValidator1.SetMinValue(Me.txtConsultaClasResolucion, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.txtConsultaClasResolucion.Name = Global.WelbeTo.My.Resources.Resources.txtConsultaClasResolucion_Name
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtConsultaClasResolucion, Global.WelbeTo.My.Resources.Resources.REGEX_VALID_ABREVIATED_NAMES_ERRMSG_2)
        Me.TextboxValidator1.SetRegularExpression(Me.txtConsultaClasResolucion, Global.WelbeTo.My.Resources.Resources.REGEX_VALID_ABREVIATED_NAMES)
        Me.TextboxValidator1.SetRequired(Me.txtConsultaClasResolucion, False)
        Me.txtConsultaClasResolucion.Size = New System.Drawing.Size(351, 20)
        Me.txtConsultaClasResolucion.TabIndex = 44
        '
        'txtResolucionAduaneraNumero
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtResolucionAduaneraNumero, True)
        Me.TextboxValidator1.SetDataType(Me.txtResolucionAduaneraNumero, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtResolucionAduaneraNumero, Global.WelbeTo.My.Resources.Resources.Label18_Text)
        Me.txtResolucionAduaneraNumero.Location = New System.Drawing.Point(386, 508)
        Me.txtResolucionAduaneraNumero.MaxLength = 201
        Me.TextboxValidator1.SetMaxValue(Me.txtResolucionAduaneraNumero, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.TextboxValidator1.SetMinValue(Me.txtResolucionAduaneraNumero, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.txtResolucionAduaneraNumero.Name = Global.WelbeTo.My.Resources.Resources.txtResolucionAduaneraNumero_Name
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtResolucionAduaneraNumero, Global.WelbeTo.My.Resources.Resources.REGEX_VALID_ADDITIONAL_NUMBERS_ERRMSG_2)
        Me.TextboxValidator1.SetRegularExpression(Me.txtResolucionAduaneraNumero, Global.WelbeTo.My.Resources.Resources.REGEX_VALID_ABREVIATED_NAMES)
        Me.TextboxValidator1.SetRequired(Me.txtResolucionAduaneraNumero, False)
        Me.txtResolucionAduaneraNumero.Size = New System.Drawing.Size(298, 20)
        Me.txtResolucionAduaneraNumero.TabIndex = 50
        '
        'Label19
        '
        Me.Label19.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label19.Location = New System.Drawing.Point(386, 533)
        Me.Label19.Name = Global.WelbeTo.My.Resources.Resources.Label19_Name1
        Me.Label19.Size = New System.Drawing.Size(321, 20)
        Me.Label19.TabIndex = 51
        Me.Label19.Text = Global.WelbeTo.My.Resources.Resources.Label11_Text1
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label20.Location = New System.Drawing.Point(386, 584)
        Me.Label20.Name = Global.WelbeTo.My.Resources.Resources.Label20_Name1
        Me.Label20.Size = New System.Drawing.Size(321, 20)
        Me.Label20.TabIndex = 53
        Me.Label20.Text = Global.WelbeTo.My.Resources.Resources.Label20_Text1
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpResolucionAduaneraFecha
        '
        Me.dtpResolucionAduaneraFecha.ContextMenuStrip = Me.ContextMenuStripDeleteDate
        Me.dtpResolucionAduaneraFecha.CustomFormat = Global.WelbeTo.My.Resources.Resources.DATE_FORMAT
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.dtpResolucionAduaneraFecha, True)
        Me.RequiredValidator1.SetDisplayName(Me.dtpResolucionAduaneraFecha, Global.WelbeTo.My.Resources.Resources.FIELD_DATE_CUSTOMS_RESOLUTION)
        Me.dtpResolucionAduaneraFecha.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpResolucionAduaneraFecha.Location = New System.Drawing.Point(386, 559)
        Me.dtpResolucionAduaneraFecha.MaxDate = New Date(3000, 12, 31, 0, 0, 0, 0)
        Me.dtpResolucionAduaneraFecha.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtpResolucionAduaneraFecha.Name = Global.WelbeTo.My.Resources.Resources.dtpResolucionAduaneraFecha_Name
        Me.RequiredValidator1.SetRequired(Me.dtpResolucionAduaneraFecha, False)
        Me.dtpResolucionAduaneraFecha.Size = New System.Drawing.Size(100, 20)
        Me.dtpResolucionAduaneraFecha.TabIndex = 52
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.rbResolucionAduaneraEscNo)
        Me.Panel6.Controls.Add(Me.rbResolucionAduaneraEscSi)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.Panel6, True)
        Me.RequiredValidator1.SetDisplayName(Me.Panel6, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.Panel6.Location = New System.Drawing.Point(386, 610)
        Me.Panel6.Name = Global.WelbeTo.My.Resources.Resources.Panel6_Name
        Me.RequiredValidator1.SetRequired(Me.Panel6, False)
        Me.Panel6.Size = New System.Drawing.Size(312, 24)
        Me.Panel6.TabIndex = 54
        '
        'rbResolucionAduaneraEscNo
        '
        Me.rbResolucionAduaneraEscNo.AutoSize = True
        Me.rbResolucionAduaneraEscNo.ContextMenuStrip = Me.ContextMenuStripDeleteCheck
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.rbResolucionAduaneraEscNo, True)
        Me.RequiredValidator1.SetDisplayName(Me.rbResolucionAduaneraEscNo, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.rbResolucionAduaneraEscNo.Location = New System.Drawing.Point(64, 4)
        Me.rbResolucionAduaneraEscNo.Name = Global.WelbeTo.My.Resources.Resources.rbResolucionAduaneraEscNo_Name
        Me.RequiredValidator1.SetRequired(Me.rbResolucionAduaneraEscNo, False)
        Me.rbResolucionAduaneraEscNo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.rbResolucionAduaneraEscNo.Size = New System.Drawing.Size(41, 17)
        Me.rbResolucionAduaneraEscNo.TabIndex = 56
        Me.rbResolucionAduaneraEscNo.TabStop = True
        Me.rbResolucionAduaneraEscNo.Text = Global.WelbeTo.My.Resources.Resources.NO
        Me.rbResolucionAduaneraEscNo.UseVisualStyleBackColor = True
        '
        'rbResolucionAduaneraEscSi
        '
        Me.rbResolucionAduaneraEscSi.AutoSize = True
        Me.rbResolucionAduaneraEscSi.ContextMenuStrip = Me.ContextMenuStripDeleteCheck
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.rbResolucionAduaneraEscSi, True)
        Me.RequiredValidator1.SetDisplayName(Me.rbResolucionAduaneraEscSi, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.rbResolucionAduaneraEscSi.Location = New System.Drawing.Point(10, 4)
        Me.rbResolucionAduaneraEscSi.Name = Global.WelbeTo.My.Resources.Resources.rbResolucionAduaneraEscSi_Name
        Me.RequiredValidator1.SetRequired(Me.rbResolucionAduaneraEscSi, False)
        Me.rbResolucionAduaneraEscSi.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.rbResolucionAduaneraEscSi.Size = New System.Drawing.Size(35, 17)
        Me.rbResolucionAduaneraEscSi.TabIndex = 55
        Me.rbResolucionAduaneraEscSi.TabStop = True
        Me.rbResolucionAduaneraEscSi.Text = Global.WelbeTo.My.Resources.Resources.YES
        Me.rbResolucionAduaneraEscSi.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label21.Location = New System.Drawing.Point(386, 640)
        Me.Label21.Name = Global.WelbeTo.My.Resources.Resources.Label21_Name
        Me.Label21.Size = New System.Drawing.Size(321, 20)
        Me.Label21.TabIndex = 57
        Me.Label21.Text = Global.WelbeTo.My.Resources.Resources.Label3_Text
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtResolucionAduaneraDisp
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtResolucionAduaneraDisp, True)
        Me.TextboxValidator1.SetDataType(Me.txtResolucionAduaneraDisp, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtResolucionAduaneraDisp, Global.WelbeTo.My.Resources.Resources.txtResolucionAduaneraDisp_DisplayName)
        Me.txtResolucionAduaneraDisp.Location = New System.Drawing.Point(386, 666)
        Me.txtResolucionAduaneraDisp.MaxLength = 201
        Me.TextboxValidator1.SetMaxValue(Me.txtResolucionAduaneraDisp, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.TextboxValidator1.SetMinValue(Me.txtResolucionAduaneraDisp, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.txtResolucionAduaneraDisp.Name = Global.WelbeTo.My.Resources.Resources.txtResolucionAduaneraDisp_Name
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtResolucionAduaneraDisp, Global.WelbeTo.My.Resources.Resources.REGEX_VALID_ABREVIATED_NAMES_ERRMSG_3)
        Me.TextboxValidator1.SetRegularExpression(Me.txtResolucionAduaneraDisp, Global.WelbeTo.My.Resources.Resources.REGEX_VALID_ABREVIATED_NAMES)
        Me.TextboxValidator1.SetRequired(Me.txtResolucionAduaneraDisp, False)
        Me.txtResolucionAduaneraDisp.Size = New System.Drawing.Size(298, 20)
        Me.txtResolucionAduaneraDisp.TabIndex = 58
        '
        'cboCondicionVta
        '
        Me.cboCondicionVta.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboCondicionVta.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.cboCondicionVta, True)
        Me.RequiredValidator1.SetDisplayName(Me.cboCondicionVta, Global.WelbeTo.My.Resources.Resources.cboCondicionVta_DisplayName)
        Me.cboCondicionVta.FormattingEnabled = True
        Me.cboCondicionVta.Location = New System.Drawing.Point(6, 289)
        Me.cboCondicionVta.Name = Global.WelbeTo.My.Resources.Resources.cboCondicionVta_Name
        Me.RequiredValidator1.SetRequired(Me.cboCondicionVta, True)
        Me.cboCondicionVta.Size = New System.Drawing.Size(351, 21)
        Me.cboCondicionVta.TabIndex = 38
        '
        'tpConsultarHojaValor
        '
        Me.tpConsultarHojaValor.BackColor = System.Drawing.Color.White
        Me.tpConsultarHojaValor.Controls.Add(Me.btnExport)
        Me.tpConsultarHojaValor.Controls.Add(Me.lblFilter)
        Me.tpConsultarHojaValor.Controls.Add(Me.txtFilter)
        Me.tpConsultarHojaValor.Controls.Add(Me.btnRefresh)
        Me.tpConsultarHojaValor.Controls.Add(Me.btnOficialiceToAfip)
        Me.tpConsultarHojaValor.Controls.Add(Me.btnDownload)
        Me.tpConsultarHojaValor.Controls.Add(Me.btnSendAfip)
        Me.tpConsultarHojaValor.Controls.Add(Me.btnContinue)
        Me.tpConsultarHojaValor.Controls.Add(Me.btnStop)
        Me.tpConsultarHojaValor.Controls.Add(Me.lvHDV)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.tpConsultarHojaValor, True)
        Me.RequiredValidator1.SetDisplayName(Me.tpConsultarHojaValor, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.tpConsultarHojaValor.Location = New System.Drawing.Point(4, 22)
        Me.tpConsultarHojaValor.Name = Global.WelbeTo.My.Resources.Resources.tpConsultarHojaValor_Name
        Me.tpConsultarHojaValor.Padding = New System.Windows.Forms.Padding(3)
        Me.RequiredValidator1.SetRequired(Me.tpConsultarHojaValor, False)
        Me.tpConsultarHojaValor.Size = New System.Drawing.Size(725, 547)
        Me.tpConsultarHojaValor.TabIndex = 0
        Me.tpConsultarHojaValor.Text = Global.WelbeTo.My.Resources.Resources.tpConsultarHojaValor_Text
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
        Me.btnExport.Name = Global.WelbeTo.My.Resources.Resources.btnExport_Name
        Me.btnExport.Size = New System.Drawing.Size(47, 36)
        Me.btnExport.TabIndex = 116
        Me.btnExport.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnExport.UseVisualStyleBackColor = True
        '
        'lblFilter
        '
        Me.lblFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFilter.AutoSize = True
        Me.lblFilter.ForeColor = System.Drawing.Color.Black
        Me.lblFilter.Location = New System.Drawing.Point(520, 16)
        Me.lblFilter.Name = Global.WelbeTo.My.Resources.Resources.lblFilter_Name
        Me.lblFilter.Size = New System.Drawing.Size(35, 13)
        Me.lblFilter.TabIndex = 107
        Me.lblFilter.Text = Global.WelbeTo.My.Resources.Resources.lblFilter_Text
        '
        'txtFilter
        '
        Me.txtFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFilter.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtFilter, True)
        Me.TextboxValidator1.SetDataType(Me.txtFilter, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtFilter, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.txtFilter.ForeColor = System.Drawing.Color.Black
        Me.txtFilter.Location = New System.Drawing.Point(579, 14)
        Me.txtFilter.MaxLength = 30
        Me.TextboxValidator1.SetMaxValue(Me.txtFilter, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.TextboxValidator1.SetMinValue(Me.txtFilter, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.txtFilter.Name = Global.WelbeTo.My.Resources.Resources.txtFilter_Name
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtFilter, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.TextboxValidator1.SetRegularExpression(Me.txtFilter, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.TextboxValidator1.SetRequired(Me.txtFilter, False)
        Me.txtFilter.Size = New System.Drawing.Size(143, 20)
        Me.txtFilter.TabIndex = 108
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
        Me.btnRefresh.Location = New System.Drawing.Point(74, 501)
        Me.btnRefresh.Name = Global.WelbeTo.My.Resources.Resources.btnRefresh_Name
        Me.btnRefresh.Size = New System.Drawing.Size(93, 40)
        Me.btnRefresh.TabIndex = 110
        Me.btnRefresh.Text = Global.WelbeTo.My.Resources.Resources.btnRefresh_Text
        Me.btnRefresh.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefresh.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'btnOficialiceToAfip
        '
        Me.btnOficialiceToAfip.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOficialiceToAfip.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOficialiceToAfip.ForeColor = System.Drawing.Color.Black
        Me.btnOficialiceToAfip.IconChar = FontAwesome.Sharp.IconChar.Receipt
        Me.btnOficialiceToAfip.IconColor = System.Drawing.Color.Black
        Me.btnOficialiceToAfip.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnOficialiceToAfip.IconSize = 28
        Me.btnOficialiceToAfip.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOficialiceToAfip.Location = New System.Drawing.Point(408, 501)
        Me.btnOficialiceToAfip.Name = Global.WelbeTo.My.Resources.Resources.btnOficialiceToAfip_Name
        Me.btnOficialiceToAfip.Size = New System.Drawing.Size(118, 40)
        Me.btnOficialiceToAfip.TabIndex = 113
        Me.btnOficialiceToAfip.Text = Global.WelbeTo.My.Resources.Resources.btnOficialiceToAfip_Text
        Me.btnOficialiceToAfip.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOficialiceToAfip.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnOficialiceToAfip.UseVisualStyleBackColor = True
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
        Me.btnDownload.Location = New System.Drawing.Point(173, 501)
        Me.btnDownload.Name = Global.WelbeTo.My.Resources.Resources.btnDownload_Name
        Me.btnDownload.Size = New System.Drawing.Size(120, 40)
        Me.btnDownload.TabIndex = 111
        Me.btnDownload.Text = Global.WelbeTo.My.Resources.Resources.btnDownload_Text
        Me.btnDownload.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDownload.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDownload.UseVisualStyleBackColor = True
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
        Me.btnSendAfip.Location = New System.Drawing.Point(299, 501)
        Me.btnSendAfip.Name = Global.WelbeTo.My.Resources.Resources.btnSendAfip_Name
        Me.btnSendAfip.Size = New System.Drawing.Size(103, 40)
        Me.btnSendAfip.TabIndex = 112
        Me.btnSendAfip.Text = Global.WelbeTo.My.Resources.Resources.btnSendAfip_Text
        Me.btnSendAfip.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSendAfip.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSendAfip.UseVisualStyleBackColor = True
        '
        'btnContinue
        '
        Me.btnContinue.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnContinue.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnContinue.ForeColor = System.Drawing.Color.Black
        Me.btnContinue.IconChar = FontAwesome.Sharp.IconChar.Edit
        Me.btnContinue.IconColor = System.Drawing.Color.Black
        Me.btnContinue.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnContinue.IconSize = 28
        Me.btnContinue.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnContinue.Location = New System.Drawing.Point(530, 501)
        Me.btnContinue.Name = Global.WelbeTo.My.Resources.Resources.btnContinue_Name
        Me.btnContinue.Size = New System.Drawing.Size(93, 40)
        Me.btnContinue.TabIndex = 114
        Me.btnContinue.Text = Global.WelbeTo.My.Resources.Resources.btnContinue_Text
        Me.btnContinue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnContinue.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnContinue.UseVisualStyleBackColor = True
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
        Me.btnStop.Name = Global.WelbeTo.My.Resources.Resources.btnStop_Name
        Me.btnStop.Size = New System.Drawing.Size(93, 40)
        Me.btnStop.TabIndex = 115
        Me.btnStop.Text = Global.WelbeTo.My.Resources.Resources.GENERIC_STOP
        Me.btnStop.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStop.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnStop.UseVisualStyleBackColor = True
        '
        'lvHDV
        '
        Me.lvHDV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lvHDV.CheckBoxes = True
        Me.lvHDV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader12, Me.ColumnHeader23, Me.ColumnHeader21, Me.ColumnHeader5, Me.ColumnHeader9, Me.ColumnHeader10})
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.lvHDV, True)
        Me.RequiredValidator1.SetDisplayName(Me.lvHDV, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.lvHDV.FullRowSelect = True
        Me.lvHDV.HideSelection = False
        Me.lvHDV.Location = New System.Drawing.Point(3, 47)
        Me.lvHDV.MultiSelect = False
        Me.lvHDV.Name = Global.WelbeTo.My.Resources.Resources.lvHDV_Name
        Me.RequiredValidator1.SetRequired(Me.lvHDV, False)
        Me.lvHDV.Size = New System.Drawing.Size(719, 449)
        Me.lvHDV.TabIndex = 109
        Me.lvHDV.UseCompatibleStateImageBehavior = False
        Me.lvHDV.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = Global.WelbeTo.My.Resources.Resources.cboAduana_DisplayName
        Me.ColumnHeader2.Width = 137
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = Global.WelbeTo.My.Resources.Resources.ColumnHeader12_Text
        Me.ColumnHeader12.Width = 109
        '
        'ColumnHeader23
        '
        Me.ColumnHeader23.Text = Global.WelbeTo.My.Resources.Resources.HojaDeValor_DateTime
        Me.ColumnHeader23.Width = 109
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = Global.WelbeTo.My.Resources.Resources.GENERIC_STATUS
        Me.ColumnHeader21.Width = 48
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = Global.WelbeTo.My.Resources.Resources.ColumnHeader5_Text
        Me.ColumnHeader5.Width = 133
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = Global.WelbeTo.My.Resources.Resources.GENERIC_COLUMNHEADER_DATE
        Me.ColumnHeader9.Width = 104
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = Global.WelbeTo.My.Resources.Resources.ColumnHeader10_Text
        Me.ColumnHeader10.Width = 90
        '
        'tpRegistrarHojaValor
        '
        Me.tpRegistrarHojaValor.BackColor = System.Drawing.Color.White
        Me.tpRegistrarHojaValor.Controls.Add(Me.btnCargaRapidaVendedor)
        Me.tpRegistrarHojaValor.Controls.Add(Me.lblHoja)
        Me.tpRegistrarHojaValor.Controls.Add(Me.btnNext)
        Me.tpRegistrarHojaValor.Controls.Add(Me.btnLast)
        Me.tpRegistrarHojaValor.Controls.Add(Me.btnNueva)
        Me.tpRegistrarHojaValor.Controls.Add(Me.grpDec)
        Me.tpRegistrarHojaValor.Controls.Add(Me.PanelForm)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.tpRegistrarHojaValor, True)
        Me.RequiredValidator1.SetDisplayName(Me.tpRegistrarHojaValor, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.tpRegistrarHojaValor.Location = New System.Drawing.Point(4, 22)
        Me.tpRegistrarHojaValor.Name = Global.WelbeTo.My.Resources.Resources.tpRegistrarHojaValor_Name
        Me.tpRegistrarHojaValor.Padding = New System.Windows.Forms.Padding(3)
        Me.RequiredValidator1.SetRequired(Me.tpRegistrarHojaValor, False)
        Me.tpRegistrarHojaValor.Size = New System.Drawing.Size(725, 547)
        Me.tpRegistrarHojaValor.TabIndex = 1
        Me.tpRegistrarHojaValor.Text = Global.WelbeTo.My.Resources.Resources.tpRegistrarHojaValor_Text
        '
        'btnCargaRapidaVendedor
        '
        Me.btnCargaRapidaVendedor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCargaRapidaVendedor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCargaRapidaVendedor.ForeColor = System.Drawing.Color.Black
        Me.btnCargaRapidaVendedor.IconChar = FontAwesome.Sharp.IconChar.TachometerAlt
        Me.btnCargaRapidaVendedor.IconColor = System.Drawing.Color.Black
        Me.btnCargaRapidaVendedor.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnCargaRapidaVendedor.IconSize = 28
        Me.btnCargaRapidaVendedor.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCargaRapidaVendedor.Location = New System.Drawing.Point(501, 94)
        Me.btnCargaRapidaVendedor.Name = Global.WelbeTo.My.Resources.Resources.btnCargaRapidaVendedor_Name
        Me.btnCargaRapidaVendedor.Size = New System.Drawing.Size(122, 40)
        Me.btnCargaRapidaVendedor.TabIndex = 135
        Me.btnCargaRapidaVendedor.Text = Global.WelbeTo.My.Resources.Resources.btnCargaRapidaVendedor_Text
        Me.btnCargaRapidaVendedor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCargaRapidaVendedor.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCargaRapidaVendedor.UseVisualStyleBackColor = True
        Me.btnCargaRapidaVendedor.Visible = False
        '
        'lblHoja
        '
        Me.lblHoja.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblHoja.AutoSize = True
        Me.lblHoja.Font = New System.Drawing.Font(Global.WelbeTo.My.Resources.Resources.DEFAULT_FONT, 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHoja.Location = New System.Drawing.Point(346, 108)
        Me.lblHoja.Name = Global.WelbeTo.My.Resources.Resources.lblHoja_Name
        Me.lblHoja.Size = New System.Drawing.Size(47, 13)
        Me.lblHoja.TabIndex = 8
        Me.lblHoja.Text = Global.WelbeTo.My.Resources.Resources.lblHoja_Text
        Me.lblHoja.Visible = False
        '
        'btnNext
        '
        Me.btnNext.Enabled = False
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNext.ForeColor = System.Drawing.Color.Black
        Me.btnNext.IconChar = FontAwesome.Sharp.IconChar.ArrowCircleRight
        Me.btnNext.IconColor = System.Drawing.Color.Black
        Me.btnNext.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnNext.IconSize = 28
        Me.btnNext.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNext.Location = New System.Drawing.Point(99, 94)
        Me.btnNext.Name = Global.WelbeTo.My.Resources.Resources.btnNext_Name
        Me.btnNext.Size = New System.Drawing.Size(91, 40)
        Me.btnNext.TabIndex = 7
        Me.btnNext.Text = Global.WelbeTo.My.Resources.Resources.btnNext_Text
        Me.btnNext.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNext.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnNext.UseVisualStyleBackColor = True
        Me.btnNext.Visible = False
        '
        'btnLast
        '
        Me.btnLast.Enabled = False
        Me.btnLast.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLast.ForeColor = System.Drawing.Color.Black
        Me.btnLast.IconChar = FontAwesome.Sharp.IconChar.ArrowCircleLeft
        Me.btnLast.IconColor = System.Drawing.Color.Black
        Me.btnLast.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnLast.IconSize = 28
        Me.btnLast.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLast.Location = New System.Drawing.Point(3, 94)
        Me.btnLast.Name = Global.WelbeTo.My.Resources.Resources.btnLast_Name
        Me.btnLast.Size = New System.Drawing.Size(90, 40)
        Me.btnLast.TabIndex = 6
        Me.btnLast.Text = Global.WelbeTo.My.Resources.Resources.btnLast_Text
        Me.btnLast.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLast.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnLast.UseVisualStyleBackColor = True
        Me.btnLast.Visible = False
        '
        'btnNueva
        '
        Me.btnNueva.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNueva.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNueva.ForeColor = System.Drawing.Color.Black
        Me.btnNueva.IconChar = FontAwesome.Sharp.IconChar.PlusCircle
        Me.btnNueva.IconColor = System.Drawing.Color.Black
        Me.btnNueva.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnNueva.IconSize = 28
        Me.btnNueva.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNueva.Location = New System.Drawing.Point(629, 94)
        Me.btnNueva.Name = Global.WelbeTo.My.Resources.Resources.btnNueva_Name
        Me.btnNueva.Size = New System.Drawing.Size(90, 40)
        Me.btnNueva.TabIndex = 9
        Me.btnNueva.Text = Global.WelbeTo.My.Resources.Resources.btnNueva_Text
        Me.btnNueva.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNueva.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnNueva.UseVisualStyleBackColor = True
        Me.btnNueva.Visible = False
        '
        'grpDec
        '
        Me.grpDec.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.grpDec.AutoSize = True
        Me.grpDec.Controls.Add(Me.cboAduana)
        Me.grpDec.Controls.Add(Me.lblAdu)
        Me.grpDec.Controls.Add(Me.lblEstado)
        Me.grpDec.Controls.Add(Me.txtIDDT)
        Me.grpDec.Controls.Add(Me.btnIDDT)
        Me.grpDec.Controls.Add(Me.lblIdent)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.grpDec, True)
        Me.RequiredValidator1.SetDisplayName(Me.grpDec, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.grpDec.ForeColor = System.Drawing.Color.Black
        Me.grpDec.Location = New System.Drawing.Point(49, 7)
        Me.grpDec.Name = Global.WelbeTo.My.Resources.Resources.grpDec_Name
        Me.RequiredValidator1.SetRequired(Me.grpDec, False)
        Me.grpDec.Size = New System.Drawing.Size(616, 85)
        Me.grpDec.TabIndex = 1
        Me.grpDec.TabStop = False
        Me.grpDec.Text = Global.WelbeTo.My.Resources.Resources.cboAduana_DisplayName
        '
        'cboAduana
        '
        Me.cboAduana.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cboAduana.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboAduana.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.cboAduana, True)
        Me.RequiredValidator1.SetDisplayName(Me.cboAduana, Global.WelbeTo.My.Resources.Resources.GENERIC_GROUP_OFFICE_CODE_AND_NAME)
        Me.cboAduana.Enabled = False
        Me.cboAduana.FormattingEnabled = True
        Me.cboAduana.Location = New System.Drawing.Point(128, 17)
        Me.cboAduana.MaxDropDownItems = 20
        Me.cboAduana.Name = Global.WelbeTo.My.Resources.Resources.cboAduana_Name
        Me.RequiredValidator1.SetRequired(Me.cboAduana, True)
        Me.cboAduana.Size = New System.Drawing.Size(215, 21)
        Me.cboAduana.TabIndex = 7
        '
        'lblAdu
        '
        Me.lblAdu.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblAdu.AutoSize = True
        Me.lblAdu.ForeColor = System.Drawing.Color.Black
        Me.lblAdu.Location = New System.Drawing.Point(49, 20)
        Me.lblAdu.Name = Global.WelbeTo.My.Resources.Resources.lblAdu_Name
        Me.lblAdu.Size = New System.Drawing.Size(47, 13)
        Me.lblAdu.TabIndex = 6
        Me.lblAdu.Text = Global.WelbeTo.My.Resources.Resources.lblAdu_Text
        '
        'lblEstado
        '
        Me.lblEstado.AutoSize = True
        Me.lblEstado.Font = New System.Drawing.Font(Global.WelbeTo.My.Resources.Resources.DEFAULT_FONT, 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEstado.Location = New System.Drawing.Point(377, 49)
        Me.lblEstado.Name = Global.WelbeTo.My.Resources.Resources.lblEstado_Name
        Me.lblEstado.Size = New System.Drawing.Size(51, 13)
        Me.lblEstado.TabIndex = 5
        Me.lblEstado.Text = Global.WelbeTo.My.Resources.Resources.lblEstado_Text
        Me.lblEstado.Visible = False
        '
        'txtIDDT
        '
        Me.txtIDDT.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtIDDT, True)
        Me.TextboxValidator1.SetDataType(Me.txtIDDT, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtIDDT, Global.WelbeTo.My.Resources.Resources.cboAduana_DisplayName)
        Me.txtIDDT.Location = New System.Drawing.Point(128, 44)
        Me.txtIDDT.MaxLength = 16
        Me.TextboxValidator1.SetMaxValue(Me.txtIDDT, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.TextboxValidator1.SetMinValue(Me.txtIDDT, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.txtIDDT.Name = Global.WelbeTo.My.Resources.Resources.txtIDDT_Name
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtIDDT, Global.WelbeTo.My.Resources.Resources.REGEX_VALID_ID_DOCUMENT_TRANSPORT_ERRMSG)
        Me.TextboxValidator1.SetRegularExpression(Me.txtIDDT, Global.WelbeTo.My.Resources.Resources.REGEX_VALID_ID_DOCUMENT_TRANSPORT)
        Me.TextboxValidator1.SetRequired(Me.txtIDDT, False)
        Me.txtIDDT.Size = New System.Drawing.Size(183, 20)
        Me.txtIDDT.TabIndex = 3
        '
        'btnIDDT
        '
        Me.btnIDDT.Font = New System.Drawing.Font(Global.WelbeTo.My.Resources.Resources.DEFAULT_FONT, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnIDDT.Location = New System.Drawing.Point(317, 43)
        Me.btnIDDT.Name = Global.WelbeTo.My.Resources.Resources.btnIDDT_Name
        Me.btnIDDT.Size = New System.Drawing.Size(26, 23)
        Me.btnIDDT.TabIndex = 4
        Me.btnIDDT.Text = Global.WelbeTo.My.Resources.Resources.IDROMAN
        Me.btnIDDT.UseVisualStyleBackColor = True
        '
        'lblIdent
        '
        Me.lblIdent.AutoSize = True
        Me.lblIdent.Location = New System.Drawing.Point(49, 47)
        Me.lblIdent.Name = Global.WelbeTo.My.Resources.Resources.lblIdent_Name
        Me.lblIdent.Size = New System.Drawing.Size(68, 13)
        Me.lblIdent.TabIndex = 2
        Me.lblIdent.Text = Global.WelbeTo.My.Resources.Resources.lblIdent_Text
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.tpRegistrarHojaValor)
        Me.TabControl.Controls.Add(Me.tpConsultarHojaValor)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.Location = New System.Drawing.Point(0, 0)
        Me.TabControl.Name = Global.WelbeTo.My.Resources.Resources.TabControl_Name
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(733, 573)
        Me.TabControl.TabIndex = 0
        '
        'TextboxValidator1
        '
        Me.TextboxValidator1.BlinkRate = 250
        Me.TextboxValidator1.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.TextboxValidator1.CustomValidationHolder = Nothing
        Me.TextboxValidator1.InvalidBackColor = System.Drawing.Color.Empty
        Me.TextboxValidator1.TooltipProvider = Nothing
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
        'ValueSheet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(733, 573)
        Me.Controls.Add(Me.TabControl)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me, True)
        Me.RequiredValidator1.SetDisplayName(Me, Global.WelbeTo.My.Resources.Resources.FIELD_VALIDATOR_NAME)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = Global.WelbeTo.My.Resources.Resources.Name
        Me.RequiredValidator1.SetRequired(Me, False)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = Global.WelbeTo.My.Resources.Resources.Form1_Text
        Me.PanelForm.ResumeLayout(False)
        Me.PanelConceptos.ResumeLayout(False)
        Me.gbFacturas.ResumeLayout(False)
        Me.gbFacturas.PerformLayout()
        Me.ContextMenuStripDeleteDate.ResumeLayout(False)
        Me.gbConcepto.ResumeLayout(False)
        Me.gbConcepto.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        Me.ContextMenuStripDeleteCheck.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.Panel18.ResumeLayout(False)
        Me.Panel18.PerformLayout()
        Me.Panel19.ResumeLayout(False)
        Me.Panel19.PerformLayout()
        Me.TableLayoutPanel.ResumeLayout(False)
        Me.TableLayoutPanel.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.tpConsultarHojaValor.ResumeLayout(False)
        Me.tpConsultarHojaValor.PerformLayout()
        Me.tpRegistrarHojaValor.ResumeLayout(False)
        Me.tpRegistrarHojaValor.PerformLayout()
        Me.grpDec.ResumeLayout(False)
        Me.grpDec.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
