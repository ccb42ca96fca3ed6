<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AVC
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AVC))
        Me.ValidationManager1 = New WelbeTo.ValidationManager(Me.components)
        Me.RequiredValidator1 = New WelbeTo.RequiredValidator(Me.components)
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.btnAceptar = New FontAwesome.Sharp.IconButton()
        Me.grpAviso = New System.Windows.Forms.GroupBox()
        Me.dtpFAvc = New System.Windows.Forms.DateTimePicker()
        Me.lblHora = New System.Windows.Forms.Label()
        Me.txtObs = New System.Windows.Forms.TextBox()
        Me.lblObs = New System.Windows.Forms.Label()
        Me.lblTelefono = New System.Windows.Forms.Label()
        Me.txtPuerta = New System.Windows.Forms.TextBox()
        Me.txtHora = New System.Windows.Forms.TextBox()
        Me.txtTelefono = New System.Windows.Forms.TextBox()
        Me.txtLocalidad = New System.Windows.Forms.TextBox()
        Me.txtCalle = New System.Windows.Forms.TextBox()
        Me.lblPuerta = New System.Windows.Forms.Label()
        Me.lblFAvc = New System.Windows.Forms.Label()
        Me.lblLocalidad = New System.Windows.Forms.Label()
        Me.lblCalle = New System.Windows.Forms.Label()
        Me.grpDec = New System.Windows.Forms.GroupBox()
        Me.cboAduana = New System.Windows.Forms.ComboBox()
        Me.lblAdu = New System.Windows.Forms.Label()
        Me.btnIDDT = New System.Windows.Forms.Button()
        Me.txtFOfic = New System.Windows.Forms.TextBox()
        Me.txtDepDesc = New System.Windows.Forms.TextBox()
        Me.txtImpoDesc = New System.Windows.Forms.TextBox()
        Me.txtDep = New System.Windows.Forms.TextBox()
        Me.txtImpoCuit = New System.Windows.Forms.TextBox()
        Me.txtIDDT = New System.Windows.Forms.TextBox()
        Me.lblFOfic = New System.Windows.Forms.Label()
        Me.lblDep = New System.Windows.Forms.Label()
        Me.lblImpo = New System.Windows.Forms.Label()
        Me.lblIdent = New System.Windows.Forms.Label()
        Me.lblCuitDesp = New System.Windows.Forms.Label()
        Me.lblDesp = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.btnExport = New FontAwesome.Sharp.IconButton()
        Me.lblTit = New System.Windows.Forms.Label()
        Me.lblCuitDespCons = New System.Windows.Forms.Label()
        Me.lblDespCons = New System.Windows.Forms.Label()
        Me.btnStop = New FontAwesome.Sharp.IconButton()
        Me.lvAVC = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TextboxValidator1 = New WelbeTo.TextboxValidator(Me.components)
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1.SuspendLayout()
        Me.grpAviso.SuspendLayout()
        Me.grpDec.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.SuspendLayout()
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
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.Controls.Add(Me.btnAceptar)
        Me.TabPage1.Controls.Add(Me.grpAviso)
        Me.TabPage1.Controls.Add(Me.grpDec)
        Me.TabPage1.Controls.Add(Me.lblCuitDesp)
        Me.TabPage1.Controls.Add(Me.lblDesp)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.TabPage1, True)
        Me.RequiredValidator1.SetDisplayName(Me.TabPage1, My.Resources.ErrFld)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = My.Resources.TabPage1
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.RequiredValidator1.SetRequired(Me.TabPage1, False)
        Me.TabPage1.Size = New System.Drawing.Size(725, 547)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = My.Resources.AvisoDeCarga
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
        Me.btnAceptar.Location = New System.Drawing.Point(575, 448)
        Me.btnAceptar.Name = My.Resources.btnAceptar
        Me.btnAceptar.Size = New System.Drawing.Size(90, 40)
        Me.btnAceptar.TabIndex = 32
        Me.btnAceptar.Text = My.Resources.Aceptar
        Me.btnAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAceptar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAceptar.UseVisualStyleBackColor = True
        '
        'grpAviso
        '
        Me.grpAviso.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.grpAviso.Controls.Add(Me.dtpFAvc)
        Me.grpAviso.Controls.Add(Me.lblHora)
        Me.grpAviso.Controls.Add(Me.txtObs)
        Me.grpAviso.Controls.Add(Me.lblObs)
        Me.grpAviso.Controls.Add(Me.lblTelefono)
        Me.grpAviso.Controls.Add(Me.txtPuerta)
        Me.grpAviso.Controls.Add(Me.txtHora)
        Me.grpAviso.Controls.Add(Me.txtTelefono)
        Me.grpAviso.Controls.Add(Me.txtLocalidad)
        Me.grpAviso.Controls.Add(Me.txtCalle)
        Me.grpAviso.Controls.Add(Me.lblPuerta)
        Me.grpAviso.Controls.Add(Me.lblFAvc)
        Me.grpAviso.Controls.Add(Me.lblLocalidad)
        Me.grpAviso.Controls.Add(Me.lblCalle)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.grpAviso, True)
        Me.RequiredValidator1.SetDisplayName(Me.grpAviso, My.Resources.ErrFld)
        Me.grpAviso.ForeColor = System.Drawing.Color.Black
        Me.grpAviso.Location = New System.Drawing.Point(55, 263)
        Me.grpAviso.Name = My.Resources.grpAviso
        Me.RequiredValidator1.SetRequired(Me.grpAviso, False)
        Me.grpAviso.Size = New System.Drawing.Size(616, 182)
        Me.grpAviso.TabIndex = 17
        Me.grpAviso.TabStop = False
        Me.grpAviso.Text = My.Resources.AvisoDeCarga
        '
        'dtpFAvc
        '
        Me.dtpFAvc.CustomFormat = My.Resources.DateFormat
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.dtpFAvc, True)
        Me.RequiredValidator1.SetDisplayName(Me.dtpFAvc, My.Resources.ErrFld)
        Me.dtpFAvc.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFAvc.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.dtpFAvc.Location = New System.Drawing.Point(113, 102)
        Me.dtpFAvc.MaxDate = New Date(3000, 12, 31, 0, 0, 0, 0)
        Me.dtpFAvc.MinDate = New Date(2020, 4, 1, 0, 0, 0, 0)
        Me.dtpFAvc.Name = My.Resources.dtpFAvc
        Me.RequiredValidator1.SetRequired(Me.dtpFAvc, False)
        Me.dtpFAvc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dtpFAvc.Size = New System.Drawing.Size(103, 20)
        Me.dtpFAvc.TabIndex = 27
        Me.dtpFAvc.Value = New Date(2020, 4, 1, 0, 0, 0, 0)
        '
        'lblHora
        '
        Me.lblHora.Location = New System.Drawing.Point(452, 105)
        Me.lblHora.Name = My.Resources.lblHora
        Me.lblHora.Size = New System.Drawing.Size(33, 13)
        Me.lblHora.TabIndex = 28
        Me.lblHora.Text = My.Resources.Fecha8
        '
        'txtObs
        '
        Me.txtObs.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtObs, True)
        Me.TextboxValidator1.SetDataType(Me.txtObs, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtObs, My.Resources.DslObs)
        Me.txtObs.Location = New System.Drawing.Point(135, 143)
        Me.txtObs.MaxLength = 120
        Me.TextboxValidator1.SetMaxValue(Me.txtObs, My.Resources.ErrFld)
        Me.TextboxValidator1.SetMinValue(Me.txtObs, My.Resources.ErrFld)
        Me.txtObs.Name = My.Resources.txtObs
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtObs, My.Resources.ErrObs)
        Me.TextboxValidator1.SetRegularExpression(Me.txtObs, My.Resources.ObsRe)
        Me.TextboxValidator1.SetRequired(Me.txtObs, False)
        Me.txtObs.Size = New System.Drawing.Size(433, 20)
        Me.txtObs.TabIndex = 31
        '
        'lblObs
        '
        Me.lblObs.Location = New System.Drawing.Point(37, 146)
        Me.lblObs.Name = My.Resources.lblObs
        Me.lblObs.Size = New System.Drawing.Size(81, 13)
        Me.lblObs.TabIndex = 30
        Me.lblObs.Text = My.Resources.Fecha7
        '
        'lblTelefono
        '
        Me.lblTelefono.AutoSize = True
        Me.lblTelefono.Location = New System.Drawing.Point(402, 70)
        Me.lblTelefono.Name = My.Resources.lblTelefono
        Me.lblTelefono.Size = New System.Drawing.Size(52, 13)
        Me.lblTelefono.TabIndex = 24
        Me.lblTelefono.Text = My.Resources.Telefono
        '
        'txtPuerta
        '
        Me.txtPuerta.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtPuerta, True)
        Me.TextboxValidator1.SetDataType(Me.txtPuerta, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtPuerta, My.Resources.DslDom2)
        Me.txtPuerta.Location = New System.Drawing.Point(501, 31)
        Me.txtPuerta.MaxLength = 5
        Me.TextboxValidator1.SetMaxValue(Me.txtPuerta, My.Resources.ErrFld)
        Me.TextboxValidator1.SetMinValue(Me.txtPuerta, My.Resources.ErrFld)
        Me.txtPuerta.Name = My.Resources.txtPuerta
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtPuerta, My.Resources.ErrNumero)
        Me.TextboxValidator1.SetRegularExpression(Me.txtPuerta, My.Resources.NumeroRe)
        Me.TextboxValidator1.SetRequired(Me.txtPuerta, False)
        Me.txtPuerta.Size = New System.Drawing.Size(69, 20)
        Me.txtPuerta.TabIndex = 21
        '
        'txtHora
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtHora, True)
        Me.TextboxValidator1.SetDataType(Me.txtHora, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtHora, My.Resources.Hora)
        Me.txtHora.Location = New System.Drawing.Point(503, 102)
        Me.txtHora.MaxLength = 5
        Me.TextboxValidator1.SetMaxValue(Me.txtHora, My.Resources.ErrFld)
        Me.TextboxValidator1.SetMinValue(Me.txtHora, My.Resources.ErrFld)
        Me.txtHora.Name = My.Resources.txtHora
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtHora, My.Resources.ErrHoraMax)
        Me.TextboxValidator1.SetRegularExpression(Me.txtHora, My.Resources.HoraRe)
        Me.TextboxValidator1.SetRequired(Me.txtHora, False)
        Me.txtHora.Size = New System.Drawing.Size(66, 20)
        Me.txtHora.TabIndex = 29
        '
        'txtTelefono
        '
        Me.txtTelefono.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtTelefono, True)
        Me.TextboxValidator1.SetDataType(Me.txtTelefono, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtTelefono, My.Resources.Telefono)
        Me.txtTelefono.Location = New System.Drawing.Point(472, 67)
        Me.txtTelefono.MaxLength = 30
        Me.TextboxValidator1.SetMaxValue(Me.txtTelefono, My.Resources.ErrFld)
        Me.TextboxValidator1.SetMinValue(Me.txtTelefono, My.Resources.ErrFld)
        Me.txtTelefono.Name = My.Resources.txtTelefono
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtTelefono, My.Resources.ErrTel)
        Me.TextboxValidator1.SetRegularExpression(Me.txtTelefono, My.Resources.TelRe)
        Me.TextboxValidator1.SetRequired(Me.txtTelefono, False)
        Me.txtTelefono.Size = New System.Drawing.Size(97, 20)
        Me.txtTelefono.TabIndex = 25
        '
        'txtLocalidad
        '
        Me.txtLocalidad.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtLocalidad, True)
        Me.TextboxValidator1.SetDataType(Me.txtLocalidad, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtLocalidad, My.Resources.DslLlg)
        Me.txtLocalidad.Location = New System.Drawing.Point(113, 67)
        Me.txtLocalidad.MaxLength = 30
        Me.TextboxValidator1.SetMaxValue(Me.txtLocalidad, My.Resources.ErrFld)
        Me.TextboxValidator1.SetMinValue(Me.txtLocalidad, My.Resources.ErrFld)
        Me.txtLocalidad.Name = My.Resources.txtLocalidad
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtLocalidad, My.Resources.ErrLocPart)
        Me.TextboxValidator1.SetRegularExpression(Me.txtLocalidad, My.Resources.LocalidadPartidoRe)
        Me.TextboxValidator1.SetRequired(Me.txtLocalidad, False)
        Me.txtLocalidad.Size = New System.Drawing.Size(279, 20)
        Me.txtLocalidad.TabIndex = 23
        '
        'txtCalle
        '
        Me.txtCalle.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtCalle, True)
        Me.TextboxValidator1.SetDataType(Me.txtCalle, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtCalle, My.Resources.DslDom)
        Me.txtCalle.Location = New System.Drawing.Point(90, 31)
        Me.txtCalle.MaxLength = 40
        Me.TextboxValidator1.SetMaxValue(Me.txtCalle, My.Resources.ErrFld)
        Me.TextboxValidator1.SetMinValue(Me.txtCalle, My.Resources.ErrFld)
        Me.txtCalle.Name = My.Resources.txtCalle
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtCalle, My.Resources.ErrCalle)
        Me.TextboxValidator1.SetRegularExpression(Me.txtCalle, My.Resources.CalleRe)
        Me.TextboxValidator1.SetRequired(Me.txtCalle, False)
        Me.txtCalle.Size = New System.Drawing.Size(336, 20)
        Me.txtCalle.TabIndex = 19
        '
        'lblPuerta
        '
        Me.lblPuerta.Location = New System.Drawing.Point(438, 35)
        Me.lblPuerta.Name = My.Resources.lblPuerta
        Me.lblPuerta.Size = New System.Drawing.Size(46, 13)
        Me.lblPuerta.TabIndex = 20
        Me.lblPuerta.Text = My.Resources.Fecha6
        '
        'lblFAvc
        '
        Me.lblFAvc.Location = New System.Drawing.Point(37, 105)
        Me.lblFAvc.Name = My.Resources.lblFAvc
        Me.lblFAvc.Size = New System.Drawing.Size(40, 13)
        Me.lblFAvc.TabIndex = 26
        Me.lblFAvc.Text = My.Resources.Fecha5
        '
        'lblLocalidad
        '
        Me.lblLocalidad.Location = New System.Drawing.Point(37, 70)
        Me.lblLocalidad.Name = My.Resources.lblLocalidad
        Me.lblLocalidad.Size = New System.Drawing.Size(56, 13)
        Me.lblLocalidad.TabIndex = 22
        Me.lblLocalidad.Text = My.Resources.Fecha4
        '
        'lblCalle
        '
        Me.lblCalle.Location = New System.Drawing.Point(37, 35)
        Me.lblCalle.Name = My.Resources.lblCalle
        Me.lblCalle.Size = New System.Drawing.Size(33, 13)
        Me.lblCalle.TabIndex = 18
        Me.lblCalle.Text = My.Resources.Fecha3
        '
        'grpDec
        '
        Me.grpDec.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.grpDec.Controls.Add(Me.cboAduana)
        Me.grpDec.Controls.Add(Me.lblAdu)
        Me.grpDec.Controls.Add(Me.btnIDDT)
        Me.grpDec.Controls.Add(Me.txtFOfic)
        Me.grpDec.Controls.Add(Me.txtDepDesc)
        Me.grpDec.Controls.Add(Me.txtImpoDesc)
        Me.grpDec.Controls.Add(Me.txtDep)
        Me.grpDec.Controls.Add(Me.txtImpoCuit)
        Me.grpDec.Controls.Add(Me.txtIDDT)
        Me.grpDec.Controls.Add(Me.lblFOfic)
        Me.grpDec.Controls.Add(Me.lblDep)
        Me.grpDec.Controls.Add(Me.lblImpo)
        Me.grpDec.Controls.Add(Me.lblIdent)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.grpDec, True)
        Me.RequiredValidator1.SetDisplayName(Me.grpDec, My.Resources.ErrFld)
        Me.grpDec.ForeColor = System.Drawing.Color.Black
        Me.grpDec.Location = New System.Drawing.Point(55, 85)
        Me.grpDec.Name = My.Resources.grpDec
        Me.RequiredValidator1.SetRequired(Me.grpDec, False)
        Me.grpDec.Size = New System.Drawing.Size(616, 164)
        Me.grpDec.TabIndex = 3
        Me.grpDec.TabStop = False
        Me.grpDec.Text = My.Resources.Fecha2
        '
        'cboAduana
        '
        Me.cboAduana.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cboAduana.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboAduana.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.cboAduana, True)
        Me.RequiredValidator1.SetDisplayName(Me.cboAduana, My.Resources.Fecha43)
        Me.cboAduana.Enabled = False
        Me.cboAduana.FormattingEnabled = True
        Me.cboAduana.Location = New System.Drawing.Point(123, 17)
        Me.cboAduana.MaxDropDownItems = 20
        Me.cboAduana.Name = My.Resources.cboAduana
        Me.RequiredValidator1.SetRequired(Me.cboAduana, True)
        Me.cboAduana.Size = New System.Drawing.Size(200, 21)
        Me.cboAduana.TabIndex = 5
        '
        'lblAdu
        '
        Me.lblAdu.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblAdu.ForeColor = System.Drawing.Color.Black
        Me.lblAdu.Location = New System.Drawing.Point(37, 20)
        Me.lblAdu.Name = My.Resources.lblAdu
        Me.lblAdu.Size = New System.Drawing.Size(47, 13)
        Me.lblAdu.TabIndex = 4
        Me.lblAdu.Text = My.Resources.Fecha44
        '
        'btnIDDT
        '
        Me.btnIDDT.Font = New System.Drawing.Font(My.Resources.Tahoma, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnIDDT.Location = New System.Drawing.Point(297, 51)
        Me.btnIDDT.Name = My.Resources.btnIDDT
        Me.btnIDDT.Size = New System.Drawing.Size(26, 23)
        Me.btnIDDT.TabIndex = 8
        Me.btnIDDT.Text = My.Resources.Fecha42
        Me.btnIDDT.UseVisualStyleBackColor = True
        '
        'txtFOfic
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtFOfic, True)
        Me.TextboxValidator1.SetDataType(Me.txtFOfic, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtFOfic, My.Resources.ErrFld)
        Me.txtFOfic.Location = New System.Drawing.Point(477, 52)
        Me.TextboxValidator1.SetMaxValue(Me.txtFOfic, My.Resources.ErrFld)
        Me.TextboxValidator1.SetMinValue(Me.txtFOfic, My.Resources.ErrFld)
        Me.txtFOfic.Name = My.Resources.txtFOfic
        Me.txtFOfic.ReadOnly = True
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtFOfic, My.Resources.ErrFld)
        Me.TextboxValidator1.SetRegularExpression(Me.txtFOfic, My.Resources.ErrFld)
        Me.TextboxValidator1.SetRequired(Me.txtFOfic, False)
        Me.txtFOfic.Size = New System.Drawing.Size(93, 20)
        Me.txtFOfic.TabIndex = 10
        '
        'txtDepDesc
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtDepDesc, True)
        Me.TextboxValidator1.SetDataType(Me.txtDepDesc, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtDepDesc, My.Resources.ErrFld)
        Me.txtDepDesc.Location = New System.Drawing.Point(245, 125)
        Me.TextboxValidator1.SetMaxValue(Me.txtDepDesc, My.Resources.ErrFld)
        Me.TextboxValidator1.SetMinValue(Me.txtDepDesc, My.Resources.ErrFld)
        Me.txtDepDesc.Name = My.Resources.txtDepDesc
        Me.txtDepDesc.ReadOnly = True
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtDepDesc, My.Resources.ErrFld)
        Me.TextboxValidator1.SetRegularExpression(Me.txtDepDesc, My.Resources.ErrFld)
        Me.TextboxValidator1.SetRequired(Me.txtDepDesc, False)
        Me.txtDepDesc.Size = New System.Drawing.Size(325, 20)
        Me.txtDepDesc.TabIndex = 16
        '
        'txtImpoDesc
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtImpoDesc, True)
        Me.TextboxValidator1.SetDataType(Me.txtImpoDesc, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtImpoDesc, My.Resources.ErrFld)
        Me.txtImpoDesc.Location = New System.Drawing.Point(245, 90)
        Me.TextboxValidator1.SetMaxValue(Me.txtImpoDesc, My.Resources.ErrFld)
        Me.TextboxValidator1.SetMinValue(Me.txtImpoDesc, My.Resources.ErrFld)
        Me.txtImpoDesc.Name = My.Resources.txtImpoDesc
        Me.txtImpoDesc.ReadOnly = True
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtImpoDesc, My.Resources.ErrFld)
        Me.TextboxValidator1.SetRegularExpression(Me.txtImpoDesc, My.Resources.ErrFld)
        Me.TextboxValidator1.SetRequired(Me.txtImpoDesc, False)
        Me.txtImpoDesc.Size = New System.Drawing.Size(325, 20)
        Me.txtImpoDesc.TabIndex = 13
        '
        'txtDep
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtDep, True)
        Me.TextboxValidator1.SetDataType(Me.txtDep, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtDep, My.Resources.ErrFld)
        Me.txtDep.Location = New System.Drawing.Point(123, 125)
        Me.TextboxValidator1.SetMaxValue(Me.txtDep, My.Resources.ErrFld)
        Me.TextboxValidator1.SetMinValue(Me.txtDep, My.Resources.ErrFld)
        Me.txtDep.Name = My.Resources.txtDep
        Me.txtDep.ReadOnly = True
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtDep, My.Resources.ErrFld)
        Me.TextboxValidator1.SetRegularExpression(Me.txtDep, My.Resources.ErrFld)
        Me.TextboxValidator1.SetRequired(Me.txtDep, False)
        Me.txtDep.Size = New System.Drawing.Size(87, 20)
        Me.txtDep.TabIndex = 15
        '
        'txtImpoCuit
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtImpoCuit, True)
        Me.TextboxValidator1.SetDataType(Me.txtImpoCuit, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtImpoCuit, My.Resources.ErrFld)
        Me.txtImpoCuit.Location = New System.Drawing.Point(123, 90)
        Me.TextboxValidator1.SetMaxValue(Me.txtImpoCuit, My.Resources.ErrFld)
        Me.TextboxValidator1.SetMinValue(Me.txtImpoCuit, My.Resources.ErrFld)
        Me.txtImpoCuit.Name = My.Resources.txtImpoCuit
        Me.txtImpoCuit.ReadOnly = True
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtImpoCuit, My.Resources.ErrFld)
        Me.TextboxValidator1.SetRegularExpression(Me.txtImpoCuit, My.Resources.ErrFld)
        Me.TextboxValidator1.SetRequired(Me.txtImpoCuit, False)
        Me.txtImpoCuit.Size = New System.Drawing.Size(87, 20)
        Me.txtImpoCuit.TabIndex = 12
        '
        'txtIDDT
        '
        Me.txtIDDT.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtIDDT, True)
        Me.TextboxValidator1.SetDataType(Me.txtIDDT, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtIDDT, My.Resources.Fecha2)
        Me.txtIDDT.Location = New System.Drawing.Point(124, 52)
        Me.TextboxValidator1.SetMaxValue(Me.txtIDDT, My.Resources.ErrFld)
        Me.TextboxValidator1.SetMinValue(Me.txtIDDT, My.Resources.ErrFld)
        Me.txtIDDT.Name = My.Resources.txtIDDT
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtIDDT, My.Resources.ErrIdDT)
        Me.TextboxValidator1.SetRegularExpression(Me.txtIDDT, My.Resources.ImportoresRe)
        Me.TextboxValidator1.SetRequired(Me.txtIDDT, False)
        Me.txtIDDT.Size = New System.Drawing.Size(166, 20)
        Me.txtIDDT.TabIndex = 7
        '
        'lblFOfic
        '
        Me.lblFOfic.Location = New System.Drawing.Point(348, 55)
        Me.lblFOfic.Name = My.Resources.lblFOfic
        Me.lblFOfic.Size = New System.Drawing.Size(105, 13)
        Me.lblFOfic.TabIndex = 9
        Me.lblFOfic.Text = My.Resources.Fecha41
        '
        'lblDep
        '
        Me.lblDep.Location = New System.Drawing.Point(36, 128)
        Me.lblDep.Name = My.Resources.lblDep
        Me.lblDep.Size = New System.Drawing.Size(52, 13)
        Me.lblDep.TabIndex = 14
        Me.lblDep.Text = My.Resources.Fecha40
        '
        'lblImpo
        '
        Me.lblImpo.Location = New System.Drawing.Point(37, 92)
        Me.lblImpo.Name = My.Resources.lblImpo
        Me.lblImpo.Size = New System.Drawing.Size(60, 13)
        Me.lblImpo.TabIndex = 11
        Me.lblImpo.Text = My.Resources.ListadoTags_CUITIMPOEXPO
        '
        'lblIdent
        '
        Me.lblIdent.Location = New System.Drawing.Point(37, 55)
        Me.lblIdent.Name = My.Resources.lblIdent
        Me.lblIdent.Size = New System.Drawing.Size(68, 13)
        Me.lblIdent.TabIndex = 6
        Me.lblIdent.Text = My.Resources.ConsDTCB
        '
        'lblCuitDesp
        '
        Me.lblCuitDesp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblCuitDesp.AutoSize = True
        Me.lblCuitDesp.ForeColor = System.Drawing.Color.Black
        Me.lblCuitDesp.Location = New System.Drawing.Point(199, 66)
        Me.lblCuitDesp.Name = My.Resources.lblCuitDesp
        Me.lblCuitDesp.Size = New System.Drawing.Size(23, 13)
        Me.lblCuitDesp.TabIndex = 2
        Me.lblCuitDesp.Text = My.Resources.Fecha39
        Me.lblCuitDesp.Visible = False
        '
        'lblDesp
        '
        Me.lblDesp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblDesp.ForeColor = System.Drawing.Color.Black
        Me.lblDesp.Location = New System.Drawing.Point(59, 66)
        Me.lblDesp.Name = My.Resources.lblDesp
        Me.lblDesp.Size = New System.Drawing.Size(95, 13)
        Me.lblDesp.TabIndex = 1
        Me.lblDesp.Text = My.Resources.Desp
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.Controls.Add(Me.btnExport)
        Me.TabPage2.Controls.Add(Me.lblTit)
        Me.TabPage2.Controls.Add(Me.lblCuitDespCons)
        Me.TabPage2.Controls.Add(Me.lblDespCons)
        Me.TabPage2.Controls.Add(Me.btnStop)
        Me.TabPage2.Controls.Add(Me.lvAVC)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.TabPage2, True)
        Me.RequiredValidator1.SetDisplayName(Me.TabPage2, My.Resources.ErrFld)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = My.Resources.TabPage2
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.RequiredValidator1.SetRequired(Me.TabPage2, False)
        Me.TabPage2.Size = New System.Drawing.Size(725, 547)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = My.Resources.ConsDTCobli
        '
        'btnExport
        '
        Me.btnExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnExport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExport.ForeColor = System.Drawing.Color.Black
        Me.btnExport.IconChar = FontAwesome.Sharp.IconChar.FileExcel
        Me.btnExport.IconColor = System.Drawing.Color.Black
        Me.btnExport.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnExport.IconSize = 28
        Me.btnExport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExport.Location = New System.Drawing.Point(3, 504)
        Me.btnExport.Name = My.Resources.btnCSV
        Me.btnExport.Size = New System.Drawing.Size(47, 38)
        Me.btnExport.TabIndex = 38
        Me.btnExport.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnExport.UseVisualStyleBackColor = True
        '
        'lblTit
        '
        Me.lblTit.ForeColor = System.Drawing.Color.Black
        Me.lblTit.Location = New System.Drawing.Point(8, 9)
        Me.lblTit.Name = My.Resources.lblTit
        Me.lblTit.Size = New System.Drawing.Size(209, 13)
        Me.lblTit.TabIndex = 33
        Me.lblTit.Text = My.Resources.Fecha38
        '
        'lblCuitDespCons
        '
        Me.lblCuitDespCons.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCuitDespCons.ForeColor = System.Drawing.Color.Black
        Me.lblCuitDespCons.Location = New System.Drawing.Point(622, 9)
        Me.lblCuitDespCons.Name = My.Resources.lblCuitDespCons
        Me.lblCuitDespCons.Size = New System.Drawing.Size(95, 13)
        Me.lblCuitDespCons.TabIndex = 35
        Me.lblCuitDespCons.Text = My.Resources.Fecha37
        Me.lblCuitDespCons.Visible = False
        '
        'lblDespCons
        '
        Me.lblDespCons.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDespCons.ForeColor = System.Drawing.Color.Black
        Me.lblDespCons.Location = New System.Drawing.Point(522, 9)
        Me.lblDespCons.Name = My.Resources.lblDespCons
        Me.lblDespCons.Size = New System.Drawing.Size(95, 13)
        Me.lblDespCons.TabIndex = 34
        Me.lblDespCons.Text = My.Resources.Desp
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
        Me.btnStop.Location = New System.Drawing.Point(627, 504)
        Me.btnStop.Name = My.Resources.btnStop
        Me.btnStop.Size = New System.Drawing.Size(93, 40)
        Me.btnStop.TabIndex = 37
        Me.btnStop.Text = My.Resources.LeyendaStop
        Me.btnStop.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStop.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnStop.UseVisualStyleBackColor = True
        '
        'lvAVC
        '
        Me.lvAVC.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvAVC.CheckBoxes = True
        Me.lvAVC.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader10, Me.ColumnHeader8, Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader6, Me.ColumnHeader7})
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.lvAVC, True)
        Me.RequiredValidator1.SetDisplayName(Me.lvAVC, My.Resources.ErrFld)
        Me.lvAVC.FullRowSelect = True
        Me.lvAVC.HideSelection = False
        Me.lvAVC.Location = New System.Drawing.Point(0, 29)
        Me.lvAVC.MultiSelect = False
        Me.lvAVC.Name = My.Resources.lvAVC
        Me.RequiredValidator1.SetRequired(Me.lvAVC, False)
        Me.lvAVC.Size = New System.Drawing.Size(727, 470)
        Me.lvAVC.TabIndex = 36
        Me.lvAVC.UseCompatibleStateImageBehavior = False
        Me.lvAVC.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = My.Resources.Fecha2
        Me.ColumnHeader1.Width = 109
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = My.Resources.Fecha36
        Me.ColumnHeader2.Width = 92
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = My.Resources.Fecha10
        Me.ColumnHeader3.Width = 87
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = My.Resources.Fecha11
        Me.ColumnHeader4.Width = 57
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = My.Resources.Fecha12
        Me.ColumnHeader5.Width = 43
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = My.Resources.Fecha35
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = My.Resources.Fecha34
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = My.Resources.Fecha33
        Me.ColumnHeader11.Width = 100
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = My.Resources.Fecha16
        Me.ColumnHeader12.Width = 120
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = My.Resources.DslDom
        Me.ColumnHeader13.Width = 100
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = My.Resources.DslDom2
        Me.ColumnHeader14.Width = 80
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = My.Resources.DslLlg
        Me.ColumnHeader15.Width = 100
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = My.Resources.Telefono
        Me.ColumnHeader6.Width = 80
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = My.Resources.DslObs
        Me.ColumnHeader7.Width = 100
        '
        'TextboxValidator1
        '
        Me.TextboxValidator1.BlinkRate = 250
        Me.TextboxValidator1.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.TextboxValidator1.CustomValidationHolder = Nothing
        Me.TextboxValidator1.InvalidBackColor = System.Drawing.Color.Empty
        Me.TextboxValidator1.TooltipProvider = Nothing
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = My.Resources.TabControl1
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(733, 573)
        Me.TabControl1.TabIndex = 0
        '
        'AVC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(733, 573)
        Me.Controls.Add(Me.TabControl1)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me, True)
        Me.RequiredValidator1.SetDisplayName(Me, My.Resources.ErrFld)
        Me.Font = New System.Drawing.Font(My.Resources.Tahoma, 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject(My.Resources.icono), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = My.Resources.AVC
        Me.RequiredValidator1.SetRequired(Me, False)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = My.Resources.AvisoDeCarga
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.grpAviso.ResumeLayout(False)
        Me.grpAviso.PerformLayout()
        Me.grpDec.ResumeLayout(False)
        Me.grpDec.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TextboxValidator1 As TextboxValidator
    Friend WithEvents ValidationManager1 As ValidationManager
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents grpAviso As GroupBox
    Friend WithEvents dtpFAvc As DateTimePicker
    Friend WithEvents lblHora As Label
    Friend WithEvents txtObs As TextBox
    Friend WithEvents lblObs As Label
    Friend WithEvents lblTelefono As Label
    Friend WithEvents txtPuerta As TextBox
    Friend WithEvents txtHora As TextBox
    Friend WithEvents txtTelefono As TextBox
    Friend WithEvents txtLocalidad As TextBox
    Friend WithEvents txtCalle As TextBox
    Friend WithEvents lblPuerta As Label
    Friend WithEvents lblFAvc As Label
    Friend WithEvents lblLocalidad As Label
    Friend WithEvents lblCalle As Label
    Friend WithEvents grpDec As GroupBox
    Friend WithEvents btnIDDT As Button
    Friend WithEvents txtFOfic As TextBox
    Friend WithEvents txtDepDesc As TextBox
    Friend WithEvents txtImpoDesc As TextBox
    Friend WithEvents txtDep As TextBox
    Friend WithEvents txtImpoCuit As TextBox
    Friend WithEvents txtIDDT As TextBox
    Friend WithEvents lblFOfic As Label
    Friend WithEvents lblDep As Label
    Friend WithEvents lblImpo As Label
    Friend WithEvents lblIdent As Label
    Friend WithEvents lblCuitDesp As Label
    Friend WithEvents lblDesp As Label
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents lvAVC As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents ColumnHeader10 As ColumnHeader
    Friend WithEvents ColumnHeader8 As ColumnHeader
    Friend WithEvents ColumnHeader11 As ColumnHeader
    Friend WithEvents ColumnHeader12 As ColumnHeader
    Friend WithEvents ColumnHeader13 As ColumnHeader
    Friend WithEvents ColumnHeader14 As ColumnHeader
    Friend WithEvents ColumnHeader15 As ColumnHeader
    Friend WithEvents ColumnHeader6 As ColumnHeader
    Friend WithEvents ColumnHeader7 As ColumnHeader
    Friend WithEvents btnStop As FontAwesome.Sharp.IconButton
    Friend WithEvents btnAceptar As FontAwesome.Sharp.IconButton
    Friend WithEvents lblCuitDespCons As Label
    Friend WithEvents lblDespCons As Label
    Friend WithEvents lblTit As Label
    Friend WithEvents cboAduana As ComboBox
    Friend WithEvents lblAdu As Label
    Friend WithEvents RequiredValidator1 As RequiredValidator
    Friend WithEvents btnExport As FontAwesome.Sharp.IconButton
End Class
