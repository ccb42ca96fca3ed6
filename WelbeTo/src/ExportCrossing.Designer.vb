Partial Class ExportCrossing
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ExportCrossing))
        Me.grpDec = New System.Windows.Forms.GroupBox()
        Me.cboAduana = New System.Windows.Forms.ComboBox()
        Me.lblAdu = New System.Windows.Forms.Label()
        Me.btnConsultar = New FontAwesome.Sharp.IconButton()
        Me.lblEstado = New System.Windows.Forms.Label()
        Me.txtIDDT = New System.Windows.Forms.TextBox()
        Me.btnIDDT = New System.Windows.Forms.Button()
        Me.lblIdent = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tpDeclaracion = New System.Windows.Forms.TabPage()
        Me.txtDECruta = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtDECfechaCansTrans = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtDECcircuitoSeleccion = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtDECramo = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtDECcierrePrecumplido = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtDECfechaPostEmbarque = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtDECprecumplidoConforme = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtDECfechaCumplido = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtDECcierreCumplido = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtDECfechaPrecumplido = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtDECcumplidoConforme = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtDECfechaPresentacion = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtDECbultosConformes = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtDECfechaOficializacion = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtDECimpoDescripcion = New System.Windows.Forms.TextBox()
        Me.txtDECimpo = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDECdestinacionDescripcion = New System.Windows.Forms.TextBox()
        Me.txtDECdestinacion = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tpReintegro = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lvREINmotivos = New System.Windows.Forms.ListView()
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtREINfecha = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtREINmonto = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtREINestado = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtREINdivisa = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtREINdemora = New System.Windows.Forms.TextBox()
        Me.txtREINunidadesConformes = New System.Windows.Forms.TextBox()
        Me.txtREINfechaBloqueo = New System.Windows.Forms.TextBox()
        Me.txtREINbloqueado = New System.Windows.Forms.TextBox()
        Me.txtREINfechaCruce = New System.Windows.Forms.TextBox()
        Me.tpBultos = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtBULpesoPrecumplido = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtBULcantidadPrecumplida = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtBULpesoCumplido = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtBULcantidadCumplida = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.tpDocumentos = New System.Windows.Forms.TabPage()
        Me.lvDOCdocumentos = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.tpItems = New System.Windows.Forms.TabPage()
        Me.lvITEMitemslitigiosos = New System.Windows.Forms.ListView()
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.tpTitulo = New System.Windows.Forms.TabPage()
        Me.lvTITtituloTransporte = New System.Windows.Forms.ListView()
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader16 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.tpContenedores = New System.Windows.Forms.TabPage()
        Me.lvCONTcontenedores = New System.Windows.Forms.ListView()
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.tpBajas = New System.Windows.Forms.TabPage()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.lvBAJAdatosContenedores = New System.Windows.Forms.ListView()
        Me.ColumnHeader19 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader20 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader21 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader22 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.lvBAJAdatosItems = New System.Windows.Forms.ListView()
        Me.ColumnHeader17 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader18 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtBAJArutaRemision = New System.Windows.Forms.TextBox()
        Me.txtBAJAresolDispos = New System.Windows.Forms.TextBox()
        Me.txtBAJAfechaUltimoCumplido = New System.Windows.Forms.TextBox()
        Me.txtBAJAprecumplidoCerrado = New System.Windows.Forms.TextBox()
        Me.txtBAJAprecumplidoConforme = New System.Windows.Forms.TextBox()
        Me.txtBAJAcumplidoCerrado = New System.Windows.Forms.TextBox()
        Me.txtBAJAcumplidoConforme = New System.Windows.Forms.TextBox()
        Me.txtBAJAfechaCancTrans = New System.Windows.Forms.TextBox()
        Me.txtBAJApesoPrecmplido = New System.Windows.Forms.TextBox()
        Me.txtBAJAcantidadPrecumplida = New System.Windows.Forms.TextBox()
        Me.txtBAJApesoCumplido = New System.Windows.Forms.TextBox()
        Me.txtBAJAcantidadCumplida = New System.Windows.Forms.TextBox()
        Me.txtBAJAfechaOperacion = New System.Windows.Forms.TextBox()
        Me.txtBAJAfechaUltimoPrecumplido = New System.Windows.Forms.TextBox()
        Me.ValidationManager1 = New WelbeTo.ValidationManager(Me.components)
        Me.RequiredValidator1 = New WelbeTo.RequiredValidator(Me.components)
        Me.TextboxValidator1 = New WelbeTo.TextboxValidator(Me.components)
        Me.grpDec.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tpDeclaracion.SuspendLayout()
        Me.tpReintegro.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.tpBultos.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.tpDocumentos.SuspendLayout()
        Me.tpItems.SuspendLayout()
        Me.tpTitulo.SuspendLayout()
        Me.tpContenedores.SuspendLayout()
        Me.tpBajas.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpDec
        '
        Me.grpDec.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.grpDec.AutoSize = True
        Me.grpDec.Controls.Add(Me.cboAduana)
        Me.grpDec.Controls.Add(Me.lblAdu)
        Me.grpDec.Controls.Add(Me.btnConsultar)
        Me.grpDec.Controls.Add(Me.lblEstado)
        Me.grpDec.Controls.Add(Me.txtIDDT)
        Me.grpDec.Controls.Add(Me.btnIDDT)
        Me.grpDec.Controls.Add(Me.lblIdent)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.grpDec, True)
        Me.RequiredValidator1.SetDisplayName(Me.grpDec, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.grpDec.ForeColor = System.Drawing.Color.Black
        Me.grpDec.Location = New System.Drawing.Point(58, 3)
        Me.grpDec.Name = "grpDec"
        Me.RequiredValidator1.SetRequired(Me.grpDec, False)
        Me.grpDec.Size = New System.Drawing.Size(616, 90)
        Me.grpDec.TabIndex = 0
        Me.grpDec.TabStop = False
        Me.grpDec.Text = Global.WelbeTo.My.Resources.CSLCMultilanguaje.grpDEC
        '
        'cboAduana
        '
        Me.cboAduana.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cboAduana.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboAduana.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.cboAduana, True)
        Me.RequiredValidator1.SetDisplayName(Me.cboAduana, Global.WelbeTo.My.Resources.CSLCMultilanguaje.aduana)
        Me.cboAduana.Enabled = False
        Me.cboAduana.FormattingEnabled = True
        Me.cboAduana.Location = New System.Drawing.Point(90, 19)
        Me.cboAduana.MaxDropDownItems = 20
        Me.cboAduana.Name = "cboAduana"
        Me.RequiredValidator1.SetRequired(Me.cboAduana, True)
        Me.cboAduana.Size = New System.Drawing.Size(198, 21)
        Me.cboAduana.TabIndex = 109
        '
        'lblAdu
        '
        Me.lblAdu.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblAdu.AutoSize = True
        Me.lblAdu.ForeColor = System.Drawing.Color.Black
        Me.lblAdu.Location = New System.Drawing.Point(11, 22)
        Me.lblAdu.Name = "lblAdu"
        Me.lblAdu.Size = New System.Drawing.Size(47, 13)
        Me.lblAdu.TabIndex = 108
        Me.lblAdu.Text = "Aduana:"
        '
        'btnConsultar
        '
        Me.btnConsultar.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnConsultar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConsultar.ForeColor = System.Drawing.Color.Black
        Me.btnConsultar.IconChar = FontAwesome.Sharp.IconChar.Search
        Me.btnConsultar.IconColor = System.Drawing.Color.Black
        Me.btnConsultar.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnConsultar.IconSize = 28
        Me.btnConsultar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnConsultar.Location = New System.Drawing.Point(309, 24)
        Me.btnConsultar.Name = "btnConsultar"
        Me.btnConsultar.Size = New System.Drawing.Size(99, 40)
        Me.btnConsultar.TabIndex = 4
        Me.btnConsultar.Text = "Consultar"
        Me.btnConsultar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnConsultar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnConsultar.UseVisualStyleBackColor = True
        '
        'lblEstado
        '
        Me.lblEstado.AutoSize = True
        Me.lblEstado.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEstado.Location = New System.Drawing.Point(456, 36)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(57, 13)
        Me.lblEstado.TabIndex = 107
        Me.lblEstado.Text = "CON ERROR"
        Me.lblEstado.Visible = False
        '
        'txtIDDT
        '
        Me.txtIDDT.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtIDDT.BackColor = System.Drawing.SystemColors.Window
        Me.txtIDDT.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtIDDT, True)
        Me.TextboxValidator1.SetDataType(Me.txtIDDT, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtIDDT, Global.WelbeTo.My.Resources.CSLCMultilanguaje.grpDEC)
        Me.txtIDDT.Location = New System.Drawing.Point(90, 49)
        Me.txtIDDT.MaxLength = 16
        Me.TextboxValidator1.SetMaxValue(Me.txtIDDT, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetMinValue(Me.txtIDDT, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtIDDT.Name = "txtIDDT"
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtIDDT, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_VALIDACION_DUA_DT)
        Me.TextboxValidator1.SetRegularExpression(Me.txtIDDT, Global.WelbeTo.My.Resources.CSLCMultilanguaje.REGEX_CAMPO_CORTO_OBLIGATORIO)
        Me.TextboxValidator1.SetRequired(Me.txtIDDT, True)
        Me.txtIDDT.Size = New System.Drawing.Size(166, 20)
        Me.txtIDDT.TabIndex = 2
        '
        'btnIDDT
        '
        Me.btnIDDT.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnIDDT.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnIDDT.Location = New System.Drawing.Point(262, 48)
        Me.btnIDDT.Name = "btnIDDT"
        Me.btnIDDT.Size = New System.Drawing.Size(26, 23)
        Me.btnIDDT.TabIndex = 3
        Me.btnIDDT.Text = "..."
        Me.btnIDDT.UseVisualStyleBackColor = True
        '
        'lblIdent
        '
        Me.lblIdent.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblIdent.AutoSize = True
        Me.lblIdent.Location = New System.Drawing.Point(11, 52)
        Me.lblIdent.Name = "lblIdent"
        Me.lblIdent.Size = New System.Drawing.Size(68, 13)
        Me.lblIdent.TabIndex = 1
        Me.lblIdent.Text = "Identificador:"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tpDeclaracion)
        Me.TabControl1.Controls.Add(Me.tpReintegro)
        Me.TabControl1.Controls.Add(Me.tpBultos)
        Me.TabControl1.Controls.Add(Me.tpDocumentos)
        Me.TabControl1.Controls.Add(Me.tpItems)
        Me.TabControl1.Controls.Add(Me.tpTitulo)
        Me.TabControl1.Controls.Add(Me.tpContenedores)
        Me.TabControl1.Controls.Add(Me.tpBajas)
        Me.TabControl1.Location = New System.Drawing.Point(1, 95)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(732, 475)
        Me.TabControl1.TabIndex = 5
        Me.TabControl1.Visible = False
        '
        'tpDeclaracion
        '
        Me.tpDeclaracion.BackColor = System.Drawing.Color.White
        Me.tpDeclaracion.Controls.Add(Me.txtDECruta)
        Me.tpDeclaracion.Controls.Add(Me.Label16)
        Me.tpDeclaracion.Controls.Add(Me.txtDECfechaCansTrans)
        Me.tpDeclaracion.Controls.Add(Me.Label17)
        Me.tpDeclaracion.Controls.Add(Me.txtDECcircuitoSeleccion)
        Me.tpDeclaracion.Controls.Add(Me.Label14)
        Me.tpDeclaracion.Controls.Add(Me.txtDECramo)
        Me.tpDeclaracion.Controls.Add(Me.Label15)
        Me.tpDeclaracion.Controls.Add(Me.txtDECcierrePrecumplido)
        Me.tpDeclaracion.Controls.Add(Me.Label12)
        Me.tpDeclaracion.Controls.Add(Me.txtDECfechaPostEmbarque)
        Me.tpDeclaracion.Controls.Add(Me.Label13)
        Me.tpDeclaracion.Controls.Add(Me.txtDECprecumplidoConforme)
        Me.tpDeclaracion.Controls.Add(Me.Label10)
        Me.tpDeclaracion.Controls.Add(Me.txtDECfechaCumplido)
        Me.tpDeclaracion.Controls.Add(Me.Label11)
        Me.tpDeclaracion.Controls.Add(Me.txtDECcierreCumplido)
        Me.tpDeclaracion.Controls.Add(Me.Label8)
        Me.tpDeclaracion.Controls.Add(Me.txtDECfechaPrecumplido)
        Me.tpDeclaracion.Controls.Add(Me.Label9)
        Me.tpDeclaracion.Controls.Add(Me.txtDECcumplidoConforme)
        Me.tpDeclaracion.Controls.Add(Me.Label6)
        Me.tpDeclaracion.Controls.Add(Me.txtDECfechaPresentacion)
        Me.tpDeclaracion.Controls.Add(Me.Label7)
        Me.tpDeclaracion.Controls.Add(Me.txtDECbultosConformes)
        Me.tpDeclaracion.Controls.Add(Me.Label5)
        Me.tpDeclaracion.Controls.Add(Me.txtDECfechaOficializacion)
        Me.tpDeclaracion.Controls.Add(Me.Label4)
        Me.tpDeclaracion.Controls.Add(Me.txtDECimpoDescripcion)
        Me.tpDeclaracion.Controls.Add(Me.txtDECimpo)
        Me.tpDeclaracion.Controls.Add(Me.Label2)
        Me.tpDeclaracion.Controls.Add(Me.txtDECdestinacionDescripcion)
        Me.tpDeclaracion.Controls.Add(Me.txtDECdestinacion)
        Me.tpDeclaracion.Controls.Add(Me.Label1)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.tpDeclaracion, True)
        Me.RequiredValidator1.SetDisplayName(Me.tpDeclaracion, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.tpDeclaracion.ForeColor = System.Drawing.Color.Black
        Me.tpDeclaracion.Location = New System.Drawing.Point(4, 22)
        Me.tpDeclaracion.Name = "tpDeclaracion"
        Me.tpDeclaracion.Padding = New System.Windows.Forms.Padding(3)
        Me.RequiredValidator1.SetRequired(Me.tpDeclaracion, False)
        Me.tpDeclaracion.Size = New System.Drawing.Size(724, 449)
        Me.tpDeclaracion.TabIndex = 0
        Me.tpDeclaracion.Text = Global.WelbeTo.My.Resources.CSLCMultilanguaje.grpDEC
        '
        'txtDECruta
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtDECruta, True)
        Me.TextboxValidator1.SetDataType(Me.txtDECruta, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtDECruta, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtDECruta.Location = New System.Drawing.Point(452, 235)
        Me.TextboxValidator1.SetMaxValue(Me.txtDECruta, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetMinValue(Me.txtDECruta, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtDECruta.Name = "txtDECruta"
        Me.txtDECruta.ReadOnly = True
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtDECruta, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRegularExpression(Me.txtDECruta, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRequired(Me.txtDECruta, False)
        Me.txtDECruta.Size = New System.Drawing.Size(202, 20)
        Me.txtDECruta.TabIndex = 39
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(416, 238)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(30, 13)
        Me.Label16.TabIndex = 38
        Me.Label16.Text = "Ruta:"
        '
        'txtDECfechaCansTrans
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtDECfechaCansTrans, True)
        Me.TextboxValidator1.SetDataType(Me.txtDECfechaCansTrans, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtDECfechaCansTrans, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtDECfechaCansTrans.Location = New System.Drawing.Point(201, 235)
        Me.TextboxValidator1.SetMaxValue(Me.txtDECfechaCansTrans, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetMinValue(Me.txtDECfechaCansTrans, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtDECfechaCansTrans.Name = "txtDECfechaCansTrans"
        Me.txtDECfechaCansTrans.ReadOnly = True
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtDECfechaCansTrans, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRegularExpression(Me.txtDECfechaCansTrans, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRequired(Me.txtDECfechaCansTrans, False)
        Me.txtDECfechaCansTrans.Size = New System.Drawing.Size(116, 20)
        Me.txtDECfechaCansTrans.TabIndex = 37
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(22, 238)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(115, 13)
        Me.Label17.TabIndex = 36
        Me.Label17.Text = "Fecha  canc. trans:"
        '
        'txtDECcircuitoSeleccion
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtDECcircuitoSeleccion, True)
        Me.TextboxValidator1.SetDataType(Me.txtDECcircuitoSeleccion, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtDECcircuitoSeleccion, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtDECcircuitoSeleccion.Location = New System.Drawing.Point(538, 209)
        Me.TextboxValidator1.SetMaxValue(Me.txtDECcircuitoSeleccion, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetMinValue(Me.txtDECcircuitoSeleccion, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtDECcircuitoSeleccion.Name = "txtDECcircuitoSeleccion"
        Me.txtDECcircuitoSeleccion.ReadOnly = True
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtDECcircuitoSeleccion, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRegularExpression(Me.txtDECcircuitoSeleccion, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRequired(Me.txtDECcircuitoSeleccion, False)
        Me.txtDECcircuitoSeleccion.Size = New System.Drawing.Size(116, 20)
        Me.txtDECcircuitoSeleccion.TabIndex = 35
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(416, 212)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(92, 13)
        Me.Label14.TabIndex = 34
        Me.Label14.Text = "Circuito de select:"
        '
        'txtDECramo
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtDECramo, True)
        Me.TextboxValidator1.SetDataType(Me.txtDECramo, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtDECramo, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtDECramo.Location = New System.Drawing.Point(201, 209)
        Me.TextboxValidator1.SetMaxValue(Me.txtDECramo, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetMinValue(Me.txtDECramo, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtDECramo.Name = "txtDECramo"
        Me.txtDECramo.ReadOnly = True
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtDECramo, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRegularExpression(Me.txtDECramo, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRequired(Me.txtDECramo, False)
        Me.txtDECramo.Size = New System.Drawing.Size(116, 20)
        Me.txtDECramo.TabIndex = 33
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(22, 212)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(147, 13)
        Me.Label15.TabIndex = 32
        Me.Label15.Text = "Tipo de ramo de operación:"
        '
        'txtDECcierrePrecumplido
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtDECcierrePrecumplido, True)
        Me.TextboxValidator1.SetDataType(Me.txtDECcierrePrecumplido, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtDECcierrePrecumplido, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtDECcierrePrecumplido.Location = New System.Drawing.Point(538, 183)
        Me.TextboxValidator1.SetMaxValue(Me.txtDECcierrePrecumplido, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetMinValue(Me.txtDECcierrePrecumplido, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtDECcierrePrecumplido.Name = "txtDECcierrePrecumplido"
        Me.txtDECcierrePrecumplido.ReadOnly = True
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtDECcierrePrecumplido, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRegularExpression(Me.txtDECcierrePrecumplido, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRequired(Me.txtDECcierrePrecumplido, False)
        Me.txtDECcierrePrecumplido.Size = New System.Drawing.Size(116, 20)
        Me.txtDECcierrePrecumplido.TabIndex = 31
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(416, 186)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(95, 13)
        Me.Label12.TabIndex = 30
        Me.Label12.Text = "Cierre precumplido:"
        '
        'txtDECfechaPostEmbarque
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtDECfechaPostEmbarque, True)
        Me.TextboxValidator1.SetDataType(Me.txtDECfechaPostEmbarque, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtDECfechaPostEmbarque, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtDECfechaPostEmbarque.Location = New System.Drawing.Point(201, 183)
        Me.TextboxValidator1.SetMaxValue(Me.txtDECfechaPostEmbarque, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetMinValue(Me.txtDECfechaPostEmbarque, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtDECfechaPostEmbarque.Name = "txtDECfechaPostEmbarque"
        Me.txtDECfechaPostEmbarque.ReadOnly = True
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtDECfechaPostEmbarque, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRegularExpression(Me.txtDECfechaPostEmbarque, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRequired(Me.txtDECfechaPostEmbarque, False)
        Me.txtDECfechaPostEmbarque.Size = New System.Drawing.Size(116, 20)
        Me.txtDECfechaPostEmbarque.TabIndex = 29
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(22, 186)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(118, 13)
        Me.Label13.TabIndex = 28
        Me.Label13.Text = "Fecha post embarque:"
        '
        'txtDECprecumplidoConforme
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtDECprecumplidoConforme, True)
        Me.TextboxValidator1.SetDataType(Me.txtDECprecumplidoConforme, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtDECprecumplidoConforme, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtDECprecumplidoConforme.Location = New System.Drawing.Point(538, 157)
        Me.TextboxValidator1.SetMaxValue(Me.txtDECprecumplidoConforme, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetMinValue(Me.txtDECprecumplidoConforme, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtDECprecumplidoConforme.Name = "txtDECprecumplidoConforme"
        Me.txtDECprecumplidoConforme.ReadOnly = True
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtDECprecumplidoConforme, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRegularExpression(Me.txtDECprecumplidoConforme, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRequired(Me.txtDECprecumplidoConforme, False)
        Me.txtDECprecumplidoConforme.Size = New System.Drawing.Size(116, 20)
        Me.txtDECprecumplidoConforme.TabIndex = 27
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(416, 160)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(113, 13)
        Me.Label10.TabIndex = 26
        Me.Label10.Text = "Precumplido conforme:"
        '
        'txtDECfechaCumplido
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtDECfechaCumplido, True)
        Me.TextboxValidator1.SetDataType(Me.txtDECfechaCumplido, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtDECfechaCumplido, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtDECfechaCumplido.Location = New System.Drawing.Point(201, 157)
        Me.TextboxValidator1.SetMaxValue(Me.txtDECfechaCumplido, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetMinValue(Me.txtDECfechaCumplido, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtDECfechaCumplido.Name = "txtDECfechaCumplido"
        Me.txtDECfechaCumplido.ReadOnly = True
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtDECfechaCumplido, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRegularExpression(Me.txtDECfechaCumplido, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRequired(Me.txtDECfechaCumplido, False)
        Me.txtDECfechaCumplido.Size = New System.Drawing.Size(116, 20)
        Me.txtDECfechaCumplido.TabIndex = 25
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(22, 160)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(98, 13)
        Me.Label11.TabIndex = 24
        Me.Label11.Text = "Fecha cumplido:"
        '
        'txtDECcierreCumplido
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtDECcierreCumplido, True)
        Me.TextboxValidator1.SetDataType(Me.txtDECcierreCumplido, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtDECcierreCumplido, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtDECcierreCumplido.Location = New System.Drawing.Point(538, 131)
        Me.TextboxValidator1.SetMaxValue(Me.txtDECcierreCumplido, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetMinValue(Me.txtDECcierreCumplido, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtDECcierreCumplido.Name = "txtDECcierreCumplido"
        Me.txtDECcierreCumplido.ReadOnly = True
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtDECcierreCumplido, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRegularExpression(Me.txtDECcierreCumplido, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRequired(Me.txtDECcierreCumplido, False)
        Me.txtDECcierreCumplido.Size = New System.Drawing.Size(116, 20)
        Me.txtDECcierreCumplido.TabIndex = 23
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(416, 134)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(80, 13)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "Cierre cumplido:"
        '
        'txtDECfechaPrecumplido
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtDECfechaPrecumplido, True)
        Me.TextboxValidator1.SetDataType(Me.txtDECfechaPrecumplido, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtDECfechaPrecumplido, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtDECfechaPrecumplido.Location = New System.Drawing.Point(201, 131)
        Me.TextboxValidator1.SetMaxValue(Me.txtDECfechaPrecumplido, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetMinValue(Me.txtDECfechaPrecumplido, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtDECfechaPrecumplido.Name = "txtDECfechaPrecumplido"
        Me.txtDECfechaPrecumplido.ReadOnly = True
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtDECfechaPrecumplido, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRegularExpression(Me.txtDECfechaPrecumplido, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRequired(Me.txtDECfechaPrecumplido, False)
        Me.txtDECfechaPrecumplido.Size = New System.Drawing.Size(116, 20)
        Me.txtDECfechaPrecumplido.TabIndex = 21
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(22, 134)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(113, 13)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "Fecha precumplido:"
        '
        'txtDECcumplidoConforme
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtDECcumplidoConforme, True)
        Me.TextboxValidator1.SetDataType(Me.txtDECcumplidoConforme, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtDECcumplidoConforme, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtDECcumplidoConforme.Location = New System.Drawing.Point(538, 105)
        Me.TextboxValidator1.SetMaxValue(Me.txtDECcumplidoConforme, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetMinValue(Me.txtDECcumplidoConforme, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtDECcumplidoConforme.Name = "txtDECcumplidoConforme"
        Me.txtDECcumplidoConforme.ReadOnly = True
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtDECcumplidoConforme, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRegularExpression(Me.txtDECcumplidoConforme, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRequired(Me.txtDECcumplidoConforme, False)
        Me.txtDECcumplidoConforme.Size = New System.Drawing.Size(116, 20)
        Me.txtDECcumplidoConforme.TabIndex = 19
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(416, 108)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(98, 13)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "Cumplido conforme:"
        '
        'txtDECfechaPresentacion
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtDECfechaPresentacion, True)
        Me.TextboxValidator1.SetDataType(Me.txtDECfechaPresentacion, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtDECfechaPresentacion, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtDECfechaPresentacion.Location = New System.Drawing.Point(201, 105)
        Me.TextboxValidator1.SetMaxValue(Me.txtDECfechaPresentacion, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetMinValue(Me.txtDECfechaPresentacion, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtDECfechaPresentacion.Name = "txtDECfechaPresentacion"
        Me.txtDECfechaPresentacion.ReadOnly = True
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtDECfechaPresentacion, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRegularExpression(Me.txtDECfechaPresentacion, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRequired(Me.txtDECfechaPresentacion, False)
        Me.txtDECfechaPresentacion.Size = New System.Drawing.Size(116, 20)
        Me.txtDECfechaPresentacion.TabIndex = 17
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(22, 108)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(117, 13)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "Fecha presentación:"
        '
        'txtDECbultosConformes
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtDECbultosConformes, True)
        Me.TextboxValidator1.SetDataType(Me.txtDECbultosConformes, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtDECbultosConformes, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtDECbultosConformes.Location = New System.Drawing.Point(538, 79)
        Me.TextboxValidator1.SetMaxValue(Me.txtDECbultosConformes, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetMinValue(Me.txtDECbultosConformes, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtDECbultosConformes.Name = "txtDECbultosConformes"
        Me.txtDECbultosConformes.ReadOnly = True
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtDECbultosConformes, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRegularExpression(Me.txtDECbultosConformes, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRequired(Me.txtDECbultosConformes, False)
        Me.txtDECbultosConformes.Size = New System.Drawing.Size(116, 20)
        Me.txtDECbultosConformes.TabIndex = 15
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(416, 82)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(89, 13)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Bultos conformes:"
        '
        'txtDECfechaOficializacion
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtDECfechaOficializacion, True)
        Me.TextboxValidator1.SetDataType(Me.txtDECfechaOficializacion, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtDECfechaOficializacion, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtDECfechaOficializacion.Location = New System.Drawing.Point(201, 79)
        Me.TextboxValidator1.SetMaxValue(Me.txtDECfechaOficializacion, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetMinValue(Me.txtDECfechaOficializacion, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtDECfechaOficializacion.Name = "txtDECfechaOficializacion"
        Me.txtDECfechaOficializacion.ReadOnly = True
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtDECfechaOficializacion, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRegularExpression(Me.txtDECfechaOficializacion, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRequired(Me.txtDECfechaOficializacion, False)
        Me.txtDECfechaOficializacion.Size = New System.Drawing.Size(116, 20)
        Me.txtDECfechaOficializacion.TabIndex = 13
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(22, 82)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(117, 13)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Fecha oficialización:"
        '
        'txtDECimpoDescripcion
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtDECimpoDescripcion, True)
        Me.TextboxValidator1.SetDataType(Me.txtDECimpoDescripcion, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtDECimpoDescripcion, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtDECimpoDescripcion.Location = New System.Drawing.Point(323, 53)
        Me.TextboxValidator1.SetMaxValue(Me.txtDECimpoDescripcion, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetMinValue(Me.txtDECimpoDescripcion, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtDECimpoDescripcion.Name = "txtDECimpoDescripcion"
        Me.txtDECimpoDescripcion.ReadOnly = True
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtDECimpoDescripcion, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRegularExpression(Me.txtDECimpoDescripcion, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRequired(Me.txtDECimpoDescripcion, False)
        Me.txtDECimpoDescripcion.Size = New System.Drawing.Size(331, 20)
        Me.txtDECimpoDescripcion.TabIndex = 11
        '
        'txtDECimpo
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtDECimpo, True)
        Me.TextboxValidator1.SetDataType(Me.txtDECimpo, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtDECimpo, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtDECimpo.Location = New System.Drawing.Point(201, 53)
        Me.TextboxValidator1.SetMaxValue(Me.txtDECimpo, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetMinValue(Me.txtDECimpo, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtDECimpo.Name = "txtDECimpo"
        Me.txtDECimpo.ReadOnly = True
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtDECimpo, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRegularExpression(Me.txtDECimpo, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRequired(Me.txtDECimpo, False)
        Me.txtDECimpo.Size = New System.Drawing.Size(116, 20)
        Me.txtDECimpo.TabIndex = 10
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(22, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(119, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Importador/exportador:"
        '
        'txtDECdestinacionDescripcion
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtDECdestinacionDescripcion, True)
        Me.TextboxValidator1.SetDataType(Me.txtDECdestinacionDescripcion, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtDECdestinacionDescripcion, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtDECdestinacionDescripcion.Location = New System.Drawing.Point(254, 27)
        Me.TextboxValidator1.SetMaxValue(Me.txtDECdestinacionDescripcion, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetMinValue(Me.txtDECdestinacionDescripcion, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtDECdestinacionDescripcion.Name = "txtDECdestinacionDescripcion"
        Me.txtDECdestinacionDescripcion.ReadOnly = True
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtDECdestinacionDescripcion, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRegularExpression(Me.txtDECdestinacionDescripcion, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRequired(Me.txtDECdestinacionDescripcion, False)
        Me.txtDECdestinacionDescripcion.Size = New System.Drawing.Size(400, 20)
        Me.txtDECdestinacionDescripcion.TabIndex = 8
        '
        'txtDECdestinacion
        '
        Me.txtDECdestinacion.BackColor = System.Drawing.SystemColors.Control
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtDECdestinacion, True)
        Me.TextboxValidator1.SetDataType(Me.txtDECdestinacion, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtDECdestinacion, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtDECdestinacion.Location = New System.Drawing.Point(201, 27)
        Me.TextboxValidator1.SetMaxValue(Me.txtDECdestinacion, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetMinValue(Me.txtDECdestinacion, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtDECdestinacion.Name = "txtDECdestinacion"
        Me.txtDECdestinacion.ReadOnly = True
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtDECdestinacion, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRegularExpression(Me.txtDECdestinacion, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRequired(Me.txtDECdestinacion, False)
        Me.txtDECdestinacion.Size = New System.Drawing.Size(47, 20)
        Me.txtDECdestinacion.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(22, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Destinación:"
        '
        'tpReintegro
        '
        Me.tpReintegro.BackColor = System.Drawing.Color.White
        Me.tpReintegro.Controls.Add(Me.GroupBox2)
        Me.tpReintegro.Controls.Add(Me.Label27)
        Me.tpReintegro.Controls.Add(Me.Label26)
        Me.tpReintegro.Controls.Add(Me.Label25)
        Me.tpReintegro.Controls.Add(Me.Label24)
        Me.tpReintegro.Controls.Add(Me.Label23)
        Me.tpReintegro.Controls.Add(Me.Label22)
        Me.tpReintegro.Controls.Add(Me.GroupBox1)
        Me.tpReintegro.Controls.Add(Me.txtREINdemora)
        Me.tpReintegro.Controls.Add(Me.txtREINunidadesConformes)
        Me.tpReintegro.Controls.Add(Me.txtREINfechaBloqueo)
        Me.tpReintegro.Controls.Add(Me.txtREINbloqueado)
        Me.tpReintegro.Controls.Add(Me.txtREINfechaCruce)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.tpReintegro, True)
        Me.RequiredValidator1.SetDisplayName(Me.tpReintegro, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.tpReintegro.Location = New System.Drawing.Point(4, 22)
        Me.tpReintegro.Name = "tpReintegro"
        Me.tpReintegro.Padding = New System.Windows.Forms.Padding(3)
        Me.RequiredValidator1.SetRequired(Me.tpReintegro, False)
        Me.tpReintegro.Size = New System.Drawing.Size(724, 449)
        Me.tpReintegro.TabIndex = 1
        Me.tpReintegro.Text = "Reintegro"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lvREINmotivos)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.GroupBox2, True)
        Me.RequiredValidator1.SetDisplayName(Me.GroupBox2, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.GroupBox2.Location = New System.Drawing.Point(7, 270)
        Me.GroupBox2.Name = "GroupBox2"
        Me.RequiredValidator1.SetRequired(Me.GroupBox2, False)
        Me.GroupBox2.Size = New System.Drawing.Size(709, 180)
        Me.GroupBox2.TabIndex = 60
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Motivos"
        '
        'lvREINmotivos
        '
        Me.lvREINmotivos.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader7, Me.ColumnHeader11})
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.lvREINmotivos, True)
        Me.RequiredValidator1.SetDisplayName(Me.lvREINmotivos, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.lvREINmotivos.FullRowSelect = True
        Me.lvREINmotivos.HideSelection = False
        Me.lvREINmotivos.Location = New System.Drawing.Point(6, 19)
        Me.lvREINmotivos.MultiSelect = False
        Me.lvREINmotivos.Name = "lvREINmotivos"
        Me.RequiredValidator1.SetRequired(Me.lvREINmotivos, False)
        Me.lvREINmotivos.Size = New System.Drawing.Size(697, 155)
        Me.lvREINmotivos.TabIndex = 61
        Me.lvREINmotivos.UseCompatibleStateImageBehavior = False
        Me.lvREINmotivos.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Código"
        Me.ColumnHeader7.Width = 219
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Descripción"
        Me.ColumnHeader11.Width = 448
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(614, 184)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(28, 13)
        Me.Label27.TabIndex = 57
        Me.Label27.Text = "días"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(360, 184)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(91, 13)
        Me.Label26.TabIndex = 55
        Me.Label26.Text = "Demora permitida:"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(360, 155)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(105, 13)
        Me.Label25.TabIndex = 51
        Me.Label25.Text = "Un.conformes reint.:"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(9, 207)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(94, 13)
        Me.Label24.TabIndex = 58
        Me.Label24.Text = "Fecha de bloqueo:"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(9, 181)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(58, 13)
        Me.Label23.TabIndex = 53
        Me.Label23.Text = "Bloqueado:"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(9, 155)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(83, 13)
        Me.Label22.TabIndex = 49
        Me.Label22.Text = "Fecha de cruce:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtREINfecha)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.txtREINmonto)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.txtREINestado)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.txtREINdivisa)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.GroupBox1, True)
        Me.RequiredValidator1.SetDisplayName(Me.GroupBox1, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 16)
        Me.GroupBox1.Name = "GroupBox1"
        Me.RequiredValidator1.SetRequired(Me.GroupBox1, False)
        Me.GroupBox1.Size = New System.Drawing.Size(709, 100)
        Me.GroupBox1.TabIndex = 40
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Efectivo"
        '
        'txtREINfecha
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtREINfecha, True)
        Me.TextboxValidator1.SetDataType(Me.txtREINfecha, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtREINfecha, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtREINfecha.Location = New System.Drawing.Point(461, 54)
        Me.TextboxValidator1.SetMaxValue(Me.txtREINfecha, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetMinValue(Me.txtREINfecha, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtREINfecha.Name = "txtREINfecha"
        Me.txtREINfecha.ReadOnly = True
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtREINfecha, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRegularExpression(Me.txtREINfecha, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRequired(Me.txtREINfecha, False)
        Me.txtREINfecha.Size = New System.Drawing.Size(116, 20)
        Me.txtREINfecha.TabIndex = 48
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(418, 57)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(37, 13)
        Me.Label21.TabIndex = 47
        Me.Label21.Text = "Fecha:"
        '
        'txtREINmonto
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtREINmonto, True)
        Me.TextboxValidator1.SetDataType(Me.txtREINmonto, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtREINmonto, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtREINmonto.Location = New System.Drawing.Point(461, 28)
        Me.TextboxValidator1.SetMaxValue(Me.txtREINmonto, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetMinValue(Me.txtREINmonto, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtREINmonto.Name = "txtREINmonto"
        Me.txtREINmonto.ReadOnly = True
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtREINmonto, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRegularExpression(Me.txtREINmonto, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRequired(Me.txtREINmonto, False)
        Me.txtREINmonto.Size = New System.Drawing.Size(116, 20)
        Me.txtREINmonto.TabIndex = 44
        Me.txtREINmonto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(418, 31)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(37, 13)
        Me.Label20.TabIndex = 43
        Me.Label20.Text = "Monto:"
        '
        'txtREINestado
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtREINestado, True)
        Me.TextboxValidator1.SetDataType(Me.txtREINestado, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtREINestado, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtREINestado.Location = New System.Drawing.Point(91, 54)
        Me.TextboxValidator1.SetMaxValue(Me.txtREINestado, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetMinValue(Me.txtREINestado, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtREINestado.Name = "txtREINestado"
        Me.txtREINestado.ReadOnly = True
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtREINestado, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRegularExpression(Me.txtREINestado, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRequired(Me.txtREINestado, False)
        Me.txtREINestado.Size = New System.Drawing.Size(249, 20)
        Me.txtREINestado.TabIndex = 46
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(45, 57)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(40, 13)
        Me.Label19.TabIndex = 45
        Me.Label19.Text = "Estado"
        '
        'txtREINdivisa
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtREINdivisa, True)
        Me.TextboxValidator1.SetDataType(Me.txtREINdivisa, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtREINdivisa, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtREINdivisa.Location = New System.Drawing.Point(91, 28)
        Me.TextboxValidator1.SetMaxValue(Me.txtREINdivisa, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetMinValue(Me.txtREINdivisa, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtREINdivisa.Name = "txtREINdivisa"
        Me.txtREINdivisa.ReadOnly = True
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtREINdivisa, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRegularExpression(Me.txtREINdivisa, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRequired(Me.txtREINdivisa, False)
        Me.txtREINdivisa.Size = New System.Drawing.Size(249, 20)
        Me.txtREINdivisa.TabIndex = 42
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(45, 31)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(36, 13)
        Me.Label18.TabIndex = 41
        Me.Label18.Text = "Divisa"
        '
        'txtREINdemora
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtREINdemora, True)
        Me.TextboxValidator1.SetDataType(Me.txtREINdemora, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtREINdemora, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtREINdemora.Location = New System.Drawing.Point(471, 181)
        Me.TextboxValidator1.SetMaxValue(Me.txtREINdemora, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetMinValue(Me.txtREINdemora, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtREINdemora.Name = "txtREINdemora"
        Me.txtREINdemora.ReadOnly = True
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtREINdemora, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRegularExpression(Me.txtREINdemora, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRequired(Me.txtREINdemora, False)
        Me.txtREINdemora.Size = New System.Drawing.Size(137, 20)
        Me.txtREINdemora.TabIndex = 56
        '
        'txtREINunidadesConformes
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtREINunidadesConformes, True)
        Me.TextboxValidator1.SetDataType(Me.txtREINunidadesConformes, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtREINunidadesConformes, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtREINunidadesConformes.Location = New System.Drawing.Point(471, 152)
        Me.TextboxValidator1.SetMaxValue(Me.txtREINunidadesConformes, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetMinValue(Me.txtREINunidadesConformes, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtREINunidadesConformes.Name = "txtREINunidadesConformes"
        Me.txtREINunidadesConformes.ReadOnly = True
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtREINunidadesConformes, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRegularExpression(Me.txtREINunidadesConformes, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRequired(Me.txtREINunidadesConformes, False)
        Me.txtREINunidadesConformes.Size = New System.Drawing.Size(184, 20)
        Me.txtREINunidadesConformes.TabIndex = 52
        '
        'txtREINfechaBloqueo
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtREINfechaBloqueo, True)
        Me.TextboxValidator1.SetDataType(Me.txtREINfechaBloqueo, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtREINfechaBloqueo, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtREINfechaBloqueo.Location = New System.Drawing.Point(109, 204)
        Me.TextboxValidator1.SetMaxValue(Me.txtREINfechaBloqueo, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetMinValue(Me.txtREINfechaBloqueo, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtREINfechaBloqueo.Name = "txtREINfechaBloqueo"
        Me.txtREINfechaBloqueo.ReadOnly = True
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtREINfechaBloqueo, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRegularExpression(Me.txtREINfechaBloqueo, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRequired(Me.txtREINfechaBloqueo, False)
        Me.txtREINfechaBloqueo.Size = New System.Drawing.Size(195, 20)
        Me.txtREINfechaBloqueo.TabIndex = 59
        '
        'txtREINbloqueado
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtREINbloqueado, True)
        Me.TextboxValidator1.SetDataType(Me.txtREINbloqueado, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtREINbloqueado, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtREINbloqueado.Location = New System.Drawing.Point(109, 178)
        Me.TextboxValidator1.SetMaxValue(Me.txtREINbloqueado, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetMinValue(Me.txtREINbloqueado, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtREINbloqueado.Name = "txtREINbloqueado"
        Me.txtREINbloqueado.ReadOnly = True
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtREINbloqueado, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRegularExpression(Me.txtREINbloqueado, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRequired(Me.txtREINbloqueado, False)
        Me.txtREINbloqueado.Size = New System.Drawing.Size(195, 20)
        Me.txtREINbloqueado.TabIndex = 54
        '
        'txtREINfechaCruce
        '
        Me.txtREINfechaCruce.BackColor = System.Drawing.SystemColors.Control
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtREINfechaCruce, True)
        Me.TextboxValidator1.SetDataType(Me.txtREINfechaCruce, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtREINfechaCruce, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtREINfechaCruce.Location = New System.Drawing.Point(109, 152)
        Me.TextboxValidator1.SetMaxValue(Me.txtREINfechaCruce, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetMinValue(Me.txtREINfechaCruce, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtREINfechaCruce.Name = "txtREINfechaCruce"
        Me.txtREINfechaCruce.ReadOnly = True
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtREINfechaCruce, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRegularExpression(Me.txtREINfechaCruce, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRequired(Me.txtREINfechaCruce, False)
        Me.txtREINfechaCruce.Size = New System.Drawing.Size(195, 20)
        Me.txtREINfechaCruce.TabIndex = 50
        '
        'tpBultos
        '
        Me.tpBultos.BackColor = System.Drawing.Color.White
        Me.tpBultos.Controls.Add(Me.GroupBox3)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.tpBultos, True)
        Me.RequiredValidator1.SetDisplayName(Me.tpBultos, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.tpBultos.Location = New System.Drawing.Point(4, 22)
        Me.tpBultos.Name = "tpBultos"
        Me.RequiredValidator1.SetRequired(Me.tpBultos, False)
        Me.tpBultos.Size = New System.Drawing.Size(724, 449)
        Me.tpBultos.TabIndex = 2
        Me.tpBultos.Text = "Bultos"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtBULpesoPrecumplido)
        Me.GroupBox3.Controls.Add(Me.Label31)
        Me.GroupBox3.Controls.Add(Me.txtBULcantidadPrecumplida)
        Me.GroupBox3.Controls.Add(Me.Label30)
        Me.GroupBox3.Controls.Add(Me.txtBULpesoCumplido)
        Me.GroupBox3.Controls.Add(Me.Label29)
        Me.GroupBox3.Controls.Add(Me.txtBULcantidadCumplida)
        Me.GroupBox3.Controls.Add(Me.Label28)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.GroupBox3, True)
        Me.RequiredValidator1.SetDisplayName(Me.GroupBox3, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.GroupBox3.Location = New System.Drawing.Point(213, 89)
        Me.GroupBox3.Name = "GroupBox3"
        Me.RequiredValidator1.SetRequired(Me.GroupBox3, False)
        Me.GroupBox3.Size = New System.Drawing.Size(288, 162)
        Me.GroupBox3.TabIndex = 62
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Cantidades"
        '
        'txtBULpesoPrecumplido
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtBULpesoPrecumplido, True)
        Me.TextboxValidator1.SetDataType(Me.txtBULpesoPrecumplido, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtBULpesoPrecumplido, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtBULpesoPrecumplido.Location = New System.Drawing.Point(129, 112)
        Me.TextboxValidator1.SetMaxValue(Me.txtBULpesoPrecumplido, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetMinValue(Me.txtBULpesoPrecumplido, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtBULpesoPrecumplido.Name = "txtBULpesoPrecumplido"
        Me.txtBULpesoPrecumplido.ReadOnly = True
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtBULpesoPrecumplido, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRegularExpression(Me.txtBULpesoPrecumplido, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRequired(Me.txtBULpesoPrecumplido, False)
        Me.txtBULpesoPrecumplido.Size = New System.Drawing.Size(145, 20)
        Me.txtBULpesoPrecumplido.TabIndex = 70
        Me.txtBULpesoPrecumplido.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(13, 115)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(92, 13)
        Me.Label31.TabIndex = 69
        Me.Label31.Text = "Peso precumplido:"
        '
        'txtBULcantidadPrecumplida
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtBULcantidadPrecumplida, True)
        Me.TextboxValidator1.SetDataType(Me.txtBULcantidadPrecumplida, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtBULcantidadPrecumplida, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtBULcantidadPrecumplida.Location = New System.Drawing.Point(129, 86)
        Me.TextboxValidator1.SetMaxValue(Me.txtBULcantidadPrecumplida, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetMinValue(Me.txtBULcantidadPrecumplida, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtBULcantidadPrecumplida.Name = "txtBULcantidadPrecumplida"
        Me.txtBULcantidadPrecumplida.ReadOnly = True
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtBULcantidadPrecumplida, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRegularExpression(Me.txtBULcantidadPrecumplida, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRequired(Me.txtBULcantidadPrecumplida, False)
        Me.txtBULcantidadPrecumplida.Size = New System.Drawing.Size(145, 20)
        Me.txtBULcantidadPrecumplida.TabIndex = 68
        Me.txtBULcantidadPrecumplida.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(13, 89)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(110, 13)
        Me.Label30.TabIndex = 67
        Me.Label30.Text = "Cantidad precumplida:"
        '
        'txtBULpesoCumplido
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtBULpesoCumplido, True)
        Me.TextboxValidator1.SetDataType(Me.txtBULpesoCumplido, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtBULpesoCumplido, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtBULpesoCumplido.Location = New System.Drawing.Point(129, 60)
        Me.TextboxValidator1.SetMaxValue(Me.txtBULpesoCumplido, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetMinValue(Me.txtBULpesoCumplido, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtBULpesoCumplido.Name = "txtBULpesoCumplido"
        Me.txtBULpesoCumplido.ReadOnly = True
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtBULpesoCumplido, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRegularExpression(Me.txtBULpesoCumplido, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRequired(Me.txtBULpesoCumplido, False)
        Me.txtBULpesoCumplido.Size = New System.Drawing.Size(145, 20)
        Me.txtBULpesoCumplido.TabIndex = 66
        Me.txtBULpesoCumplido.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(13, 63)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(77, 13)
        Me.Label29.TabIndex = 65
        Me.Label29.Text = "Peso cumplido:"
        '
        'txtBULcantidadCumplida
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtBULcantidadCumplida, True)
        Me.TextboxValidator1.SetDataType(Me.txtBULcantidadCumplida, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtBULcantidadCumplida, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtBULcantidadCumplida.Location = New System.Drawing.Point(129, 34)
        Me.TextboxValidator1.SetMaxValue(Me.txtBULcantidadCumplida, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetMinValue(Me.txtBULcantidadCumplida, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtBULcantidadCumplida.Name = "txtBULcantidadCumplida"
        Me.txtBULcantidadCumplida.ReadOnly = True
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtBULcantidadCumplida, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRegularExpression(Me.txtBULcantidadCumplida, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRequired(Me.txtBULcantidadCumplida, False)
        Me.txtBULcantidadCumplida.Size = New System.Drawing.Size(145, 20)
        Me.txtBULcantidadCumplida.TabIndex = 64
        Me.txtBULcantidadCumplida.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(13, 37)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(95, 13)
        Me.Label28.TabIndex = 63
        Me.Label28.Text = "Cantidad cumplida:"
        '
        'tpDocumentos
        '
        Me.tpDocumentos.BackColor = System.Drawing.Color.White
        Me.tpDocumentos.Controls.Add(Me.lvDOCdocumentos)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.tpDocumentos, True)
        Me.RequiredValidator1.SetDisplayName(Me.tpDocumentos, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.tpDocumentos.Location = New System.Drawing.Point(4, 22)
        Me.tpDocumentos.Name = "tpDocumentos"
        Me.RequiredValidator1.SetRequired(Me.tpDocumentos, False)
        Me.tpDocumentos.Size = New System.Drawing.Size(724, 449)
        Me.tpDocumentos.TabIndex = 3
        Me.tpDocumentos.Text = "Documentos"
        '
        'lvDOCdocumentos
        '
        Me.lvDOCdocumentos.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.lvDOCdocumentos, True)
        Me.RequiredValidator1.SetDisplayName(Me.lvDOCdocumentos, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.lvDOCdocumentos.FullRowSelect = True
        Me.lvDOCdocumentos.HideSelection = False
        Me.lvDOCdocumentos.Location = New System.Drawing.Point(7, 10)
        Me.lvDOCdocumentos.MultiSelect = False
        Me.lvDOCdocumentos.Name = "lvDOCdocumentos"
        Me.RequiredValidator1.SetRequired(Me.lvDOCdocumentos, False)
        Me.lvDOCdocumentos.Size = New System.Drawing.Size(709, 437)
        Me.lvDOCdocumentos.TabIndex = 71
        Me.lvDOCdocumentos.UseCompatibleStateImageBehavior = False
        Me.lvDOCdocumentos.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Código"
        Me.ColumnHeader1.Width = 353
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Subsano"
        Me.ColumnHeader2.Width = 141
        '
        'tpItems
        '
        Me.tpItems.BackColor = System.Drawing.Color.White
        Me.tpItems.Controls.Add(Me.lvITEMitemslitigiosos)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.tpItems, True)
        Me.RequiredValidator1.SetDisplayName(Me.tpItems, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.tpItems.Location = New System.Drawing.Point(4, 22)
        Me.tpItems.Name = "tpItems"
        Me.RequiredValidator1.SetRequired(Me.tpItems, False)
        Me.tpItems.Size = New System.Drawing.Size(724, 449)
        Me.tpItems.TabIndex = 4
        Me.tpItems.Text = "Items"
        '
        'lvITEMitemslitigiosos
        '
        Me.lvITEMitemslitigiosos.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader4})
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.lvITEMitemslitigiosos, True)
        Me.RequiredValidator1.SetDisplayName(Me.lvITEMitemslitigiosos, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.lvITEMitemslitigiosos.FullRowSelect = True
        Me.lvITEMitemslitigiosos.HideSelection = False
        Me.lvITEMitemslitigiosos.Location = New System.Drawing.Point(8, 10)
        Me.lvITEMitemslitigiosos.MultiSelect = False
        Me.lvITEMitemslitigiosos.Name = "lvITEMitemslitigiosos"
        Me.RequiredValidator1.SetRequired(Me.lvITEMitemslitigiosos, False)
        Me.lvITEMitemslitigiosos.Size = New System.Drawing.Size(709, 437)
        Me.lvITEMitemslitigiosos.TabIndex = 72
        Me.lvITEMitemslitigiosos.UseCompatibleStateImageBehavior = False
        Me.lvITEMitemslitigiosos.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Código"
        Me.ColumnHeader3.Width = 139
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Número"
        Me.ColumnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader4.Width = 269
        '
        'tpTitulo
        '
        Me.tpTitulo.BackColor = System.Drawing.Color.White
        Me.tpTitulo.Controls.Add(Me.lvTITtituloTransporte)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.tpTitulo, True)
        Me.RequiredValidator1.SetDisplayName(Me.tpTitulo, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.tpTitulo.Location = New System.Drawing.Point(4, 22)
        Me.tpTitulo.Name = "tpTitulo"
        Me.RequiredValidator1.SetRequired(Me.tpTitulo, False)
        Me.tpTitulo.Size = New System.Drawing.Size(724, 449)
        Me.tpTitulo.TabIndex = 5
        Me.tpTitulo.Text = "Titulo"
        '
        'lvTITtituloTransporte
        '
        Me.lvTITtituloTransporte.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader16})
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.lvTITtituloTransporte, True)
        Me.RequiredValidator1.SetDisplayName(Me.lvTITtituloTransporte, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.lvTITtituloTransporte.FullRowSelect = True
        Me.lvTITtituloTransporte.HideSelection = False
        Me.lvTITtituloTransporte.Location = New System.Drawing.Point(8, 10)
        Me.lvTITtituloTransporte.MultiSelect = False
        Me.lvTITtituloTransporte.Name = "lvTITtituloTransporte"
        Me.RequiredValidator1.SetRequired(Me.lvTITtituloTransporte, False)
        Me.lvTITtituloTransporte.Size = New System.Drawing.Size(709, 437)
        Me.lvTITtituloTransporte.TabIndex = 73
        Me.lvTITtituloTransporte.UseCompatibleStateImageBehavior = False
        Me.lvTITtituloTransporte.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Tipo"
        Me.ColumnHeader12.Width = 121
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "Identificador"
        Me.ColumnHeader13.Width = 154
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "País"
        Me.ColumnHeader14.Width = 163
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "Estado"
        Me.ColumnHeader15.Width = 118
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "Prolongado"
        Me.ColumnHeader16.Width = 127
        '
        'tpContenedores
        '
        Me.tpContenedores.BackColor = System.Drawing.Color.White
        Me.tpContenedores.Controls.Add(Me.lvCONTcontenedores)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.tpContenedores, True)
        Me.RequiredValidator1.SetDisplayName(Me.tpContenedores, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.tpContenedores.Location = New System.Drawing.Point(4, 22)
        Me.tpContenedores.Name = "tpContenedores"
        Me.RequiredValidator1.SetRequired(Me.tpContenedores, False)
        Me.tpContenedores.Size = New System.Drawing.Size(724, 449)
        Me.tpContenedores.TabIndex = 6
        Me.tpContenedores.Text = "Contenedores"
        '
        'lvCONTcontenedores
        '
        Me.lvCONTcontenedores.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10})
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.lvCONTcontenedores, True)
        Me.RequiredValidator1.SetDisplayName(Me.lvCONTcontenedores, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.lvCONTcontenedores.FullRowSelect = True
        Me.lvCONTcontenedores.HideSelection = False
        Me.lvCONTcontenedores.Location = New System.Drawing.Point(8, 10)
        Me.lvCONTcontenedores.MultiSelect = False
        Me.lvCONTcontenedores.Name = "lvCONTcontenedores"
        Me.RequiredValidator1.SetRequired(Me.lvCONTcontenedores, False)
        Me.lvCONTcontenedores.Size = New System.Drawing.Size(709, 437)
        Me.lvCONTcontenedores.TabIndex = 74
        Me.lvCONTcontenedores.UseCompatibleStateImageBehavior = False
        Me.lvCONTcontenedores.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Identificador"
        Me.ColumnHeader5.Width = 168
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Tipo Cont."
        Me.ColumnHeader6.Width = 118
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Cantidad pecumplida"
        Me.ColumnHeader8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader8.Width = 166
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Peso cumplido:"
        Me.ColumnHeader9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader9.Width = 111
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Vacío"
        Me.ColumnHeader10.Width = 112
        '
        'tpBajas
        '
        Me.tpBajas.BackColor = System.Drawing.Color.White
        Me.tpBajas.Controls.Add(Me.GroupBox5)
        Me.tpBajas.Controls.Add(Me.GroupBox4)
        Me.tpBajas.Controls.Add(Me.Label39)
        Me.tpBajas.Controls.Add(Me.Label40)
        Me.tpBajas.Controls.Add(Me.Label41)
        Me.tpBajas.Controls.Add(Me.Label42)
        Me.tpBajas.Controls.Add(Me.Label43)
        Me.tpBajas.Controls.Add(Me.Label44)
        Me.tpBajas.Controls.Add(Me.Label45)
        Me.tpBajas.Controls.Add(Me.Label38)
        Me.tpBajas.Controls.Add(Me.Label37)
        Me.tpBajas.Controls.Add(Me.Label36)
        Me.tpBajas.Controls.Add(Me.Label35)
        Me.tpBajas.Controls.Add(Me.Label34)
        Me.tpBajas.Controls.Add(Me.Label33)
        Me.tpBajas.Controls.Add(Me.Label32)
        Me.tpBajas.Controls.Add(Me.txtBAJArutaRemision)
        Me.tpBajas.Controls.Add(Me.txtBAJAresolDispos)
        Me.tpBajas.Controls.Add(Me.txtBAJAfechaUltimoCumplido)
        Me.tpBajas.Controls.Add(Me.txtBAJAprecumplidoCerrado)
        Me.tpBajas.Controls.Add(Me.txtBAJAprecumplidoConforme)
        Me.tpBajas.Controls.Add(Me.txtBAJAcumplidoCerrado)
        Me.tpBajas.Controls.Add(Me.txtBAJAcumplidoConforme)
        Me.tpBajas.Controls.Add(Me.txtBAJAfechaCancTrans)
        Me.tpBajas.Controls.Add(Me.txtBAJApesoPrecmplido)
        Me.tpBajas.Controls.Add(Me.txtBAJAcantidadPrecumplida)
        Me.tpBajas.Controls.Add(Me.txtBAJApesoCumplido)
        Me.tpBajas.Controls.Add(Me.txtBAJAcantidadCumplida)
        Me.tpBajas.Controls.Add(Me.txtBAJAfechaOperacion)
        Me.tpBajas.Controls.Add(Me.txtBAJAfechaUltimoPrecumplido)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.tpBajas, True)
        Me.RequiredValidator1.SetDisplayName(Me.tpBajas, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.tpBajas.ForeColor = System.Drawing.Color.Black
        Me.tpBajas.Location = New System.Drawing.Point(4, 22)
        Me.tpBajas.Name = "tpBajas"
        Me.RequiredValidator1.SetRequired(Me.tpBajas, False)
        Me.tpBajas.Size = New System.Drawing.Size(724, 449)
        Me.tpBajas.TabIndex = 7
        Me.tpBajas.Text = "Bajas"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.lvBAJAdatosContenedores)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.GroupBox5, True)
        Me.RequiredValidator1.SetDisplayName(Me.GroupBox5, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.GroupBox5.Location = New System.Drawing.Point(369, 225)
        Me.GroupBox5.Name = "GroupBox5"
        Me.RequiredValidator1.SetRequired(Me.GroupBox5, False)
        Me.GroupBox5.Size = New System.Drawing.Size(326, 216)
        Me.GroupBox5.TabIndex = 105
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Contenedores"
        '
        'lvBAJAdatosContenedores
        '
        Me.lvBAJAdatosContenedores.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader19, Me.ColumnHeader20, Me.ColumnHeader21, Me.ColumnHeader22})
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.lvBAJAdatosContenedores, True)
        Me.RequiredValidator1.SetDisplayName(Me.lvBAJAdatosContenedores, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.lvBAJAdatosContenedores.FullRowSelect = True
        Me.lvBAJAdatosContenedores.HideSelection = False
        Me.lvBAJAdatosContenedores.Location = New System.Drawing.Point(6, 19)
        Me.lvBAJAdatosContenedores.MultiSelect = False
        Me.lvBAJAdatosContenedores.Name = "lvBAJAdatosContenedores"
        Me.RequiredValidator1.SetRequired(Me.lvBAJAdatosContenedores, False)
        Me.lvBAJAdatosContenedores.Size = New System.Drawing.Size(314, 191)
        Me.lvBAJAdatosContenedores.TabIndex = 106
        Me.lvBAJAdatosContenedores.UseCompatibleStateImageBehavior = False
        Me.lvBAJAdatosContenedores.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = "Código"
        Me.ColumnHeader19.Width = 75
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Text = "Cantidad"
        Me.ColumnHeader20.Width = 71
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = "Número"
        Me.ColumnHeader21.Width = 70
        '
        'ColumnHeader22
        '
        Me.ColumnHeader22.Text = "Detalle"
        Me.ColumnHeader22.Width = 75
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.lvBAJAdatosItems)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.GroupBox4, True)
        Me.RequiredValidator1.SetDisplayName(Me.GroupBox4, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.GroupBox4.Location = New System.Drawing.Point(23, 225)
        Me.GroupBox4.Name = "GroupBox4"
        Me.RequiredValidator1.SetRequired(Me.GroupBox4, False)
        Me.GroupBox4.Size = New System.Drawing.Size(326, 216)
        Me.GroupBox4.TabIndex = 103
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Items litigiosos"
        '
        'lvBAJAdatosItems
        '
        Me.lvBAJAdatosItems.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader17, Me.ColumnHeader18})
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.lvBAJAdatosItems, True)
        Me.RequiredValidator1.SetDisplayName(Me.lvBAJAdatosItems, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.lvBAJAdatosItems.FullRowSelect = True
        Me.lvBAJAdatosItems.HideSelection = False
        Me.lvBAJAdatosItems.Location = New System.Drawing.Point(6, 19)
        Me.lvBAJAdatosItems.MultiSelect = False
        Me.lvBAJAdatosItems.Name = "lvBAJAdatosItems"
        Me.RequiredValidator1.SetRequired(Me.lvBAJAdatosItems, False)
        Me.lvBAJAdatosItems.Size = New System.Drawing.Size(314, 191)
        Me.lvBAJAdatosItems.TabIndex = 104
        Me.lvBAJAdatosItems.UseCompatibleStateImageBehavior = False
        Me.lvBAJAdatosItems.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "Código"
        Me.ColumnHeader17.Width = 113
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "Número"
        Me.ColumnHeader18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader18.Width = 123
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.ForeColor = System.Drawing.Color.Black
        Me.Label39.Location = New System.Drawing.Point(389, 183)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(74, 13)
        Me.Label39.TabIndex = 101
        Me.Label39.Text = "Ruta remisión:"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.ForeColor = System.Drawing.Color.Black
        Me.Label40.Location = New System.Drawing.Point(389, 157)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(83, 13)
        Me.Label40.TabIndex = 97
        Me.Label40.Text = "Resoluc./disposición:"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.ForeColor = System.Drawing.Color.Black
        Me.Label41.Location = New System.Drawing.Point(389, 131)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(115, 13)
        Me.Label41.TabIndex = 93
        Me.Label41.Text = "Fecha último cumplido:"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.ForeColor = System.Drawing.Color.Black
        Me.Label42.Location = New System.Drawing.Point(389, 105)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(105, 13)
        Me.Label42.TabIndex = 89
        Me.Label42.Text = "Precumplido cerrado:"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.ForeColor = System.Drawing.Color.Black
        Me.Label43.Location = New System.Drawing.Point(389, 79)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(113, 13)
        Me.Label43.TabIndex = 85
        Me.Label43.Text = "Precumplido conforme:"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.ForeColor = System.Drawing.Color.Black
        Me.Label44.Location = New System.Drawing.Point(389, 53)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(90, 13)
        Me.Label44.TabIndex = 81
        Me.Label44.Text = "Cumplido cerrado:"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.ForeColor = System.Drawing.Color.Black
        Me.Label45.Location = New System.Drawing.Point(389, 27)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(98, 13)
        Me.Label45.TabIndex = 77
        Me.Label45.Text = "Cumplido conforme:"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.ForeColor = System.Drawing.Color.Black
        Me.Label38.Location = New System.Drawing.Point(41, 183)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(116, 13)
        Me.Label38.TabIndex = 99
        Me.Label38.Text = "Fecha canc. transporte:"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.Location = New System.Drawing.Point(41, 157)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(92, 13)
        Me.Label37.TabIndex = 95
        Me.Label37.Text = "Peso precumplido:"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Location = New System.Drawing.Point(41, 131)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(110, 13)
        Me.Label36.TabIndex = 91
        Me.Label36.Text = "Cantidad precumplida:"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(41, 105)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(77, 13)
        Me.Label35.TabIndex = 87
        Me.Label35.Text = "Peso cumplido:"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(41, 79)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(95, 13)
        Me.Label34.TabIndex = 83
        Me.Label34.Text = "Cantidad cumplida:"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(41, 53)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(104, 13)
        Me.Label33.TabIndex = 79
        Me.Label33.Text = "Fecha de operación:"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(41, 27)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(130, 13)
        Me.Label32.TabIndex = 75
        Me.Label32.Text = "Fecha último precumplido:"
        '
        'txtBAJArutaRemision
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtBAJArutaRemision, True)
        Me.TextboxValidator1.SetDataType(Me.txtBAJArutaRemision, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtBAJArutaRemision, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtBAJArutaRemision.Location = New System.Drawing.Point(478, 180)
        Me.TextboxValidator1.SetMaxValue(Me.txtBAJArutaRemision, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetMinValue(Me.txtBAJArutaRemision, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtBAJArutaRemision.Name = "txtBAJArutaRemision"
        Me.txtBAJArutaRemision.ReadOnly = True
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtBAJArutaRemision, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRegularExpression(Me.txtBAJArutaRemision, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRequired(Me.txtBAJArutaRemision, False)
        Me.txtBAJArutaRemision.Size = New System.Drawing.Size(191, 20)
        Me.txtBAJArutaRemision.TabIndex = 102
        '
        'txtBAJAresolDispos
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtBAJAresolDispos, True)
        Me.TextboxValidator1.SetDataType(Me.txtBAJAresolDispos, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtBAJAresolDispos, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtBAJAresolDispos.Location = New System.Drawing.Point(478, 154)
        Me.TextboxValidator1.SetMaxValue(Me.txtBAJAresolDispos, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetMinValue(Me.txtBAJAresolDispos, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtBAJAresolDispos.Name = "txtBAJAresolDispos"
        Me.txtBAJAresolDispos.ReadOnly = True
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtBAJAresolDispos, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRegularExpression(Me.txtBAJAresolDispos, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRequired(Me.txtBAJAresolDispos, False)
        Me.txtBAJAresolDispos.Size = New System.Drawing.Size(191, 20)
        Me.txtBAJAresolDispos.TabIndex = 98
        '
        'txtBAJAfechaUltimoCumplido
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtBAJAfechaUltimoCumplido, True)
        Me.TextboxValidator1.SetDataType(Me.txtBAJAfechaUltimoCumplido, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtBAJAfechaUltimoCumplido, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtBAJAfechaUltimoCumplido.Location = New System.Drawing.Point(510, 128)
        Me.TextboxValidator1.SetMaxValue(Me.txtBAJAfechaUltimoCumplido, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetMinValue(Me.txtBAJAfechaUltimoCumplido, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtBAJAfechaUltimoCumplido.Name = "txtBAJAfechaUltimoCumplido"
        Me.txtBAJAfechaUltimoCumplido.ReadOnly = True
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtBAJAfechaUltimoCumplido, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRegularExpression(Me.txtBAJAfechaUltimoCumplido, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRequired(Me.txtBAJAfechaUltimoCumplido, False)
        Me.txtBAJAfechaUltimoCumplido.Size = New System.Drawing.Size(159, 20)
        Me.txtBAJAfechaUltimoCumplido.TabIndex = 94
        '
        'txtBAJAprecumplidoCerrado
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtBAJAprecumplidoCerrado, True)
        Me.TextboxValidator1.SetDataType(Me.txtBAJAprecumplidoCerrado, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtBAJAprecumplidoCerrado, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtBAJAprecumplidoCerrado.Location = New System.Drawing.Point(510, 102)
        Me.TextboxValidator1.SetMaxValue(Me.txtBAJAprecumplidoCerrado, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetMinValue(Me.txtBAJAprecumplidoCerrado, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtBAJAprecumplidoCerrado.Name = "txtBAJAprecumplidoCerrado"
        Me.txtBAJAprecumplidoCerrado.ReadOnly = True
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtBAJAprecumplidoCerrado, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRegularExpression(Me.txtBAJAprecumplidoCerrado, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRequired(Me.txtBAJAprecumplidoCerrado, False)
        Me.txtBAJAprecumplidoCerrado.Size = New System.Drawing.Size(159, 20)
        Me.txtBAJAprecumplidoCerrado.TabIndex = 90
        '
        'txtBAJAprecumplidoConforme
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtBAJAprecumplidoConforme, True)
        Me.TextboxValidator1.SetDataType(Me.txtBAJAprecumplidoConforme, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtBAJAprecumplidoConforme, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtBAJAprecumplidoConforme.Location = New System.Drawing.Point(510, 76)
        Me.TextboxValidator1.SetMaxValue(Me.txtBAJAprecumplidoConforme, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetMinValue(Me.txtBAJAprecumplidoConforme, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtBAJAprecumplidoConforme.Name = "txtBAJAprecumplidoConforme"
        Me.txtBAJAprecumplidoConforme.ReadOnly = True
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtBAJAprecumplidoConforme, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRegularExpression(Me.txtBAJAprecumplidoConforme, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRequired(Me.txtBAJAprecumplidoConforme, False)
        Me.txtBAJAprecumplidoConforme.Size = New System.Drawing.Size(159, 20)
        Me.txtBAJAprecumplidoConforme.TabIndex = 86
        '
        'txtBAJAcumplidoCerrado
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtBAJAcumplidoCerrado, True)
        Me.TextboxValidator1.SetDataType(Me.txtBAJAcumplidoCerrado, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtBAJAcumplidoCerrado, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtBAJAcumplidoCerrado.Location = New System.Drawing.Point(510, 50)
        Me.TextboxValidator1.SetMaxValue(Me.txtBAJAcumplidoCerrado, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetMinValue(Me.txtBAJAcumplidoCerrado, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtBAJAcumplidoCerrado.Name = "txtBAJAcumplidoCerrado"
        Me.txtBAJAcumplidoCerrado.ReadOnly = True
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtBAJAcumplidoCerrado, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRegularExpression(Me.txtBAJAcumplidoCerrado, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRequired(Me.txtBAJAcumplidoCerrado, False)
        Me.txtBAJAcumplidoCerrado.Size = New System.Drawing.Size(159, 20)
        Me.txtBAJAcumplidoCerrado.TabIndex = 82
        '
        'txtBAJAcumplidoConforme
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtBAJAcumplidoConforme, True)
        Me.TextboxValidator1.SetDataType(Me.txtBAJAcumplidoConforme, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtBAJAcumplidoConforme, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtBAJAcumplidoConforme.Location = New System.Drawing.Point(510, 24)
        Me.TextboxValidator1.SetMaxValue(Me.txtBAJAcumplidoConforme, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetMinValue(Me.txtBAJAcumplidoConforme, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtBAJAcumplidoConforme.Name = "txtBAJAcumplidoConforme"
        Me.txtBAJAcumplidoConforme.ReadOnly = True
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtBAJAcumplidoConforme, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRegularExpression(Me.txtBAJAcumplidoConforme, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRequired(Me.txtBAJAcumplidoConforme, False)
        Me.txtBAJAcumplidoConforme.Size = New System.Drawing.Size(159, 20)
        Me.txtBAJAcumplidoConforme.TabIndex = 78
        '
        'txtBAJAfechaCancTrans
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtBAJAfechaCancTrans, True)
        Me.TextboxValidator1.SetDataType(Me.txtBAJAfechaCancTrans, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtBAJAfechaCancTrans, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtBAJAfechaCancTrans.Location = New System.Drawing.Point(177, 180)
        Me.TextboxValidator1.SetMaxValue(Me.txtBAJAfechaCancTrans, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetMinValue(Me.txtBAJAfechaCancTrans, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtBAJAfechaCancTrans.Name = "txtBAJAfechaCancTrans"
        Me.txtBAJAfechaCancTrans.ReadOnly = True
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtBAJAfechaCancTrans, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRegularExpression(Me.txtBAJAfechaCancTrans, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRequired(Me.txtBAJAfechaCancTrans, False)
        Me.txtBAJAfechaCancTrans.Size = New System.Drawing.Size(159, 20)
        Me.txtBAJAfechaCancTrans.TabIndex = 100
        '
        'txtBAJApesoPrecmplido
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtBAJApesoPrecmplido, True)
        Me.TextboxValidator1.SetDataType(Me.txtBAJApesoPrecmplido, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtBAJApesoPrecmplido, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtBAJApesoPrecmplido.Location = New System.Drawing.Point(177, 154)
        Me.TextboxValidator1.SetMaxValue(Me.txtBAJApesoPrecmplido, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetMinValue(Me.txtBAJApesoPrecmplido, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtBAJApesoPrecmplido.Name = "txtBAJApesoPrecmplido"
        Me.txtBAJApesoPrecmplido.ReadOnly = True
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtBAJApesoPrecmplido, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRegularExpression(Me.txtBAJApesoPrecmplido, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRequired(Me.txtBAJApesoPrecmplido, False)
        Me.txtBAJApesoPrecmplido.Size = New System.Drawing.Size(159, 20)
        Me.txtBAJApesoPrecmplido.TabIndex = 96
        '
        'txtBAJAcantidadPrecumplida
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtBAJAcantidadPrecumplida, True)
        Me.TextboxValidator1.SetDataType(Me.txtBAJAcantidadPrecumplida, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtBAJAcantidadPrecumplida, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtBAJAcantidadPrecumplida.Location = New System.Drawing.Point(177, 128)
        Me.TextboxValidator1.SetMaxValue(Me.txtBAJAcantidadPrecumplida, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetMinValue(Me.txtBAJAcantidadPrecumplida, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtBAJAcantidadPrecumplida.Name = "txtBAJAcantidadPrecumplida"
        Me.txtBAJAcantidadPrecumplida.ReadOnly = True
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtBAJAcantidadPrecumplida, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRegularExpression(Me.txtBAJAcantidadPrecumplida, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRequired(Me.txtBAJAcantidadPrecumplida, False)
        Me.txtBAJAcantidadPrecumplida.Size = New System.Drawing.Size(159, 20)
        Me.txtBAJAcantidadPrecumplida.TabIndex = 92
        '
        'txtBAJApesoCumplido
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtBAJApesoCumplido, True)
        Me.TextboxValidator1.SetDataType(Me.txtBAJApesoCumplido, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtBAJApesoCumplido, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtBAJApesoCumplido.Location = New System.Drawing.Point(177, 102)
        Me.TextboxValidator1.SetMaxValue(Me.txtBAJApesoCumplido, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetMinValue(Me.txtBAJApesoCumplido, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtBAJApesoCumplido.Name = "txtBAJApesoCumplido"
        Me.txtBAJApesoCumplido.ReadOnly = True
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtBAJApesoCumplido, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRegularExpression(Me.txtBAJApesoCumplido, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRequired(Me.txtBAJApesoCumplido, False)
        Me.txtBAJApesoCumplido.Size = New System.Drawing.Size(159, 20)
        Me.txtBAJApesoCumplido.TabIndex = 88
        '
        'txtBAJAcantidadCumplida
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtBAJAcantidadCumplida, True)
        Me.TextboxValidator1.SetDataType(Me.txtBAJAcantidadCumplida, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtBAJAcantidadCumplida, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtBAJAcantidadCumplida.Location = New System.Drawing.Point(177, 76)
        Me.TextboxValidator1.SetMaxValue(Me.txtBAJAcantidadCumplida, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetMinValue(Me.txtBAJAcantidadCumplida, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtBAJAcantidadCumplida.Name = "txtBAJAcantidadCumplida"
        Me.txtBAJAcantidadCumplida.ReadOnly = True
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtBAJAcantidadCumplida, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRegularExpression(Me.txtBAJAcantidadCumplida, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRequired(Me.txtBAJAcantidadCumplida, False)
        Me.txtBAJAcantidadCumplida.Size = New System.Drawing.Size(159, 20)
        Me.txtBAJAcantidadCumplida.TabIndex = 84
        '
        'txtBAJAfechaOperacion
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtBAJAfechaOperacion, True)
        Me.TextboxValidator1.SetDataType(Me.txtBAJAfechaOperacion, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtBAJAfechaOperacion, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtBAJAfechaOperacion.Location = New System.Drawing.Point(177, 50)
        Me.TextboxValidator1.SetMaxValue(Me.txtBAJAfechaOperacion, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetMinValue(Me.txtBAJAfechaOperacion, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtBAJAfechaOperacion.Name = "txtBAJAfechaOperacion"
        Me.txtBAJAfechaOperacion.ReadOnly = True
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtBAJAfechaOperacion, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRegularExpression(Me.txtBAJAfechaOperacion, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRequired(Me.txtBAJAfechaOperacion, False)
        Me.txtBAJAfechaOperacion.Size = New System.Drawing.Size(159, 20)
        Me.txtBAJAfechaOperacion.TabIndex = 80
        '
        'txtBAJAfechaUltimoPrecumplido
        '
        Me.txtBAJAfechaUltimoPrecumplido.BackColor = System.Drawing.SystemColors.Control
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtBAJAfechaUltimoPrecumplido, True)
        Me.TextboxValidator1.SetDataType(Me.txtBAJAfechaUltimoPrecumplido, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtBAJAfechaUltimoPrecumplido, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtBAJAfechaUltimoPrecumplido.Location = New System.Drawing.Point(177, 24)
        Me.TextboxValidator1.SetMaxValue(Me.txtBAJAfechaUltimoPrecumplido, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetMinValue(Me.txtBAJAfechaUltimoPrecumplido, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.txtBAJAfechaUltimoPrecumplido.Name = "txtBAJAfechaUltimoPrecumplido"
        Me.txtBAJAfechaUltimoPrecumplido.ReadOnly = True
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtBAJAfechaUltimoPrecumplido, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRegularExpression(Me.txtBAJAfechaUltimoPrecumplido, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.TextboxValidator1.SetRequired(Me.txtBAJAfechaUltimoPrecumplido, False)
        Me.txtBAJAfechaUltimoPrecumplido.Size = New System.Drawing.Size(159, 20)
        Me.txtBAJAfechaUltimoPrecumplido.TabIndex = 76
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
        'ExportCrossing
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(733, 573)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.grpDec)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me, True)
        Me.RequiredValidator1.SetDisplayName(Me, Global.WelbeTo.My.Resources.CSLCMultilanguaje.LITERAL_CAMPO_VALIDACION)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("Me.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ExportCrossing"
        Me.RequiredValidator1.SetRequired(Me, False)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Importación directa"
        Me.grpDec.ResumeLayout(False)
        Me.grpDec.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.tpDeclaracion.ResumeLayout(False)
        Me.tpDeclaracion.PerformLayout()
        Me.tpReintegro.ResumeLayout(False)
        Me.tpReintegro.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.tpBultos.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.tpDocumentos.ResumeLayout(False)
        Me.tpItems.ResumeLayout(False)
        Me.tpTitulo.ResumeLayout(False)
        Me.tpContenedores.ResumeLayout(False)
        Me.tpBajas.ResumeLayout(False)
        Me.tpBajas.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
