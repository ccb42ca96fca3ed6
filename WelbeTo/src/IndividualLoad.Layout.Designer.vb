Partial Class IndividualLoad
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(IndividualLoad))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tpSufijos = New System.Windows.Forms.TabPage()
        Me.btnActualizar = New FontAwesome.Sharp.IconButton()
        Me.btnSelectNoneSuf = New FontAwesome.Sharp.IconButton()
        Me.btnSelectAllSuf = New FontAwesome.Sharp.IconButton()
        Me.TVItems = New System.Windows.Forms.TreeView()
        Me.lblSuf = New System.Windows.Forms.Label()
        Me.lblValor = New System.Windows.Forms.Label()
        Me.txtSufijo = New System.Windows.Forms.TextBox()
        Me.lblItem = New System.Windows.Forms.Label()
        Me.lvSufijos = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.cboNroItem = New System.Windows.Forms.ComboBox()
        Me.lblSBT = New System.Windows.Forms.Label()
        Me.cboSBT = New System.Windows.Forms.ComboBox()
        Me.tpPeso = New System.Windows.Forms.TabPage()
        Me.lblPesoNetoActualMonto = New System.Windows.Forms.Label()
        Me.lblPesoActual = New System.Windows.Forms.Label()
        Me.btnProrratearPeso = New FontAwesome.Sharp.IconButton()
        Me.btnActPeso = New FontAwesome.Sharp.IconButton()
        Me.btnSelectNonePeso = New FontAwesome.Sharp.IconButton()
        Me.btnSelectAllPeso = New FontAwesome.Sharp.IconButton()
        Me.lblDiferencia = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblPesoItems = New System.Windows.Forms.Label()
        Me.lblPesoNeto = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lvPeso = New System.Windows.Forms.ListView()
        Me.ItemHeader = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.lblPeso = New System.Windows.Forms.Label()
        Me.txtPeso = New System.Windows.Forms.TextBox()
        Me.lvItemsPeso = New System.Windows.Forms.ListView()
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.tpMontoFob = New System.Windows.Forms.TabPage()
        Me.btnActualizarFOB = New FontAwesome.Sharp.IconButton()
        Me.btnProrratearFob = New FontAwesome.Sharp.IconButton()
        Me.btnSelectNoneFob = New FontAwesome.Sharp.IconButton()
        Me.btnSelectAllFOB = New FontAwesome.Sharp.IconButton()
        Me.lblFobDed = New System.Windows.Forms.Label()
        Me.txtMontoFobDed = New System.Windows.Forms.TextBox()
        Me.lblFobAju = New System.Windows.Forms.Label()
        Me.lblFOBAjustetxt = New System.Windows.Forms.Label()
        Me.lblDivisa = New System.Windows.Forms.Label()
        Me.lblMDDTFOB = New System.Windows.Forms.Label()
        Me.lblFobCar = New System.Windows.Forms.Label()
        Me.lvFob = New System.Windows.Forms.ListView()
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.lblFobInc = New System.Windows.Forms.Label()
        Me.txtMontoFobInc = New System.Windows.Forms.TextBox()
        Me.lvItemsFOB = New System.Windows.Forms.ListView()
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.tpListView = New System.Windows.Forms.TabPage()
        Me.btnExport = New FontAwesome.Sharp.IconButton()
        Me.lblFilter = New System.Windows.Forms.Label()
        Me.txtFilter = New System.Windows.Forms.TextBox()
        Me.lvDetail = New System.Windows.Forms.ListView()
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader31 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader16 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader17 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader18 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader19 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader20 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader21 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader22 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader23 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader24 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader25 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader26 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader27 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader28 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader32 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader29 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader30 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.tpBorrarSubitems = New System.Windows.Forms.TabPage()
        Me.lvDeleteItems = New System.Windows.Forms.ListView()
        Me.ColumnHeader34 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader35 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader36 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader37 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbDeleteSubItems = New System.Windows.Forms.RadioButton()
        Me.rbDeleteItems = New System.Windows.Forms.RadioButton()
        Me.btnDeleteItems = New FontAwesome.Sharp.IconButton()
        Me.btnDeleteSubItemsActualizar = New FontAwesome.Sharp.IconButton()
        Me.btnDeleteSubItemsUnSelectAll = New FontAwesome.Sharp.IconButton()
        Me.btnDeleteSubItemsSelectAll = New FontAwesome.Sharp.IconButton()
        Me.lvDeleteSubitems = New System.Windows.Forms.ListView()
        Me.ColumnHeader33 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader38 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.lblDeleteSubitems = New System.Windows.Forms.Label()
        Me.cboDeleteSubitemsItems = New System.Windows.Forms.ComboBox()
        Me.ValidationManager1 = New ValidationManager(Me.components)
        Me.RequiredValidator1 = New RequiredValidator(Me.components)
        Me.TextboxValidator1 = New TextboxValidator(Me.components)
        Me.TabControl1.SuspendLayout
        Me.tpSufijos.SuspendLayout
        Me.tpPeso.SuspendLayout
        Me.tpMontoFob.SuspendLayout
        Me.tpListView.SuspendLayout
        Me.tpBorrarSubitems.SuspendLayout
        Me.GroupBox1.SuspendLayout
        Me.SuspendLayout
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tpSufijos)
        Me.TabControl1.Controls.Add(Me.tpPeso)
        Me.TabControl1.Controls.Add(Me.tpMontoFob)
        Me.TabControl1.Controls.Add(Me.tpListView)
        Me.TabControl1.Controls.Add(Me.tpBorrarSubitems)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(733, 573)
        Me.TabControl1.TabIndex = 0
        '
        'tpSufijos
        '
        Me.tpSufijos.BackColor = System.Drawing.Color.White
        Me.tpSufijos.Controls.Add(Me.btnActualizar)
        Me.tpSufijos.Controls.Add(Me.btnSelectNoneSuf)
        Me.tpSufijos.Controls.Add(Me.btnSelectAllSuf)
        Me.tpSufijos.Controls.Add(Me.TVItems)
        Me.tpSufijos.Controls.Add(Me.lblSuf)
        Me.tpSufijos.Controls.Add(Me.lblValor)
        Me.tpSufijos.Controls.Add(Me.txtSufijo)
        Me.tpSufijos.Controls.Add(Me.lblItem)
        Me.tpSufijos.Controls.Add(Me.lvSufijos)
        Me.tpSufijos.Controls.Add(Me.cboNroItem)
        Me.tpSufijos.Controls.Add(Me.lblSBT)
        Me.tpSufijos.Controls.Add(Me.cboSBT)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.tpSufijos, true)
        Me.RequiredValidator1.SetDisplayName(Me.tpSufijos, "")
        Me.tpSufijos.Location = New System.Drawing.Point(4, 22)
        Me.tpSufijos.Name = "tpSufijos"
        Me.tpSufijos.Padding = New System.Windows.Forms.Padding(3)
        Me.RequiredValidator1.SetRequired(Me.tpSufijos, false)
        Me.tpSufijos.Size = New System.Drawing.Size(725, 547)
        Me.tpSufijos.TabIndex = 0
        Me.tpSufijos.Text = "Sufijos"
        '
        'btnActualizar
        '
        Me.btnActualizar.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnActualizar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnActualizar.ForeColor = System.Drawing.Color.Black
        Me.btnActualizar.IconChar = FontAwesome.Sharp.IconChar.Edit
        Me.btnActualizar.IconColor = System.Drawing.Color.Black
        Me.btnActualizar.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnActualizar.IconSize = 28
        Me.btnActualizar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnActualizar.Location = New System.Drawing.Point(322, 172)
        Me.btnActualizar.Name = "btnActualizar"
        Me.btnActualizar.Size = New System.Drawing.Size(93, 40)
        Me.btnActualizar.TabIndex = 9
        Me.btnActualizar.Text = "Actualizar"
        Me.btnActualizar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnActualizar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnActualizar.UseVisualStyleBackColor = true
        '
        'btnSelectNoneSuf
        '
        Me.btnSelectNoneSuf.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnSelectNoneSuf.FlatAppearance.BorderSize = 0
        Me.btnSelectNoneSuf.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelectNoneSuf.ForeColor = System.Drawing.Color.Black
        Me.btnSelectNoneSuf.IconChar = FontAwesome.Sharp.IconChar.Square
        Me.btnSelectNoneSuf.IconColor = System.Drawing.Color.Black
        Me.btnSelectNoneSuf.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnSelectNoneSuf.IconSize = 28
        Me.btnSelectNoneSuf.Location = New System.Drawing.Point(674, 6)
        Me.btnSelectNoneSuf.Name = "btnSelectNoneSuf"
        Me.btnSelectNoneSuf.Size = New System.Drawing.Size(34, 34)
        Me.btnSelectNoneSuf.TabIndex = 11
        Me.btnSelectNoneSuf.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSelectNoneSuf.UseVisualStyleBackColor = true
        '
        'btnSelectAllSuf
        '
        Me.btnSelectAllSuf.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnSelectAllSuf.FlatAppearance.BorderSize = 0
        Me.btnSelectAllSuf.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelectAllSuf.ForeColor = System.Drawing.Color.Black
        Me.btnSelectAllSuf.IconChar = FontAwesome.Sharp.IconChar.CheckSquare
        Me.btnSelectAllSuf.IconColor = System.Drawing.Color.Black
        Me.btnSelectAllSuf.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnSelectAllSuf.IconSize = 28
        Me.btnSelectAllSuf.Location = New System.Drawing.Point(634, 6)
        Me.btnSelectAllSuf.Name = "btnSelectAllSuf"
        Me.btnSelectAllSuf.Size = New System.Drawing.Size(34, 34)
        Me.btnSelectAllSuf.TabIndex = 10
        Me.btnSelectAllSuf.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSelectAllSuf.UseVisualStyleBackColor = true
        '
        'TVItems
        '
        Me.TVItems.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom),System.Windows.Forms.AnchorStyles)
        Me.TVItems.CheckBoxes = true
        Me.TVItems.Indent = 12
        Me.TVItems.Location = New System.Drawing.Point(489, 42)
        Me.TVItems.Name = "TVItems"
        Me.TVItems.Size = New System.Drawing.Size(219, 486)
        Me.TVItems.TabIndex = 18
        '
        'lblSuf
        '
        Me.lblSuf.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblSuf.AutoSize = true
        Me.lblSuf.Location = New System.Drawing.Point(286, 146)
        Me.lblSuf.Name = "lblSuf"
        Me.lblSuf.Size = New System.Drawing.Size(23, 13)
        Me.lblSuf.TabIndex = 7
        Me.lblSuf.Text = "Sufijo"
        Me.lblSuf.Visible = false
        '
        'lblValor
        '
        Me.lblValor.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblValor.AutoSize = true
        Me.lblValor.Location = New System.Drawing.Point(319, 127)
        Me.lblValor.Name = "lblValor"
        Me.lblValor.Size = New System.Drawing.Size(31, 13)
        Me.lblValor.TabIndex = 6
        Me.lblValor.Text = "Valor"
        '
        'txtSufijo
        '
        Me.txtSufijo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtSufijo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtSufijo, true)
        Me.TextboxValidator1.SetDataType(Me.txtSufijo, DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtSufijo, "Sufijo SubItem")
        Me.txtSufijo.Enabled = false
        Me.txtSufijo.Location = New System.Drawing.Point(322, 143)
        Me.TextboxValidator1.SetMaxValue(Me.txtSufijo, "")
        Me.TextboxValidator1.SetMinValue(Me.txtSufijo, "")
        Me.txtSufijo.Name = "txtSufijo"
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtSufijo, "")
        Me.TextboxValidator1.SetRegularExpression(Me.txtSufijo, "")
        Me.TextboxValidator1.SetRequired(Me.txtSufijo, false)
        Me.txtSufijo.Size = New System.Drawing.Size(109, 20)
        Me.txtSufijo.TabIndex = 8
        '
        'lblItem
        '
        Me.lblItem.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblItem.AutoSize = true
        Me.lblItem.Location = New System.Drawing.Point(20, 74)
        Me.lblItem.Name = "lblItem"
        Me.lblItem.Size = New System.Drawing.Size(27, 13)
        Me.lblItem.TabIndex = 1
        Me.lblItem.Text = "Item"
        '
        'lvSufijos
        '
        Me.lvSufijos.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lvSufijos.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.lvSufijos, true)
        Me.RequiredValidator1.SetDisplayName(Me.lvSufijos, "")
        Me.lvSufijos.Enabled = false
        Me.lvSufijos.HideSelection = false
        Me.lvSufijos.Location = New System.Drawing.Point(20, 172)
        Me.lvSufijos.Name = "lvSufijos"
        Me.RequiredValidator1.SetRequired(Me.lvSufijos, false)
        Me.lvSufijos.Size = New System.Drawing.Size(240, 227)
        Me.lvSufijos.TabIndex = 5
        Me.lvSufijos.UseCompatibleStateImageBehavior = false
        Me.lvSufijos.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Sufijos"
        Me.ColumnHeader1.Width = 214
        '
        'cboNroItem
        '
        Me.cboNroItem.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cboNroItem.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboNroItem.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.cboNroItem, true)
        Me.RequiredValidator1.SetDisplayName(Me.cboNroItem, "Numero Item")
        Me.cboNroItem.Enabled = false
        Me.cboNroItem.FormattingEnabled = true
        Me.cboNroItem.Location = New System.Drawing.Point(20, 93)
        Me.cboNroItem.Name = "cboNroItem"
        Me.RequiredValidator1.SetRequired(Me.cboNroItem, false)
        Me.cboNroItem.Size = New System.Drawing.Size(240, 21)
        Me.cboNroItem.TabIndex = 2
        '
        'lblSBT
        '
        Me.lblSBT.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblSBT.AutoSize = true
        Me.lblSBT.Location = New System.Drawing.Point(20, 124)
        Me.lblSBT.Name = "lblSBT"
        Me.lblSBT.Size = New System.Drawing.Size(46, 13)
        Me.lblSBT.TabIndex = 3
        Me.lblSBT.Text = "Sub Item"
        '
        'cboSBT
        '
        Me.cboSBT.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cboSBT.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboSBT.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.cboSBT, true)
        Me.RequiredValidator1.SetDisplayName(Me.cboSBT, "Numero Item")
        Me.cboSBT.Enabled = false
        Me.cboSBT.FormattingEnabled = true
        Me.cboSBT.Location = New System.Drawing.Point(20, 143)
        Me.cboSBT.Name = "cboSBT"
        Me.RequiredValidator1.SetRequired(Me.cboSBT, false)
        Me.cboSBT.Size = New System.Drawing.Size(123, 21)
        Me.cboSBT.TabIndex = 4
        '
        'tpPeso
        '
        Me.tpPeso.BackColor = System.Drawing.Color.White
        Me.tpPeso.Controls.Add(Me.lblPesoNetoActualMonto)
        Me.tpPeso.Controls.Add(Me.lblPesoActual)
        Me.tpPeso.Controls.Add(Me.btnProrratearPeso)
        Me.tpPeso.Controls.Add(Me.btnActPeso)
        Me.tpPeso.Controls.Add(Me.btnSelectNonePeso)
        Me.tpPeso.Controls.Add(Me.btnSelectAllPeso)
        Me.tpPeso.Controls.Add(Me.lblDiferencia)
        Me.tpPeso.Controls.Add(Me.Label3)
        Me.tpPeso.Controls.Add(Me.lblPesoItems)
        Me.tpPeso.Controls.Add(Me.lblPesoNeto)
        Me.tpPeso.Controls.Add(Me.Label2)
        Me.tpPeso.Controls.Add(Me.Label1)
        Me.tpPeso.Controls.Add(Me.lvPeso)
        Me.tpPeso.Controls.Add(Me.lblPeso)
        Me.tpPeso.Controls.Add(Me.txtPeso)
        Me.tpPeso.Controls.Add(Me.lvItemsPeso)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.tpPeso, true)
        Me.RequiredValidator1.SetDisplayName(Me.tpPeso, "")
        Me.tpPeso.Location = New System.Drawing.Point(4, 22)
        Me.tpPeso.Name = "tpPeso"
        Me.tpPeso.Padding = New System.Windows.Forms.Padding(3)
        Me.RequiredValidator1.SetRequired(Me.tpPeso, false)
        Me.tpPeso.Size = New System.Drawing.Size(725, 547)
        Me.tpPeso.TabIndex = 1
        Me.tpPeso.Text = "Peso"
        '
        'lblPesoNetoActualMonto
        '
        Me.lblPesoNetoActualMonto.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblPesoNetoActualMonto.AutoSize = true
        Me.lblPesoNetoActualMonto.Location = New System.Drawing.Point(139, 16)
        Me.lblPesoNetoActualMonto.Name = "lblPesoNetoActualMonto"
        Me.lblPesoNetoActualMonto.Size = New System.Drawing.Size(13, 13)
        Me.lblPesoNetoActualMonto.TabIndex = 14
        Me.lblPesoNetoActualMonto.Text = "0"
        '
        'lblPesoActual
        '
        Me.lblPesoActual.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblPesoActual.AutoSize = true
        Me.lblPesoActual.Location = New System.Drawing.Point(14, 16)
        Me.lblPesoActual.Name = "lblPesoActual"
        Me.lblPesoActual.Size = New System.Drawing.Size(119, 13)
        Me.lblPesoActual.TabIndex = 13
        Me.lblPesoActual.Text = "Peso Neto Sin Ajustar:"
        '
        'btnProrratearPeso
        '
        Me.btnProrratearPeso.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnProrratearPeso.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnProrratearPeso.ForeColor = System.Drawing.Color.Black
        Me.btnProrratearPeso.IconChar = CType(62883, FontAwesome.Sharp.IconChar)
        Me.btnProrratearPeso.IconColor = System.Drawing.Color.Black
        Me.btnProrratearPeso.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnProrratearPeso.IconSize = 28
        Me.btnProrratearPeso.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnProrratearPeso.Location = New System.Drawing.Point(279, 10)
        Me.btnProrratearPeso.Name = "btnProrratearPeso"
        Me.btnProrratearPeso.Size = New System.Drawing.Size(94, 36)
        Me.btnProrratearPeso.TabIndex = 25
        Me.btnProrratearPeso.Text = "Prorratear"
        Me.btnProrratearPeso.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnProrratearPeso.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnProrratearPeso.UseVisualStyleBackColor = true
        '
        'btnActPeso
        '
        Me.btnActPeso.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnActPeso.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnActPeso.ForeColor = System.Drawing.Color.Black
        Me.btnActPeso.IconChar = FontAwesome.Sharp.IconChar.Edit
        Me.btnActPeso.IconColor = System.Drawing.Color.Black
        Me.btnActPeso.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnActPeso.IconSize = 28
        Me.btnActPeso.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnActPeso.Location = New System.Drawing.Point(17, 474)
        Me.btnActPeso.Name = "btnActPeso"
        Me.btnActPeso.Size = New System.Drawing.Size(93, 40)
        Me.btnActPeso.TabIndex = 24
        Me.btnActPeso.Text = "Actualizar"
        Me.btnActPeso.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnActPeso.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnActPeso.UseVisualStyleBackColor = true
        '
        'btnSelectNonePeso
        '
        Me.btnSelectNonePeso.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnSelectNonePeso.FlatAppearance.BorderSize = 0
        Me.btnSelectNonePeso.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelectNonePeso.ForeColor = System.Drawing.Color.Black
        Me.btnSelectNonePeso.IconChar = FontAwesome.Sharp.IconChar.Square
        Me.btnSelectNonePeso.IconColor = System.Drawing.Color.Black
        Me.btnSelectNonePeso.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnSelectNonePeso.IconSize = 28
        Me.btnSelectNonePeso.Location = New System.Drawing.Point(683, 10)
        Me.btnSelectNonePeso.Name = "btnSelectNonePeso"
        Me.btnSelectNonePeso.Size = New System.Drawing.Size(34, 34)
        Me.btnSelectNonePeso.TabIndex = 27
        Me.btnSelectNonePeso.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSelectNonePeso.UseVisualStyleBackColor = true
        '
        'btnSelectAllPeso
        '
        Me.btnSelectAllPeso.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnSelectAllPeso.FlatAppearance.BorderSize = 0
        Me.btnSelectAllPeso.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelectAllPeso.ForeColor = System.Drawing.Color.Black
        Me.btnSelectAllPeso.IconChar = FontAwesome.Sharp.IconChar.CheckSquare
        Me.btnSelectAllPeso.IconColor = System.Drawing.Color.Black
        Me.btnSelectAllPeso.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnSelectAllPeso.IconSize = 28
        Me.btnSelectAllPeso.Location = New System.Drawing.Point(643, 10)
        Me.btnSelectAllPeso.Name = "btnSelectAllPeso"
        Me.btnSelectAllPeso.Size = New System.Drawing.Size(34, 34)
        Me.btnSelectAllPeso.TabIndex = 26
        Me.btnSelectAllPeso.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSelectAllPeso.UseVisualStyleBackColor = true
        '
        'lblDiferencia
        '
        Me.lblDiferencia.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblDiferencia.AutoSize = true
        Me.lblDiferencia.Location = New System.Drawing.Point(15, 427)
        Me.lblDiferencia.Name = "lblDiferencia"
        Me.lblDiferencia.Size = New System.Drawing.Size(13, 13)
        Me.lblDiferencia.TabIndex = 23
        Me.lblDiferencia.Text = "0"
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label3.AutoSize = true
        Me.Label3.Location = New System.Drawing.Point(15, 414)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 13)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "Diferencia:"
        '
        'lblPesoItems
        '
        Me.lblPesoItems.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblPesoItems.AutoSize = true
        Me.lblPesoItems.Location = New System.Drawing.Point(15, 388)
        Me.lblPesoItems.Name = "lblPesoItems"
        Me.lblPesoItems.Size = New System.Drawing.Size(13, 13)
        Me.lblPesoItems.TabIndex = 21
        Me.lblPesoItems.Text = "0"
        '
        'lblPesoNeto
        '
        Me.lblPesoNeto.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblPesoNeto.AutoSize = true
        Me.lblPesoNeto.Location = New System.Drawing.Point(15, 349)
        Me.lblPesoNeto.Name = "lblPesoNeto"
        Me.lblPesoNeto.Size = New System.Drawing.Size(13, 13)
        Me.lblPesoNeto.TabIndex = 19
        Me.lblPesoNeto.Text = "0"
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label2.AutoSize = true
        Me.Label2.Location = New System.Drawing.Point(15, 375)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(161, 13)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = " Total peso distribuido en Items:"
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label1.AutoSize = true
        Me.Label1.Location = New System.Drawing.Point(15, 336)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(144, 13)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Peso Neto a ser Prorrateado:"
        '
        'lvPeso
        '
        Me.lvPeso.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lvPeso.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ItemHeader, Me.ColumnHeader3})
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.lvPeso, true)
        Me.RequiredValidator1.SetDisplayName(Me.lvPeso, "")
        Me.lvPeso.HideSelection = false
        Me.lvPeso.Location = New System.Drawing.Point(17, 83)
        Me.lvPeso.Name = "lvPeso"
        Me.RequiredValidator1.SetRequired(Me.lvPeso, false)
        Me.lvPeso.Size = New System.Drawing.Size(228, 228)
        Me.lvPeso.TabIndex = 17
        Me.lvPeso.UseCompatibleStateImageBehavior = false
        Me.lvPeso.View = System.Windows.Forms.View.Details
        '
        'Item
        '
        Me.ItemHeader.Text = "Item"
        Me.ItemHeader.Width = 74
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Peso"
        Me.ColumnHeader3.Width = 117
        '
        'lblPeso
        '
        Me.lblPeso.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblPeso.AutoSize = true
        Me.lblPeso.Location = New System.Drawing.Point(15, 48)
        Me.lblPeso.Name = "lblPeso"
        Me.lblPeso.Size = New System.Drawing.Size(114, 13)
        Me.lblPeso.TabIndex = 15
        Me.lblPeso.Text = "Peso Neto a Prorratear:"
        '
        'txtPeso
        '
        Me.txtPeso.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtPeso.BackColor = System.Drawing.SystemColors.Window
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtPeso, true)
        Me.TextboxValidator1.SetDataType(Me.txtPeso, DataTypeConstants.[Decimal])
        Me.TextboxValidator1.SetDisplayName(Me.txtPeso, "Peso")
        Me.txtPeso.Location = New System.Drawing.Point(138, 45)
        Me.TextboxValidator1.SetMaxValue(Me.txtPeso, "")
        Me.TextboxValidator1.SetMinValue(Me.txtPeso, "0")
        Me.txtPeso.Name = "txtPeso"
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtPeso, "Debe ingresar solo números")
        Me.TextboxValidator1.SetRegularExpression(Me.txtPeso, "^[0-9]*\.?[0-9]*$")
        Me.TextboxValidator1.SetRequired(Me.txtPeso, false)
        Me.txtPeso.Size = New System.Drawing.Size(107, 20)
        Me.txtPeso.TabIndex = 16
        Me.txtPeso.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lvItemsPeso
        '
        Me.lvItemsPeso.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lvItemsPeso.CheckBoxes = true
        Me.lvItemsPeso.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader6, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader7})
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.lvItemsPeso, true)
        Me.RequiredValidator1.SetDisplayName(Me.lvItemsPeso, "")
        Me.lvItemsPeso.FullRowSelect = true
        Me.lvItemsPeso.HideSelection = false
        Me.lvItemsPeso.Location = New System.Drawing.Point(279, 52)
        Me.lvItemsPeso.Name = "lvItemsPeso"
        Me.RequiredValidator1.SetRequired(Me.lvItemsPeso, false)
        Me.lvItemsPeso.Size = New System.Drawing.Size(438, 487)
        Me.lvItemsPeso.TabIndex = 28
        Me.lvItemsPeso.UseCompatibleStateImageBehavior = false
        Me.lvItemsPeso.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Item"
        Me.ColumnHeader2.Width = 66
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Descripción"
        Me.ColumnHeader6.Width = 125
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Peso"
        Me.ColumnHeader4.Width = 85
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Valor"
        Me.ColumnHeader5.Width = 77
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "N° SubItems"
        Me.ColumnHeader7.Width = 79
        '
        'tpMontoFob
        '
        Me.tpMontoFob.BackColor = System.Drawing.Color.White
        Me.tpMontoFob.Controls.Add(Me.btnActualizarFOB)
        Me.tpMontoFob.Controls.Add(Me.btnProrratearFob)
        Me.tpMontoFob.Controls.Add(Me.btnSelectNoneFob)
        Me.tpMontoFob.Controls.Add(Me.btnSelectAllFOB)
        Me.tpMontoFob.Controls.Add(Me.lblFobDed)
        Me.tpMontoFob.Controls.Add(Me.txtMontoFobDed)
        Me.tpMontoFob.Controls.Add(Me.lblFobAju)
        Me.tpMontoFob.Controls.Add(Me.lblFOBAjustetxt)
        Me.tpMontoFob.Controls.Add(Me.lblDivisa)
        Me.tpMontoFob.Controls.Add(Me.lblMDDTFOB)
        Me.tpMontoFob.Controls.Add(Me.lblFobCar)
        Me.tpMontoFob.Controls.Add(Me.lvFob)
        Me.tpMontoFob.Controls.Add(Me.lblFobInc)
        Me.tpMontoFob.Controls.Add(Me.txtMontoFobInc)
        Me.tpMontoFob.Controls.Add(Me.lvItemsFOB)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.tpMontoFob, true)
        Me.RequiredValidator1.SetDisplayName(Me.tpMontoFob, "")
        Me.tpMontoFob.Location = New System.Drawing.Point(4, 22)
        Me.tpMontoFob.Name = "tpMontoFob"
        Me.tpMontoFob.Padding = New System.Windows.Forms.Padding(3)
        Me.RequiredValidator1.SetRequired(Me.tpMontoFob, false)
        Me.tpMontoFob.Size = New System.Drawing.Size(725, 547)
        Me.tpMontoFob.TabIndex = 2
        Me.tpMontoFob.Text = "Monto FOB"
        '
        'btnActualizarFOB
        '
        Me.btnActualizarFOB.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnActualizarFOB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnActualizarFOB.ForeColor = System.Drawing.Color.Black
        Me.btnActualizarFOB.IconChar = FontAwesome.Sharp.IconChar.Edit
        Me.btnActualizarFOB.IconColor = System.Drawing.Color.Black
        Me.btnActualizarFOB.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnActualizarFOB.IconSize = 28
        Me.btnActualizarFOB.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnActualizarFOB.Location = New System.Drawing.Point(386, 499)
        Me.btnActualizarFOB.Name = "btnActualizarFOB"
        Me.btnActualizarFOB.Size = New System.Drawing.Size(101, 40)
        Me.btnActualizarFOB.TabIndex = 38
        Me.btnActualizarFOB.Text = "Actualizar"
        Me.btnActualizarFOB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnActualizarFOB.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnActualizarFOB.UseVisualStyleBackColor = true
        '
        'btnProrratearFob
        '
        Me.btnProrratearFob.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnProrratearFob.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnProrratearFob.ForeColor = System.Drawing.Color.Black
        Me.btnProrratearFob.IconChar = FontAwesome.Sharp.IconChar.Calculator
        Me.btnProrratearFob.IconColor = System.Drawing.Color.Black
        Me.btnProrratearFob.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnProrratearFob.IconSize = 28
        Me.btnProrratearFob.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnProrratearFob.Location = New System.Drawing.Point(282, 62)
        Me.btnProrratearFob.Name = "btnProrratearFob"
        Me.btnProrratearFob.Size = New System.Drawing.Size(138, 36)
        Me.btnProrratearFob.TabIndex = 36
        Me.btnProrratearFob.Text = "Prorratear FOB"
        Me.btnProrratearFob.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnProrratearFob.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnProrratearFob.UseVisualStyleBackColor = true
        '
        'btnSelectNoneFob
        '
        Me.btnSelectNoneFob.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnSelectNoneFob.FlatAppearance.BorderSize = 0
        Me.btnSelectNoneFob.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelectNoneFob.ForeColor = System.Drawing.Color.Black
        Me.btnSelectNoneFob.IconChar = FontAwesome.Sharp.IconChar.Square
        Me.btnSelectNoneFob.IconColor = System.Drawing.Color.Black
        Me.btnSelectNoneFob.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnSelectNoneFob.IconSize = 28
        Me.btnSelectNoneFob.Location = New System.Drawing.Point(685, 6)
        Me.btnSelectNoneFob.Name = "btnSelectNoneFob"
        Me.btnSelectNoneFob.Size = New System.Drawing.Size(34, 34)
        Me.btnSelectNoneFob.TabIndex = 40
        Me.btnSelectNoneFob.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSelectNoneFob.UseVisualStyleBackColor = true
        '
        'btnSelectAllFOB
        '
        Me.btnSelectAllFOB.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnSelectAllFOB.FlatAppearance.BorderSize = 0
        Me.btnSelectAllFOB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelectAllFOB.ForeColor = System.Drawing.Color.Black
        Me.btnSelectAllFOB.IconChar = FontAwesome.Sharp.IconChar.CheckSquare
        Me.btnSelectAllFOB.IconColor = System.Drawing.Color.Black
        Me.btnSelectAllFOB.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnSelectAllFOB.IconSize = 28
        Me.btnSelectAllFOB.Location = New System.Drawing.Point(645, 6)
        Me.btnSelectAllFOB.Name = "btnSelectAllFOB"
        Me.btnSelectAllFOB.Size = New System.Drawing.Size(34, 34)
        Me.btnSelectAllFOB.TabIndex = 39
        Me.btnSelectAllFOB.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSelectAllFOB.UseVisualStyleBackColor = true
        '
        'lblFobDed
        '
        Me.lblFobDed.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblFobDed.AutoSize = true
        Me.lblFobDed.ForeColor = System.Drawing.Color.Black
        Me.lblFobDed.Location = New System.Drawing.Point(8, 85)
        Me.lblFobDed.Name = "lblFobDed"
        Me.lblFobDed.Size = New System.Drawing.Size(133, 13)
        Me.lblFobDed.TabIndex = 34
        Me.lblFobDed.Text = "Cargos Deducibles (DED):"
        '
        'txtMontoFobDed
        '
        Me.txtMontoFobDed.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtMontoFobDed, true)
        Me.TextboxValidator1.SetDataType(Me.txtMontoFobDed, DataTypeConstants.[Decimal])
        Me.TextboxValidator1.SetDisplayName(Me.txtMontoFobDed, "Monto Fob")
        Me.txtMontoFobDed.ForeColor = System.Drawing.Color.Black
        Me.txtMontoFobDed.Location = New System.Drawing.Point(165, 82)
        Me.TextboxValidator1.SetMaxValue(Me.txtMontoFobDed, "")
        Me.TextboxValidator1.SetMinValue(Me.txtMontoFobDed, "")
        Me.txtMontoFobDed.Name = "txtMontoFobDed"
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtMontoFobDed, "Solo numeros")
        Me.TextboxValidator1.SetRegularExpression(Me.txtMontoFobDed, "^[0-9]*\.?[0-9]*$")
        Me.TextboxValidator1.SetRequired(Me.txtMontoFobDed, false)
        Me.txtMontoFobDed.Size = New System.Drawing.Size(99, 20)
        Me.txtMontoFobDed.TabIndex = 35
        Me.txtMontoFobDed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblFobAju
        '
        Me.lblFobAju.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblFobAju.AutoSize = true
        Me.lblFobAju.ForeColor = System.Drawing.Color.Black
        Me.lblFobAju.Location = New System.Drawing.Point(137, 34)
        Me.lblFobAju.Name = "lblFobAju"
        Me.lblFobAju.Size = New System.Drawing.Size(13, 13)
        Me.lblFobAju.TabIndex = 31
        Me.lblFobAju.Text = "0"
        '
        'lblFOBAjustetxt
        '
        Me.lblFOBAjustetxt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblFOBAjustetxt.AutoSize = true
        Me.lblFOBAjustetxt.ForeColor = System.Drawing.Color.Black
        Me.lblFOBAjustetxt.Location = New System.Drawing.Point(8, 34)
        Me.lblFOBAjustetxt.Name = "lblFOBAjustetxt"
        Me.lblFOBAjustetxt.Size = New System.Drawing.Size(83, 13)
        Me.lblFOBAjustetxt.TabIndex = 30
        Me.lblFOBAjustetxt.Text = "FOB Ajustado FP:"
        '
        'lblDivisa
        '
        Me.lblDivisa.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblDivisa.AutoSize = true
        Me.lblDivisa.ForeColor = System.Drawing.Color.Black
        Me.lblDivisa.Location = New System.Drawing.Point(99, 13)
        Me.lblDivisa.Name = "lblDivisa"
        Me.lblDivisa.Size = New System.Drawing.Size(29, 13)
        Me.lblDivisa.TabIndex = 28
        Me.lblDivisa.Text = "Divisa"
        '
        'lblMDDTFOB
        '
        Me.lblMDDTFOB.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblMDDTFOB.AutoSize = true
        Me.lblMDDTFOB.ForeColor = System.Drawing.Color.Black
        Me.lblMDDTFOB.Location = New System.Drawing.Point(137, 13)
        Me.lblMDDTFOB.Name = "lblMDDTFOB"
        Me.lblMDDTFOB.Size = New System.Drawing.Size(13, 13)
        Me.lblMDDTFOB.TabIndex = 29
        Me.lblMDDTFOB.Text = "0"
        '
        'lblFobCar
        '
        Me.lblFobCar.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblFobCar.AutoSize = true
        Me.lblFobCar.ForeColor = System.Drawing.Color.Black
        Me.lblFobCar.Location = New System.Drawing.Point(8, 13)
        Me.lblFobCar.Name = "lblFobCar"
        Me.lblFobCar.Size = New System.Drawing.Size(73, 13)
        Me.lblFobCar.TabIndex = 27
        Me.lblFobCar.Text = "FOB Según DC:"
        '
        'lvFob
        '
        Me.lvFob.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lvFob.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader11})
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.lvFob, true)
        Me.RequiredValidator1.SetDisplayName(Me.lvFob, "")
        Me.lvFob.HideSelection = false
        Me.lvFob.Location = New System.Drawing.Point(6, 108)
        Me.lvFob.Name = "lvFob"
        Me.RequiredValidator1.SetRequired(Me.lvFob, false)
        Me.lvFob.Size = New System.Drawing.Size(483, 385)
        Me.lvFob.TabIndex = 37
        Me.lvFob.UseCompatibleStateImageBehavior = false
        Me.lvFob.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Item"
        Me.ColumnHeader8.Width = 94
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Monto FOB"
        Me.ColumnHeader9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader9.Width = 128
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Valor Prorrateo"
        Me.ColumnHeader11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader11.Width = 128
        '
        'lblFobInc
        '
        Me.lblFobInc.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblFobInc.AutoSize = true
        Me.lblFobInc.ForeColor = System.Drawing.Color.Black
        Me.lblFobInc.Location = New System.Drawing.Point(8, 59)
        Me.lblFobInc.Name = "lblFobInc"
        Me.lblFobInc.Size = New System.Drawing.Size(134, 13)
        Me.lblFobInc.TabIndex = 32
        Me.lblFobInc.Text = "Cargos Incrementables (INC):"
        '
        'txtMontoFobInc
        '
        Me.txtMontoFobInc.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtMontoFobInc.BackColor = System.Drawing.SystemColors.Window
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtMontoFobInc, true)
        Me.TextboxValidator1.SetDataType(Me.txtMontoFobInc, DataTypeConstants.[Decimal])
        Me.TextboxValidator1.SetDisplayName(Me.txtMontoFobInc, "Monto Fob")
        Me.txtMontoFobInc.ForeColor = System.Drawing.Color.Black
        Me.txtMontoFobInc.Location = New System.Drawing.Point(165, 56)
        Me.TextboxValidator1.SetMaxValue(Me.txtMontoFobInc, "")
        Me.TextboxValidator1.SetMinValue(Me.txtMontoFobInc, "")
        Me.txtMontoFobInc.Name = "txtMontoFobInc"
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtMontoFobInc, "Solo numeros")
        Me.TextboxValidator1.SetRegularExpression(Me.txtMontoFobInc, "^[0-9]*\.?[0-9]*$")
        Me.TextboxValidator1.SetRequired(Me.txtMontoFobInc, false)
        Me.txtMontoFobInc.Size = New System.Drawing.Size(99, 20)
        Me.txtMontoFobInc.TabIndex = 33
        Me.txtMontoFobInc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lvItemsFOB
        '
        Me.lvItemsFOB.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lvItemsFOB.CheckBoxes = true
        Me.lvItemsFOB.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader10, Me.ColumnHeader12})
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.lvItemsFOB, true)
        Me.RequiredValidator1.SetDisplayName(Me.lvItemsFOB, "")
        Me.lvItemsFOB.ForeColor = System.Drawing.Color.Black
        Me.lvItemsFOB.FullRowSelect = true
        Me.lvItemsFOB.HideSelection = false
        Me.lvItemsFOB.Location = New System.Drawing.Point(493, 46)
        Me.lvItemsFOB.Name = "lvItemsFOB"
        Me.RequiredValidator1.SetRequired(Me.lvItemsFOB, false)
        Me.lvItemsFOB.Size = New System.Drawing.Size(226, 493)
        Me.lvItemsFOB.TabIndex = 41
        Me.lvItemsFOB.UseCompatibleStateImageBehavior = false
        Me.lvItemsFOB.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Item"
        Me.ColumnHeader10.Width = 65
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Monto FOB"
        Me.ColumnHeader12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader12.Width = 107
        '
        'tpListView
        '
        Me.tpListView.BackColor = System.Drawing.Color.White
        Me.tpListView.Controls.Add(Me.btnExport)
        Me.tpListView.Controls.Add(Me.lblFilter)
        Me.tpListView.Controls.Add(Me.txtFilter)
        Me.tpListView.Controls.Add(Me.lvDetail)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.tpListView, true)
        Me.RequiredValidator1.SetDisplayName(Me.tpListView, "")
        Me.tpListView.Location = New System.Drawing.Point(4, 22)
        Me.tpListView.Name = "tpListView"
        Me.tpListView.Padding = New System.Windows.Forms.Padding(3)
        Me.RequiredValidator1.SetRequired(Me.tpListView, false)
        Me.tpListView.Size = New System.Drawing.Size(725, 547)
        Me.tpListView.TabIndex = 3
        Me.tpListView.Text = "Resumen"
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
        Me.btnExport.Size = New System.Drawing.Size(49, 36)
        Me.btnExport.TabIndex = 42
        Me.btnExport.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnExport.UseVisualStyleBackColor = true
        '
        'lblFilter
        '
        Me.lblFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.lblFilter.AutoSize = true
        Me.lblFilter.ForeColor = System.Drawing.Color.Black
        Me.lblFilter.Location = New System.Drawing.Point(546, 15)
        Me.lblFilter.Name = "lblFilter"
        Me.lblFilter.Size = New System.Drawing.Size(35, 13)
        Me.lblFilter.TabIndex = 43
        Me.lblFilter.Text = "Filtrar:"
        '
        'txtFilter
        '
        Me.txtFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.txtFilter.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtFilter, true)
        Me.TextboxValidator1.SetDataType(Me.txtFilter, DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtFilter, "")
        Me.txtFilter.ForeColor = System.Drawing.Color.Black
        Me.txtFilter.Location = New System.Drawing.Point(597, 13)
        Me.txtFilter.MaxLength = 30
        Me.TextboxValidator1.SetMaxValue(Me.txtFilter, "")
        Me.TextboxValidator1.SetMinValue(Me.txtFilter, "")
        Me.txtFilter.Name = "txtFilter"
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtFilter, "")
        Me.TextboxValidator1.SetRegularExpression(Me.txtFilter, "")
        Me.TextboxValidator1.SetRequired(Me.txtFilter, false)
        Me.txtFilter.Size = New System.Drawing.Size(123, 20)
        Me.txtFilter.TabIndex = 44
        '
        'lvDetail
        '
        Me.lvDetail.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.lvDetail.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader13, Me.ColumnHeader31, Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader16, Me.ColumnHeader17, Me.ColumnHeader18, Me.ColumnHeader19, Me.ColumnHeader20, Me.ColumnHeader21, Me.ColumnHeader22, Me.ColumnHeader23, Me.ColumnHeader24, Me.ColumnHeader25, Me.ColumnHeader26, Me.ColumnHeader27, Me.ColumnHeader28, Me.ColumnHeader32, Me.ColumnHeader29, Me.ColumnHeader30})
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.lvDetail, true)
        Me.RequiredValidator1.SetDisplayName(Me.lvDetail, "")
        Me.lvDetail.FullRowSelect = true
        Me.lvDetail.HideSelection = false
        Me.lvDetail.Location = New System.Drawing.Point(3, 43)
        Me.lvDetail.MultiSelect = false
        Me.lvDetail.Name = "lvDetail"
        Me.RequiredValidator1.SetRequired(Me.lvDetail, false)
        Me.lvDetail.Size = New System.Drawing.Size(722, 507)
        Me.lvDetail.TabIndex = 45
        Me.lvDetail.UseCompatibleStateImageBehavior = false
        Me.lvDetail.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "Item"
        Me.ColumnHeader13.Width = 55
        '
        'ColumnHeader31
        '
        Me.ColumnHeader31.Text = "Sufijo"
        Me.ColumnHeader31.Width = 52
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "Nandina"
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "CIF"
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "Cif Ajustado *C/INC+DED"
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "CIF Aduana"
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "Tipo Gasto"
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = "Porcentaje"
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Text = "Base"
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = "ADV"
        '
        'ColumnHeader22
        '
        Me.ColumnHeader22.Text = "IGV"
        '
        'ColumnHeader23
        '
        Me.ColumnHeader23.Text = "Monto FOB"
        '
        'ColumnHeader24
        '
        Me.ColumnHeader24.Text = "FOB Fabrica"
        '
        'ColumnHeader25
        '
        Me.ColumnHeader25.Text = "FOB Aduana"
        '
        'ColumnHeader26
        '
        Me.ColumnHeader26.Text = "Flete"
        '
        'ColumnHeader27
        '
        Me.ColumnHeader27.Text = "Seguro"
        '
        'ColumnHeader28
        '
        Me.ColumnHeader28.Text = "K. Neto"
        '
        'ColumnHeader32
        '
        Me.ColumnHeader32.Text = "K. Neto Item"
        '
        'ColumnHeader29
        '
        Me.ColumnHeader29.Text = "Factura Comercial"
        '
        'ColumnHeader30
        '
        Me.ColumnHeader30.Text = "Fecha Factura"
        '
        'tpBorrarSubitems
        '
        Me.tpBorrarSubitems.BackColor = System.Drawing.Color.White
        Me.tpBorrarSubitems.Controls.Add(Me.lvDeleteItems)
        Me.tpBorrarSubitems.Controls.Add(Me.GroupBox1)
        Me.tpBorrarSubitems.Controls.Add(Me.btnDeleteItems)
        Me.tpBorrarSubitems.Controls.Add(Me.btnDeleteSubItemsActualizar)
        Me.tpBorrarSubitems.Controls.Add(Me.btnDeleteSubItemsUnSelectAll)
        Me.tpBorrarSubitems.Controls.Add(Me.btnDeleteSubItemsSelectAll)
        Me.tpBorrarSubitems.Controls.Add(Me.lvDeleteSubitems)
        Me.tpBorrarSubitems.Controls.Add(Me.lblDeleteSubitems)
        Me.tpBorrarSubitems.Controls.Add(Me.cboDeleteSubitemsItems)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.tpBorrarSubitems, true)
        Me.RequiredValidator1.SetDisplayName(Me.tpBorrarSubitems, "")
        Me.tpBorrarSubitems.Location = New System.Drawing.Point(4, 22)
        Me.tpBorrarSubitems.Name = "tpBorrarSubitems"
        Me.RequiredValidator1.SetRequired(Me.tpBorrarSubitems, false)
        Me.tpBorrarSubitems.Size = New System.Drawing.Size(725, 547)
        Me.tpBorrarSubitems.TabIndex = 4
        Me.tpBorrarSubitems.Text = "Borrar SubItems"
        '
        'lvDeleteItems
        '
        Me.lvDeleteItems.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lvDeleteItems.CheckBoxes = true
        Me.lvDeleteItems.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader34, Me.ColumnHeader35, Me.ColumnHeader36, Me.ColumnHeader37})
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.lvDeleteItems, true)
        Me.RequiredValidator1.SetDisplayName(Me.lvDeleteItems, "")
        Me.lvDeleteItems.FullRowSelect = true
        Me.lvDeleteItems.HideSelection = false
        Me.lvDeleteItems.Location = New System.Drawing.Point(339, 46)
        Me.lvDeleteItems.Name = "lvDeleteItems"
        Me.RequiredValidator1.SetRequired(Me.lvDeleteItems, false)
        Me.lvDeleteItems.Size = New System.Drawing.Size(378, 493)
        Me.lvDeleteItems.TabIndex = 48
        Me.lvDeleteItems.UseCompatibleStateImageBehavior = false
        Me.lvDeleteItems.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader34
        '
        Me.ColumnHeader34.Text = "Item"
        Me.ColumnHeader34.Width = 54
        '
        'ColumnHeader35
        '
        Me.ColumnHeader35.Text = "Descripción"
        Me.ColumnHeader35.Width = 108
        '
        'ColumnHeader36
        '
        Me.ColumnHeader36.Text = "Nro Subitems"
        Me.ColumnHeader36.Width = 82
        '
        'ColumnHeader37
        '
        Me.ColumnHeader37.Text = "Peso"
        Me.ColumnHeader37.Width = 103
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.GroupBox1.Controls.Add(Me.rbDeleteSubItems)
        Me.GroupBox1.Controls.Add(Me.rbDeleteItems)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.GroupBox1, true)
        Me.RequiredValidator1.SetDisplayName(Me.GroupBox1, "")
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.GroupBox1.Location = New System.Drawing.Point(18, 46)
        Me.GroupBox1.Name = "GroupBox1"
        Me.RequiredValidator1.SetRequired(Me.GroupBox1, false)
        Me.GroupBox1.Size = New System.Drawing.Size(186, 85)
        Me.GroupBox1.TabIndex = 47
        Me.GroupBox1.TabStop = false
        Me.GroupBox1.Text = "SELECCIONAR"
        '
        'rbDeleteSubItems
        '
        Me.rbDeleteSubItems.AutoSize = true
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.rbDeleteSubItems, true)
        Me.RequiredValidator1.SetDisplayName(Me.rbDeleteSubItems, "")
        Me.rbDeleteSubItems.Location = New System.Drawing.Point(39, 50)
        Me.rbDeleteSubItems.Name = "rbDeleteSubItems"
        Me.RequiredValidator1.SetRequired(Me.rbDeleteSubItems, false)
        Me.rbDeleteSubItems.Size = New System.Drawing.Size(114, 19)
        Me.rbDeleteSubItems.TabIndex = 12
        Me.rbDeleteSubItems.Text = "Eliminar SubItems"
        Me.rbDeleteSubItems.UseVisualStyleBackColor = true
        '
        'rbDeleteItems
        '
        Me.rbDeleteItems.AutoSize = true
        Me.rbDeleteItems.Checked = true
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.rbDeleteItems, true)
        Me.RequiredValidator1.SetDisplayName(Me.rbDeleteItems, "")
        Me.rbDeleteItems.Location = New System.Drawing.Point(39, 23)
        Me.rbDeleteItems.Name = "rbDeleteItems"
        Me.RequiredValidator1.SetRequired(Me.rbDeleteItems, false)
        Me.rbDeleteItems.Size = New System.Drawing.Size(94, 19)
        Me.rbDeleteItems.TabIndex = 11
        Me.rbDeleteItems.TabStop = true
        Me.rbDeleteItems.Text = "Eliminar Items"
        Me.rbDeleteItems.UseVisualStyleBackColor = true
        '
        'btnDeleteItems
        '
        Me.btnDeleteItems.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnDeleteItems.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteItems.ForeColor = System.Drawing.Color.Black
        Me.btnDeleteItems.IconChar = FontAwesome.Sharp.IconChar.TrashAlt
        Me.btnDeleteItems.IconColor = System.Drawing.Color.Black
        Me.btnDeleteItems.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnDeleteItems.IconSize = 28
        Me.btnDeleteItems.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDeleteItems.Location = New System.Drawing.Point(18, 185)
        Me.btnDeleteItems.Name = "btnDeleteItems"
        Me.btnDeleteItems.Size = New System.Drawing.Size(123, 40)
        Me.btnDeleteItems.TabIndex = 46
        Me.btnDeleteItems.Text = "Eliminar Items"
        Me.btnDeleteItems.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDeleteItems.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDeleteItems.UseVisualStyleBackColor = true
        '
        'btnDeleteSubItemsActualizar
        '
        Me.btnDeleteSubItemsActualizar.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnDeleteSubItemsActualizar.AutoSize = true
        Me.btnDeleteSubItemsActualizar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteSubItemsActualizar.ForeColor = System.Drawing.Color.Black
        Me.btnDeleteSubItemsActualizar.IconChar = FontAwesome.Sharp.IconChar.TrashAlt
        Me.btnDeleteSubItemsActualizar.IconColor = System.Drawing.Color.Black
        Me.btnDeleteSubItemsActualizar.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnDeleteSubItemsActualizar.IconSize = 28
        Me.btnDeleteSubItemsActualizar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDeleteSubItemsActualizar.Location = New System.Drawing.Point(18, 185)
        Me.btnDeleteSubItemsActualizar.Name = "btnDeleteSubItemsActualizar"
        Me.btnDeleteSubItemsActualizar.Size = New System.Drawing.Size(123, 40)
        Me.btnDeleteSubItemsActualizar.TabIndex = 42
        Me.btnDeleteSubItemsActualizar.Text = "Actualizar"
        Me.btnDeleteSubItemsActualizar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDeleteSubItemsActualizar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDeleteSubItemsActualizar.UseVisualStyleBackColor = true
        Me.btnDeleteSubItemsActualizar.Visible = false
        '
        'btnDeleteSubItemsUnSelectAll
        '
        Me.btnDeleteSubItemsUnSelectAll.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnDeleteSubItemsUnSelectAll.FlatAppearance.BorderSize = 0
        Me.btnDeleteSubItemsUnSelectAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteSubItemsUnSelectAll.ForeColor = System.Drawing.Color.Black
        Me.btnDeleteSubItemsUnSelectAll.IconChar = FontAwesome.Sharp.IconChar.Square
        Me.btnDeleteSubItemsUnSelectAll.IconColor = System.Drawing.Color.Black
        Me.btnDeleteSubItemsUnSelectAll.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnDeleteSubItemsUnSelectAll.IconSize = 28
        Me.btnDeleteSubItemsUnSelectAll.Location = New System.Drawing.Point(683, 6)
        Me.btnDeleteSubItemsUnSelectAll.Name = "btnDeleteSubItemsUnSelectAll"
        Me.btnDeleteSubItemsUnSelectAll.Size = New System.Drawing.Size(34, 34)
        Me.btnDeleteSubItemsUnSelectAll.TabIndex = 44
        Me.btnDeleteSubItemsUnSelectAll.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDeleteSubItemsUnSelectAll.UseVisualStyleBackColor = true
        '
        'btnDeleteSubItemsSelectAll
        '
        Me.btnDeleteSubItemsSelectAll.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnDeleteSubItemsSelectAll.FlatAppearance.BorderSize = 0
        Me.btnDeleteSubItemsSelectAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteSubItemsSelectAll.ForeColor = System.Drawing.Color.Black
        Me.btnDeleteSubItemsSelectAll.IconChar = FontAwesome.Sharp.IconChar.CheckSquare
        Me.btnDeleteSubItemsSelectAll.IconColor = System.Drawing.Color.Black
        Me.btnDeleteSubItemsSelectAll.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnDeleteSubItemsSelectAll.IconSize = 28
        Me.btnDeleteSubItemsSelectAll.Location = New System.Drawing.Point(643, 6)
        Me.btnDeleteSubItemsSelectAll.Name = "btnDeleteSubItemsSelectAll"
        Me.btnDeleteSubItemsSelectAll.Size = New System.Drawing.Size(34, 34)
        Me.btnDeleteSubItemsSelectAll.TabIndex = 43
        Me.btnDeleteSubItemsSelectAll.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDeleteSubItemsSelectAll.UseVisualStyleBackColor = true
        '
        'lvDeleteSubitems
        '
        Me.lvDeleteSubitems.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lvDeleteSubitems.CheckBoxes = true
        Me.lvDeleteSubitems.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader33, Me.ColumnHeader38})
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.lvDeleteSubitems, true)
        Me.RequiredValidator1.SetDisplayName(Me.lvDeleteSubitems, "")
        Me.lvDeleteSubitems.ForeColor = System.Drawing.Color.Black
        Me.lvDeleteSubitems.FullRowSelect = true
        Me.lvDeleteSubitems.HideSelection = false
        Me.lvDeleteSubitems.Location = New System.Drawing.Point(491, 46)
        Me.lvDeleteSubitems.Name = "lvDeleteSubitems"
        Me.RequiredValidator1.SetRequired(Me.lvDeleteSubitems, false)
        Me.lvDeleteSubitems.Size = New System.Drawing.Size(226, 493)
        Me.lvDeleteSubitems.TabIndex = 45
        Me.lvDeleteSubitems.UseCompatibleStateImageBehavior = false
        Me.lvDeleteSubitems.View = System.Windows.Forms.View.Details
        Me.lvDeleteSubitems.Visible = false
        '
        'ColumnHeader33
        '
        Me.ColumnHeader33.Text = "Sub Item"
        Me.ColumnHeader33.Width = 80
        '
        'ColumnHeader38
        '
        Me.ColumnHeader38.Text = "Peso"
        Me.ColumnHeader38.Width = 118
        '
        'lblDeleteSubitems
        '
        Me.lblDeleteSubitems.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblDeleteSubitems.AutoSize = true
        Me.lblDeleteSubitems.Location = New System.Drawing.Point(15, 141)
        Me.lblDeleteSubitems.Name = "lblDeleteSubitems"
        Me.lblDeleteSubitems.Size = New System.Drawing.Size(27, 13)
        Me.lblDeleteSubitems.TabIndex = 3
        Me.lblDeleteSubitems.Text = "Item"
        Me.lblDeleteSubitems.Visible = false
        '
        'cboDeleteSubitemsItems
        '
        Me.cboDeleteSubitemsItems.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cboDeleteSubitemsItems.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboDeleteSubitemsItems.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.cboDeleteSubitemsItems, true)
        Me.RequiredValidator1.SetDisplayName(Me.cboDeleteSubitemsItems, "Numero Item")
        Me.cboDeleteSubitemsItems.Enabled = false
        Me.cboDeleteSubitemsItems.FormattingEnabled = true
        Me.cboDeleteSubitemsItems.Location = New System.Drawing.Point(18, 158)
        Me.cboDeleteSubitemsItems.Name = "cboDeleteSubitemsItems"
        Me.RequiredValidator1.SetRequired(Me.cboDeleteSubitemsItems, false)
        Me.cboDeleteSubitemsItems.Size = New System.Drawing.Size(302, 21)
        Me.cboDeleteSubitemsItems.TabIndex = 4
        Me.cboDeleteSubitemsItems.Visible = false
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
        'IndividualLoad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96!, 96!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(733, 573)
        Me.Controls.Add(Me.TabControl1)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me, true)
        Me.RequiredValidator1.SetDisplayName(Me, "")
        Me.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.MaximizeBox = false
        Me.Name = "IndividualLoad"
        Me.RequiredValidator1.SetRequired(Me, false)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Grupos"
        Me.TabControl1.ResumeLayout(false)
        Me.tpSufijos.ResumeLayout(false)
        Me.tpSufijos.PerformLayout
        Me.tpPeso.ResumeLayout(false)
        Me.tpPeso.PerformLayout
        Me.tpMontoFob.ResumeLayout(false)
        Me.tpMontoFob.PerformLayout
        Me.tpListView.ResumeLayout(false)
        Me.tpListView.PerformLayout
        Me.tpBorrarSubitems.ResumeLayout(false)
        Me.tpBorrarSubitems.PerformLayout
        Me.GroupBox1.ResumeLayout(false)
        Me.GroupBox1.PerformLayout
        Me.ResumeLayout(false)

End Sub
End Class
