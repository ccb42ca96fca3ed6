<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FastCharge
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
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FastCharge))
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblExample = New System.Windows.Forms.Label()
        Me.btnSelect = New FontAwesome.Sharp.IconButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbSimi = New System.Windows.Forms.RadioButton()
        Me.rbEliminar = New System.Windows.Forms.RadioButton()
        Me.rbActualizar = New System.Windows.Forms.RadioButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnModificar = New FontAwesome.Sharp.IconButton()
        Me.btnSelectNone = New FontAwesome.Sharp.IconButton()
        Me.btnSelectAll = New FontAwesome.Sharp.IconButton()
        Me.lvItems = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tpInfoCom = New System.Windows.Forms.TabPage()
        Me.btnInformacionEliminar = New FontAwesome.Sharp.IconButton()
        Me.btnInformacionInsertar = New FontAwesome.Sharp.IconButton()
        Me.dtpValorZCP = New System.Windows.Forms.DateTimePicker()
        Me.lvInfoCom = New System.Windows.Forms.ListView()
        Me.ColumnHeader16 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader17 = New System.Windows.Forms.ColumnHeader()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cboCodigoZCP = New System.Windows.Forms.ComboBox()
        Me.tpVentajas = New System.Windows.Forms.TabPage()
        Me.btnVentajasEliminar = New FontAwesome.Sharp.IconButton()
        Me.btnVentajasInsertar = New FontAwesome.Sharp.IconButton()
        Me.lvVentajas = New System.Windows.Forms.ListView()
        Me.ColumnHeader18 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader19 = New System.Windows.Forms.ColumnHeader()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cboCodigoVentaja = New System.Windows.Forms.ComboBox()
        Me.tpDocumentos = New System.Windows.Forms.TabPage()
        Me.cboDocumento = New System.Windows.Forms.ComboBox()
        Me.btnBorrarDocumento = New FontAwesome.Sharp.IconButton()
        Me.btnInsertarDocumento = New FontAwesome.Sharp.IconButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cboPresencia = New System.Windows.Forms.ComboBox()
        Me.lvDocumento = New System.Windows.Forms.ListView()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tpSufijos = New System.Windows.Forms.TabPage()
        Me.cboOpciones = New System.Windows.Forms.ComboBox()
        Me.btnBorrarSufijo = New FontAwesome.Sharp.IconButton()
        Me.btnInsertarSufijo = New FontAwesome.Sharp.IconButton()
        Me.dtpSufijo = New System.Windows.Forms.DateTimePicker()
        Me.lvSufijos = New System.Windows.Forms.ListView()
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cboCodigoSufijo = New System.Windows.Forms.ComboBox()
        Me.tpOtros = New System.Windows.Forms.TabPage()
        Me.lblDest = New System.Windows.Forms.Label()
        Me.cboDestino = New System.Windows.Forms.ComboBox()
        Me.lblOrigen = New System.Windows.Forms.Label()
        Me.cboOrigen = New System.Windows.Forms.ComboBox()
        Me.lblLst = New System.Windows.Forms.Label()
        Me.cboLista = New System.Windows.Forms.ComboBox()
        Me.txtValorZCP = New System.Windows.Forms.TextBox()
        Me.txtDocumento = New System.Windows.Forms.TextBox()
        Me.txtValorSufijo = New System.Windows.Forms.TextBox()
        Me.txtItems = New System.Windows.Forms.TextBox()
        Me.ValidationManager1 = New WelbeTo.ValidationManager(Me.components)
        Me.RequiredValidator1 = New WelbeTo.RequiredValidator(Me.components)
        Me.TextboxValidator1 = New WelbeTo.TextboxValidator(Me.components)
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tpInfoCom.SuspendLayout()
        Me.tpVentajas.SuspendLayout()
        Me.tpDocumentos.SuspendLayout()
        Me.tpSufijos.SuspendLayout()
        Me.tpOtros.SuspendLayout()
        Me.SuspendLayout()
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = ""
        Me.ColumnHeader5.Width = 219
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(521, 62)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(132, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = ""
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(521, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = ""
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblExample)
        Me.Panel1.Controls.Add(Me.btnSelect)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.txtItems)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.Panel1, True)
        Me.RequiredValidator1.SetDisplayName(Me.Panel1, "")
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.RequiredValidator1.SetRequired(Me.Panel1, False)
        Me.Panel1.Size = New System.Drawing.Size(733, 102)
        Me.Panel1.TabIndex = 17
        '
        'lblExample
        '
        Me.lblExample.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblExample.AutoSize = True
        Me.lblExample.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExample.Location = New System.Drawing.Point(521, 77)
        Me.lblExample.Name = "lblExample"
        Me.lblExample.Size = New System.Drawing.Size(86, 13)
        Me.lblExample.TabIndex = 39
        Me.lblExample.Text = ""
        '
        'btnSelect
        '
        Me.btnSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelect.ForeColor = System.Drawing.Color.Black
        Me.btnSelect.IconChar = FontAwesome.Sharp.IconChar.ClipboardCheck
        Me.btnSelect.IconColor = System.Drawing.Color.Black
        Me.btnSelect.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnSelect.IconSize = 28
        Me.btnSelect.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSelect.Location = New System.Drawing.Point(410, 39)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(108, 36)
        Me.btnSelect.TabIndex = 38
        Me.btnSelect.Text = ""
        Me.btnSelect.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSelect.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSelect.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbSimi)
        Me.GroupBox1.Controls.Add(Me.rbEliminar)
        Me.GroupBox1.Controls.Add(Me.rbActualizar)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.GroupBox1, True)
        Me.RequiredValidator1.SetDisplayName(Me.GroupBox1, "")
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox1.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.RequiredValidator1.SetRequired(Me.GroupBox1, False)
        Me.GroupBox1.Size = New System.Drawing.Size(194, 93)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = ""
        '
        'rbSimi
        '
        Me.rbSimi.AutoSize = True
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.rbSimi, True)
        Me.RequiredValidator1.SetDisplayName(Me.rbSimi, "")
        Me.rbSimi.Location = New System.Drawing.Point(3, 67)
        Me.rbSimi.Name = "rbSimi"
        Me.RequiredValidator1.SetRequired(Me.rbSimi, False)
        Me.rbSimi.Size = New System.Drawing.Size(163, 19)
        Me.rbSimi.TabIndex = 13
        Me.rbSimi.Text = ""
        Me.rbSimi.UseVisualStyleBackColor = True
        '
        'rbEliminar
        '
        Me.rbEliminar.AutoSize = True
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.rbEliminar, True)
        Me.RequiredValidator1.SetDisplayName(Me.rbEliminar, "")
        Me.rbEliminar.Location = New System.Drawing.Point(3, 42)
        Me.rbEliminar.Name = "rbEliminar"
        Me.RequiredValidator1.SetRequired(Me.rbEliminar, False)
        Me.rbEliminar.Size = New System.Drawing.Size(69, 19)
        Me.rbEliminar.TabIndex = 12
        Me.rbEliminar.Text = ""
        Me.rbEliminar.UseVisualStyleBackColor = True
        '
        'rbActualizar
        '
        Me.rbActualizar.AutoSize = True
        Me.rbActualizar.Checked = True
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.rbActualizar, True)
        Me.RequiredValidator1.SetDisplayName(Me.rbActualizar, "")
        Me.rbActualizar.Location = New System.Drawing.Point(3, 19)
        Me.rbActualizar.Name = "rbActualizar"
        Me.RequiredValidator1.SetRequired(Me.rbActualizar, False)
        Me.rbActualizar.Size = New System.Drawing.Size(126, 19)
        Me.rbActualizar.TabIndex = 11
        Me.rbActualizar.TabStop = True
        Me.rbActualizar.Text = ""
        Me.rbActualizar.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.btnModificar)
        Me.Panel2.Controls.Add(Me.btnSelectNone)
        Me.Panel2.Controls.Add(Me.btnSelectAll)
        Me.Panel2.Controls.Add(Me.lvItems)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.Panel2, True)
        Me.RequiredValidator1.SetDisplayName(Me.Panel2, "")
        Me.Panel2.Location = New System.Drawing.Point(457, 102)
        Me.Panel2.Name = "Panel2"
        Me.RequiredValidator1.SetRequired(Me.Panel2, False)
        Me.Panel2.Size = New System.Drawing.Size(276, 471)
        Me.Panel2.TabIndex = 18
        '
        'btnModificar
        '
        Me.btnModificar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnModificar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnModificar.ForeColor = System.Drawing.Color.Black
        Me.btnModificar.IconChar = FontAwesome.Sharp.IconChar.Check
        Me.btnModificar.IconColor = System.Drawing.Color.Black
        Me.btnModificar.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnModificar.IconSize = 28
        Me.btnModificar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnModificar.Location = New System.Drawing.Point(185, 419)
        Me.btnModificar.Name = "btnModificar"
        Me.btnModificar.Size = New System.Drawing.Size(84, 40)
        Me.btnModificar.TabIndex = 37
        Me.btnModificar.Text = ""
        Me.btnModificar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnModificar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnModificar.UseVisualStyleBackColor = True
        '
        'btnSelectNone
        '
        Me.btnSelectNone.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelectNone.FlatAppearance.BorderSize = 0
        Me.btnSelectNone.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelectNone.ForeColor = System.Drawing.Color.Black
        Me.btnSelectNone.IconChar = FontAwesome.Sharp.IconChar.Square
        Me.btnSelectNone.IconColor = System.Drawing.Color.Black
        Me.btnSelectNone.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnSelectNone.IconSize = 28
        Me.btnSelectNone.Location = New System.Drawing.Point(231, 8)
        Me.btnSelectNone.Name = "btnSelectNone"
        Me.btnSelectNone.Size = New System.Drawing.Size(34, 34)
        Me.btnSelectNone.TabIndex = 40
        Me.btnSelectNone.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSelectNone.UseVisualStyleBackColor = True
        '
        'btnSelectAll
        '
        Me.btnSelectAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelectAll.FlatAppearance.BorderSize = 0
        Me.btnSelectAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelectAll.ForeColor = System.Drawing.Color.Black
        Me.btnSelectAll.IconChar = FontAwesome.Sharp.IconChar.CheckSquare
        Me.btnSelectAll.IconColor = System.Drawing.Color.Black
        Me.btnSelectAll.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnSelectAll.IconSize = 28
        Me.btnSelectAll.Location = New System.Drawing.Point(199, 8)
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.Size = New System.Drawing.Size(34, 34)
        Me.btnSelectAll.TabIndex = 39
        Me.btnSelectAll.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSelectAll.UseVisualStyleBackColor = True
        '
        'lvItems
        '
        Me.lvItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvItems.CheckBoxes = True
        Me.lvItems.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader6, Me.ColumnHeader7})
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.lvItems, True)
        Me.RequiredValidator1.SetDisplayName(Me.lvItems, "")
        Me.lvItems.FullRowSelect = True
        Me.lvItems.HideSelection = False
        Me.lvItems.Location = New System.Drawing.Point(3, 50)
        Me.lvItems.Name = "lvItems"
        Me.RequiredValidator1.SetRequired(Me.lvItems, False)
        Me.lvItems.Size = New System.Drawing.Size(266, 355)
        Me.lvItems.TabIndex = 13
        Me.lvItems.UseCompatibleStateImageBehavior = False
        Me.lvItems.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = ""
        Me.ColumnHeader1.Width = 54
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = ""
        Me.ColumnHeader6.Width = 108
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = ""
        Me.ColumnHeader7.Width = 82
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.Controls.Add(Me.TabControl1)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.Panel3, True)
        Me.RequiredValidator1.SetDisplayName(Me.Panel3, "")
        Me.Panel3.Location = New System.Drawing.Point(0, 102)
        Me.Panel3.Name = "Panel3"
        Me.RequiredValidator1.SetRequired(Me.Panel3, False)
        Me.Panel3.Size = New System.Drawing.Size(451, 471)
        Me.Panel3.TabIndex = 19
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tpInfoCom)
        Me.TabControl1.Controls.Add(Me.tpVentajas)
        Me.TabControl1.Controls.Add(Me.tpDocumentos)
        Me.TabControl1.Controls.Add(Me.tpSufijos)
        Me.TabControl1.Controls.Add(Me.tpOtros)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(451, 471)
        Me.TabControl1.TabIndex = 17
        '
        'tpInfoCom
        '
        Me.tpInfoCom.BackColor = System.Drawing.Color.White
        Me.tpInfoCom.Controls.Add(Me.btnInformacionEliminar)
        Me.tpInfoCom.Controls.Add(Me.btnInformacionInsertar)
        Me.tpInfoCom.Controls.Add(Me.dtpValorZCP)
        Me.tpInfoCom.Controls.Add(Me.lvInfoCom)
        Me.tpInfoCom.Controls.Add(Me.Label6)
        Me.tpInfoCom.Controls.Add(Me.Label7)
        Me.tpInfoCom.Controls.Add(Me.cboCodigoZCP)
        Me.tpInfoCom.Controls.Add(Me.txtValorZCP)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.tpInfoCom, True)
        Me.RequiredValidator1.SetDisplayName(Me.tpInfoCom, "")
        Me.tpInfoCom.Location = New System.Drawing.Point(4, 22)
        Me.tpInfoCom.Name = "tpInfoCom"
        Me.tpInfoCom.Padding = New System.Windows.Forms.Padding(3)
        Me.RequiredValidator1.SetRequired(Me.tpInfoCom, False)
        Me.tpInfoCom.Size = New System.Drawing.Size(443, 445)
        Me.tpInfoCom.TabIndex = 0
        Me.tpInfoCom.Text = ""
        '
        'btnInformacionEliminar
        '
        Me.btnInformacionEliminar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnInformacionEliminar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInformacionEliminar.ForeColor = System.Drawing.Color.Black
        Me.btnInformacionEliminar.IconChar = FontAwesome.Sharp.IconChar.MinusCircle
        Me.btnInformacionEliminar.IconColor = System.Drawing.Color.Black
        Me.btnInformacionEliminar.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnInformacionEliminar.IconSize = 28
        Me.btnInformacionEliminar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnInformacionEliminar.Location = New System.Drawing.Point(341, 389)
        Me.btnInformacionEliminar.Name = "btnInformacionEliminar"
        Me.btnInformacionEliminar.Size = New System.Drawing.Size(95, 36)
        Me.btnInformacionEliminar.TabIndex = 50
        Me.btnInformacionEliminar.Text = ""
        Me.btnInformacionEliminar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnInformacionEliminar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnInformacionEliminar.UseVisualStyleBackColor = True
        '
        'btnInformacionInsertar
        '
        Me.btnInformacionInsertar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnInformacionInsertar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInformacionInsertar.ForeColor = System.Drawing.Color.Black
        Me.btnInformacionInsertar.IconChar = FontAwesome.Sharp.IconChar.PlusCircle
        Me.btnInformacionInsertar.IconColor = System.Drawing.Color.Black
        Me.btnInformacionInsertar.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnInformacionInsertar.IconSize = 28
        Me.btnInformacionInsertar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnInformacionInsertar.Location = New System.Drawing.Point(240, 389)
        Me.btnInformacionInsertar.Name = "btnInformacionInsertar"
        Me.btnInformacionInsertar.Size = New System.Drawing.Size(95, 36)
        Me.btnInformacionInsertar.TabIndex = 49
        Me.btnInformacionInsertar.Text = ""
        Me.btnInformacionInsertar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnInformacionInsertar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnInformacionInsertar.UseVisualStyleBackColor = True
        '
        'dtpValorZCP
        '
        Me.dtpValorZCP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtpValorZCP.CustomFormat = ""
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.dtpValorZCP, True)
        Me.RequiredValidator1.SetDisplayName(Me.dtpValorZCP, "")
        Me.dtpValorZCP.DropDownAlign = System.Windows.Forms.LeftRightAlignment.Right
        Me.dtpValorZCP.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpValorZCP.Location = New System.Drawing.Point(302, 26)
        Me.dtpValorZCP.Name = "dtpValorZCP"
        Me.RequiredValidator1.SetRequired(Me.dtpValorZCP, False)
        Me.dtpValorZCP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dtpValorZCP.Size = New System.Drawing.Size(133, 20)
        Me.dtpValorZCP.TabIndex = 20
        Me.dtpValorZCP.Visible = False
        '
        'lvInfoCom
        '
        Me.lvInfoCom.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvInfoCom.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader16, Me.ColumnHeader17})
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.lvInfoCom, True)
        Me.RequiredValidator1.SetDisplayName(Me.lvInfoCom, "")
        Me.lvInfoCom.FullRowSelect = True
        Me.lvInfoCom.HideSelection = False
        Me.lvInfoCom.Location = New System.Drawing.Point(7, 51)
        Me.lvInfoCom.MultiSelect = False
        Me.lvInfoCom.Name = "lvInfoCom"
        Me.RequiredValidator1.SetRequired(Me.lvInfoCom, False)
        Me.lvInfoCom.Size = New System.Drawing.Size(430, 332)
        Me.lvInfoCom.TabIndex = 22
        Me.lvInfoCom.UseCompatibleStateImageBehavior = False
        Me.lvInfoCom.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = ""
        Me.ColumnHeader16.Width = 134
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = ""
        Me.ColumnHeader17.Width = 271
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(299, 10)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(31, 13)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = ""
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(7, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 13)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = ""
        '
        'cboCodigoZCP
        '
        Me.cboCodigoZCP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboCodigoZCP.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboCodigoZCP.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.cboCodigoZCP, True)
        Me.RequiredValidator1.SetDisplayName(Me.cboCodigoZCP, "")
        Me.cboCodigoZCP.Enabled = False
        Me.cboCodigoZCP.FormattingEnabled = True
        Me.cboCodigoZCP.Location = New System.Drawing.Point(7, 26)
        Me.cboCodigoZCP.MaxDropDownItems = 20
        Me.cboCodigoZCP.Name = "cboCodigoZCP"
        Me.RequiredValidator1.SetRequired(Me.cboCodigoZCP, False)
        Me.cboCodigoZCP.Size = New System.Drawing.Size(280, 21)
        Me.cboCodigoZCP.TabIndex = 18
        '
        'tpVentajas
        '
        Me.tpVentajas.BackColor = System.Drawing.Color.White
        Me.tpVentajas.Controls.Add(Me.btnVentajasEliminar)
        Me.tpVentajas.Controls.Add(Me.btnVentajasInsertar)
        Me.tpVentajas.Controls.Add(Me.lvVentajas)
        Me.tpVentajas.Controls.Add(Me.Label8)
        Me.tpVentajas.Controls.Add(Me.cboCodigoVentaja)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.tpVentajas, True)
        Me.RequiredValidator1.SetDisplayName(Me.tpVentajas, "")
        Me.tpVentajas.Location = New System.Drawing.Point(4, 22)
        Me.tpVentajas.Name = "tpVentajas"
        Me.tpVentajas.Padding = New System.Windows.Forms.Padding(3)
        Me.RequiredValidator1.SetRequired(Me.tpVentajas, False)
        Me.tpVentajas.Size = New System.Drawing.Size(443, 445)
        Me.tpVentajas.TabIndex = 1
        Me.tpVentajas.Text = ""
        '
        'btnVentajasEliminar
        '
        Me.btnVentajasEliminar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnVentajasEliminar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVentajasEliminar.ForeColor = System.Drawing.Color.Black
        Me.btnVentajasEliminar.IconChar = FontAwesome.Sharp.IconChar.MinusCircle
        Me.btnVentajasEliminar.IconColor = System.Drawing.Color.Black
        Me.btnVentajasEliminar.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnVentajasEliminar.IconSize = 28
        Me.btnVentajasEliminar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnVentajasEliminar.Location = New System.Drawing.Point(341, 389)
        Me.btnVentajasEliminar.Name = "btnVentajasEliminar"
        Me.btnVentajasEliminar.Size = New System.Drawing.Size(95, 36)
        Me.btnVentajasEliminar.TabIndex = 54
        Me.btnVentajasEliminar.Text = ""
        Me.btnVentajasEliminar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnVentajasEliminar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnVentajasEliminar.UseVisualStyleBackColor = True
        '
        'btnVentajasInsertar
        '
        Me.btnVentajasInsertar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnVentajasInsertar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVentajasInsertar.ForeColor = System.Drawing.Color.Black
        Me.btnVentajasInsertar.IconChar = FontAwesome.Sharp.IconChar.PlusCircle
        Me.btnVentajasInsertar.IconColor = System.Drawing.Color.Black
        Me.btnVentajasInsertar.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnVentajasInsertar.IconSize = 28
        Me.btnVentajasInsertar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnVentajasInsertar.Location = New System.Drawing.Point(240, 389)
        Me.btnVentajasInsertar.Name = "btnVentajasInsertar"
        Me.btnVentajasInsertar.Size = New System.Drawing.Size(95, 36)
        Me.btnVentajasInsertar.TabIndex = 53
        Me.btnVentajasInsertar.Text = ""
        Me.btnVentajasInsertar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnVentajasInsertar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnVentajasInsertar.UseVisualStyleBackColor = True
        '
        'lvVentajas
        '
        Me.lvVentajas.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvVentajas.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader18, Me.ColumnHeader19})
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.lvVentajas, True)
        Me.RequiredValidator1.SetDisplayName(Me.lvVentajas, "")
        Me.lvVentajas.FullRowSelect = True
        Me.lvVentajas.HideSelection = False
        Me.lvVentajas.Location = New System.Drawing.Point(7, 51)
        Me.lvVentajas.MultiSelect = False
        Me.lvVentajas.Name = "lvVentajas"
        Me.RequiredValidator1.SetRequired(Me.lvVentajas, False)
        Me.lvVentajas.Size = New System.Drawing.Size(430, 332)
        Me.lvVentajas.TabIndex = 27
        Me.lvVentajas.UseCompatibleStateImageBehavior = False
        Me.lvVentajas.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = ""
        Me.ColumnHeader18.Width = 129
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = ""
        Me.ColumnHeader19.Width = 275
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(7, 10)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 13)
        Me.Label8.TabIndex = 25
        Me.Label8.Text = ""
        '
        'cboCodigoVentaja
        '
        Me.cboCodigoVentaja.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboCodigoVentaja.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboCodigoVentaja.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.cboCodigoVentaja, True)
        Me.RequiredValidator1.SetDisplayName(Me.cboCodigoVentaja, "")
        Me.cboCodigoVentaja.Enabled = False
        Me.cboCodigoVentaja.FormattingEnabled = True
        Me.cboCodigoVentaja.Location = New System.Drawing.Point(7, 26)
        Me.cboCodigoVentaja.MaxDropDownItems = 20
        Me.cboCodigoVentaja.Name = "cboCodigoVentaja"
        Me.RequiredValidator1.SetRequired(Me.cboCodigoVentaja, False)
        Me.cboCodigoVentaja.Size = New System.Drawing.Size(429, 21)
        Me.cboCodigoVentaja.TabIndex = 26
        '
        'tpDocumentos
        '
        Me.tpDocumentos.BackColor = System.Drawing.Color.White
        Me.tpDocumentos.Controls.Add(Me.cboDocumento)
        Me.tpDocumentos.Controls.Add(Me.btnBorrarDocumento)
        Me.tpDocumentos.Controls.Add(Me.btnInsertarDocumento)
        Me.tpDocumentos.Controls.Add(Me.Label5)
        Me.tpDocumentos.Controls.Add(Me.cboPresencia)
        Me.tpDocumentos.Controls.Add(Me.txtDocumento)
        Me.tpDocumentos.Controls.Add(Me.lvDocumento)
        Me.tpDocumentos.Controls.Add(Me.Label1)
        Me.tpDocumentos.Controls.Add(Me.Label2)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.tpDocumentos, True)
        Me.RequiredValidator1.SetDisplayName(Me.tpDocumentos, "")
        Me.tpDocumentos.Location = New System.Drawing.Point(4, 22)
        Me.tpDocumentos.Name = "tpDocumentos"
        Me.tpDocumentos.Padding = New System.Windows.Forms.Padding(3)
        Me.RequiredValidator1.SetRequired(Me.tpDocumentos, False)
        Me.tpDocumentos.Size = New System.Drawing.Size(443, 445)
        Me.tpDocumentos.TabIndex = 3
        Me.tpDocumentos.Text = ""
        '
        'cboDocumento
        '
        Me.cboDocumento.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboDocumento.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboDocumento.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.cboDocumento, True)
        Me.RequiredValidator1.SetDisplayName(Me.cboDocumento, "")
        Me.cboDocumento.Enabled = False
        Me.cboDocumento.FormattingEnabled = True
        Me.cboDocumento.Location = New System.Drawing.Point(7, 26)
        Me.cboDocumento.MaxDropDownItems = 20
        Me.cboDocumento.Name = "cboDocumento"
        Me.RequiredValidator1.SetRequired(Me.cboDocumento, False)
        Me.cboDocumento.Size = New System.Drawing.Size(204, 21)
        Me.cboDocumento.TabIndex = 31
        '
        'btnBorrarDocumento
        '
        Me.btnBorrarDocumento.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBorrarDocumento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBorrarDocumento.ForeColor = System.Drawing.Color.Black
        Me.btnBorrarDocumento.IconChar = FontAwesome.Sharp.IconChar.MinusCircle
        Me.btnBorrarDocumento.IconColor = System.Drawing.Color.Black
        Me.btnBorrarDocumento.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnBorrarDocumento.IconSize = 28
        Me.btnBorrarDocumento.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBorrarDocumento.Location = New System.Drawing.Point(341, 389)
        Me.btnBorrarDocumento.Name = "btnBorrarDocumento"
        Me.btnBorrarDocumento.Size = New System.Drawing.Size(95, 36)
        Me.btnBorrarDocumento.TabIndex = 52
        Me.btnBorrarDocumento.Text = ""
        Me.btnBorrarDocumento.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBorrarDocumento.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnBorrarDocumento.UseVisualStyleBackColor = True
        '
        'btnInsertarDocumento
        '
        Me.btnInsertarDocumento.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnInsertarDocumento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInsertarDocumento.ForeColor = System.Drawing.Color.Black
        Me.btnInsertarDocumento.IconChar = FontAwesome.Sharp.IconChar.PlusCircle
        Me.btnInsertarDocumento.IconColor = System.Drawing.Color.Black
        Me.btnInsertarDocumento.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnInsertarDocumento.IconSize = 28
        Me.btnInsertarDocumento.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnInsertarDocumento.Location = New System.Drawing.Point(240, 389)
        Me.btnInsertarDocumento.Name = "btnInsertarDocumento"
        Me.btnInsertarDocumento.Size = New System.Drawing.Size(95, 36)
        Me.btnInsertarDocumento.TabIndex = 51
        Me.btnInsertarDocumento.Text = ""
        Me.btnInsertarDocumento.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnInsertarDocumento.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnInsertarDocumento.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(224, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(54, 13)
        Me.Label5.TabIndex = 32
        Me.Label5.Text = ""
        '
        'cboPresencia
        '
        Me.cboPresencia.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboPresencia.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboPresencia.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.cboPresencia, True)
        Me.RequiredValidator1.SetDisplayName(Me.cboPresencia, "")
        Me.cboPresencia.Enabled = False
        Me.cboPresencia.FormattingEnabled = True
        Me.cboPresencia.Location = New System.Drawing.Point(227, 26)
        Me.cboPresencia.Name = "cboPresencia"
        Me.RequiredValidator1.SetRequired(Me.cboPresencia, False)
        Me.cboPresencia.Size = New System.Drawing.Size(93, 21)
        Me.cboPresencia.TabIndex = 33
        '
        'lvDocumento
        '
        Me.lvDocumento.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvDocumento.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.lvDocumento, True)
        Me.RequiredValidator1.SetDisplayName(Me.lvDocumento, "")
        Me.lvDocumento.FullRowSelect = True
        Me.lvDocumento.HideSelection = False
        Me.lvDocumento.Location = New System.Drawing.Point(7, 51)
        Me.lvDocumento.MultiSelect = False
        Me.lvDocumento.Name = "lvDocumento"
        Me.RequiredValidator1.SetRequired(Me.lvDocumento, False)
        Me.lvDocumento.Size = New System.Drawing.Size(430, 332)
        Me.lvDocumento.TabIndex = 36
        Me.lvDocumento.UseCompatibleStateImageBehavior = False
        Me.lvDocumento.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = ""
        Me.ColumnHeader2.Width = 132
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = ""
        Me.ColumnHeader3.Width = 93
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = ""
        Me.ColumnHeader4.Width = 178
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(328, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 13)
        Me.Label1.TabIndex = 34
        Me.Label1.Text = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 13)
        Me.Label2.TabIndex = 30
        Me.Label2.Text = ""
        '
        'tpSufijos
        '
        Me.tpSufijos.Controls.Add(Me.cboOpciones)
        Me.tpSufijos.Controls.Add(Me.btnBorrarSufijo)
        Me.tpSufijos.Controls.Add(Me.btnInsertarSufijo)
        Me.tpSufijos.Controls.Add(Me.dtpSufijo)
        Me.tpSufijos.Controls.Add(Me.lvSufijos)
        Me.tpSufijos.Controls.Add(Me.Label9)
        Me.tpSufijos.Controls.Add(Me.Label10)
        Me.tpSufijos.Controls.Add(Me.cboCodigoSufijo)
        Me.tpSufijos.Controls.Add(Me.txtValorSufijo)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.tpSufijos, True)
        Me.RequiredValidator1.SetDisplayName(Me.tpSufijos, "")
        Me.tpSufijos.Location = New System.Drawing.Point(4, 22)
        Me.tpSufijos.Name = "tpSufijos"
        Me.tpSufijos.Padding = New System.Windows.Forms.Padding(3)
        Me.RequiredValidator1.SetRequired(Me.tpSufijos, False)
        Me.tpSufijos.Size = New System.Drawing.Size(443, 445)
        Me.tpSufijos.TabIndex = 4
        Me.tpSufijos.Text = ""
        Me.tpSufijos.UseVisualStyleBackColor = True
        '
        'cboOpciones
        '
        Me.cboOpciones.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboOpciones.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboOpciones.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.cboOpciones, True)
        Me.RequiredValidator1.SetDisplayName(Me.cboOpciones, "")
        Me.cboOpciones.Enabled = False
        Me.cboOpciones.FormattingEnabled = True
        Me.cboOpciones.ItemHeight = 13
        Me.cboOpciones.Location = New System.Drawing.Point(173, 26)
        Me.cboOpciones.MaxDropDownItems = 20
        Me.cboOpciones.Name = "cboOpciones"
        Me.RequiredValidator1.SetRequired(Me.cboOpciones, False)
        Me.cboOpciones.Size = New System.Drawing.Size(248, 21)
        Me.cboOpciones.TabIndex = 56
        Me.cboOpciones.Visible = False
        '
        'btnBorrarSufijo
        '
        Me.btnBorrarSufijo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBorrarSufijo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBorrarSufijo.ForeColor = System.Drawing.Color.Black
        Me.btnBorrarSufijo.IconChar = FontAwesome.Sharp.IconChar.MinusCircle
        Me.btnBorrarSufijo.IconColor = System.Drawing.Color.Black
        Me.btnBorrarSufijo.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnBorrarSufijo.IconSize = 28
        Me.btnBorrarSufijo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBorrarSufijo.Location = New System.Drawing.Point(341, 389)
        Me.btnBorrarSufijo.Name = "btnBorrarSufijo"
        Me.btnBorrarSufijo.Size = New System.Drawing.Size(95, 36)
        Me.btnBorrarSufijo.TabIndex = 61
        Me.btnBorrarSufijo.Text = ""
        Me.btnBorrarSufijo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBorrarSufijo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnBorrarSufijo.UseVisualStyleBackColor = True
        '
        'btnInsertarSufijo
        '
        Me.btnInsertarSufijo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnInsertarSufijo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInsertarSufijo.ForeColor = System.Drawing.Color.Black
        Me.btnInsertarSufijo.IconChar = FontAwesome.Sharp.IconChar.PlusCircle
        Me.btnInsertarSufijo.IconColor = System.Drawing.Color.Black
        Me.btnInsertarSufijo.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnInsertarSufijo.IconSize = 28
        Me.btnInsertarSufijo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnInsertarSufijo.Location = New System.Drawing.Point(240, 389)
        Me.btnInsertarSufijo.Name = "btnInsertarSufijo"
        Me.btnInsertarSufijo.Size = New System.Drawing.Size(95, 36)
        Me.btnInsertarSufijo.TabIndex = 60
        Me.btnInsertarSufijo.Text = ""
        Me.btnInsertarSufijo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnInsertarSufijo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnInsertarSufijo.UseVisualStyleBackColor = True
        '
        'dtpSufijo
        '
        Me.dtpSufijo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtpSufijo.CustomFormat = ""
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.dtpSufijo, True)
        Me.RequiredValidator1.SetDisplayName(Me.dtpSufijo, "")
        Me.dtpSufijo.DropDownAlign = System.Windows.Forms.LeftRightAlignment.Right
        Me.dtpSufijo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSufijo.Location = New System.Drawing.Point(173, 26)
        Me.dtpSufijo.Name = "dtpSufijo"
        Me.RequiredValidator1.SetRequired(Me.dtpSufijo, False)
        Me.dtpSufijo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dtpSufijo.Size = New System.Drawing.Size(248, 20)
        Me.dtpSufijo.TabIndex = 57
        Me.dtpSufijo.Visible = False
        '
        'lvSufijos
        '
        Me.lvSufijos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvSufijos.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader8, Me.ColumnHeader9})
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.lvSufijos, True)
        Me.RequiredValidator1.SetDisplayName(Me.lvSufijos, "")
        Me.lvSufijos.FullRowSelect = True
        Me.lvSufijos.HideSelection = False
        Me.lvSufijos.Location = New System.Drawing.Point(7, 51)
        Me.lvSufijos.MultiSelect = False
        Me.lvSufijos.Name = "lvSufijos"
        Me.RequiredValidator1.SetRequired(Me.lvSufijos, False)
        Me.lvSufijos.Size = New System.Drawing.Size(430, 332)
        Me.lvSufijos.TabIndex = 59
        Me.lvSufijos.UseCompatibleStateImageBehavior = False
        Me.lvSufijos.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = ""
        Me.ColumnHeader8.Width = 134
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = ""
        Me.ColumnHeader9.Width = 271
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(172, 10)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(31, 13)
        Me.Label9.TabIndex = 55
        Me.Label9.Text = ""
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(7, 10)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(40, 13)
        Me.Label10.TabIndex = 53
        Me.Label10.Text = ""
        '
        'cboCodigoSufijo
        '
        Me.cboCodigoSufijo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboCodigoSufijo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboCodigoSufijo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.cboCodigoSufijo, True)
        Me.RequiredValidator1.SetDisplayName(Me.cboCodigoSufijo, "")
        Me.cboCodigoSufijo.Enabled = False
        Me.cboCodigoSufijo.FormattingEnabled = True
        Me.cboCodigoSufijo.Location = New System.Drawing.Point(7, 26)
        Me.cboCodigoSufijo.MaxDropDownItems = 20
        Me.cboCodigoSufijo.Name = "cboCodigoSufijo"
        Me.RequiredValidator1.SetRequired(Me.cboCodigoSufijo, False)
        Me.cboCodigoSufijo.Size = New System.Drawing.Size(160, 21)
        Me.cboCodigoSufijo.TabIndex = 54
        '
        'tpOtros
        '
        Me.tpOtros.BackColor = System.Drawing.Color.White
        Me.tpOtros.Controls.Add(Me.lblDest)
        Me.tpOtros.Controls.Add(Me.cboDestino)
        Me.tpOtros.Controls.Add(Me.lblOrigen)
        Me.tpOtros.Controls.Add(Me.cboOrigen)
        Me.tpOtros.Controls.Add(Me.lblLst)
        Me.tpOtros.Controls.Add(Me.cboLista)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.tpOtros, True)
        Me.RequiredValidator1.SetDisplayName(Me.tpOtros, "")
        Me.tpOtros.Location = New System.Drawing.Point(4, 22)
        Me.tpOtros.Name = "tpOtros"
        Me.tpOtros.Padding = New System.Windows.Forms.Padding(3)
        Me.RequiredValidator1.SetRequired(Me.tpOtros, False)
        Me.tpOtros.Size = New System.Drawing.Size(443, 445)
        Me.tpOtros.TabIndex = 2
        Me.tpOtros.Text = ""
        '
        'lblDest
        '
        Me.lblDest.AutoSize = True
        Me.lblDest.Location = New System.Drawing.Point(6, 78)
        Me.lblDest.Name = "lblDest"
        Me.lblDest.Size = New System.Drawing.Size(98, 13)
        Me.lblDest.TabIndex = 66
        Me.lblDest.Text = ""
        '
        'cboDestino
        '
        Me.cboDestino.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboDestino.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboDestino.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.cboDestino, True)
        Me.RequiredValidator1.SetDisplayName(Me.cboDestino, "")
        Me.cboDestino.Enabled = False
        Me.cboDestino.FormattingEnabled = True
        Me.cboDestino.Location = New System.Drawing.Point(138, 75)
        Me.cboDestino.Name = "cboDestino"
        Me.RequiredValidator1.SetRequired(Me.cboDestino, False)
        Me.cboDestino.Size = New System.Drawing.Size(282, 21)
        Me.cboDestino.TabIndex = 67
        '
        'lblOrigen
        '
        Me.lblOrigen.AutoSize = True
        Me.lblOrigen.Location = New System.Drawing.Point(6, 51)
        Me.lblOrigen.Name = "lblOrigen"
        Me.lblOrigen.Size = New System.Drawing.Size(93, 13)
        Me.lblOrigen.TabIndex = 64
        Me.lblOrigen.Text = ""
        '
        'cboOrigen
        '
        Me.cboOrigen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboOrigen.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboOrigen.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.cboOrigen, True)
        Me.RequiredValidator1.SetDisplayName(Me.cboOrigen, "")
        Me.cboOrigen.Enabled = False
        Me.cboOrigen.FormattingEnabled = True
        Me.cboOrigen.Location = New System.Drawing.Point(138, 48)
        Me.cboOrigen.Name = "cboOrigen"
        Me.RequiredValidator1.SetRequired(Me.cboOrigen, False)
        Me.cboOrigen.Size = New System.Drawing.Size(282, 21)
        Me.cboOrigen.TabIndex = 65
        '
        'lblLst
        '
        Me.lblLst.AutoSize = True
        Me.lblLst.Location = New System.Drawing.Point(6, 24)
        Me.lblLst.Name = "lblLst"
        Me.lblLst.Size = New System.Drawing.Size(29, 13)
        Me.lblLst.TabIndex = 62
        Me.lblLst.Text = ""
        '
        'cboLista
        '
        Me.cboLista.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboLista.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboLista.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.cboLista, True)
        Me.RequiredValidator1.SetDisplayName(Me.cboLista, "")
        Me.cboLista.Enabled = False
        Me.cboLista.FormattingEnabled = True
        Me.cboLista.Location = New System.Drawing.Point(62, 21)
        Me.cboLista.Name = "cboLista"
        Me.RequiredValidator1.SetRequired(Me.cboLista, False)
        Me.cboLista.Size = New System.Drawing.Size(358, 21)
        Me.cboLista.TabIndex = 63
        '
        'txtValorZCP
        '
        Me.txtValorZCP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtValorZCP.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtValorZCP, True)
        Me.TextboxValidator1.SetDataType(Me.txtValorZCP, WelbeTo.DataTypeConstants.String)
        Me.TextboxValidator1.SetDisplayName(Me.txtValorZCP, "")
        Me.txtValorZCP.Location = New System.Drawing.Point(302, 26)
        Me.txtValorZCP.MaxLength = 20
        Me.TextboxValidator1.SetMaxValue(Me.txtValorZCP, "")
        Me.TextboxValidator1.SetMinValue(Me.txtValorZCP, "")
        Me.txtValorZCP.Name = "txtValorZCP"
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtValorZCP, "")
        Me.TextboxValidator1.SetRegularExpression(Me.txtValorZCP, "")
        Me.TextboxValidator1.SetRequired(Me.txtValorZCP, False)
        Me.txtValorZCP.Size = New System.Drawing.Size(133, 20)
        Me.txtValorZCP.TabIndex = 21
        '
        'txtDocumento
        '
        Me.txtDocumento.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDocumento.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtDocumento, True)
        Me.TextboxValidator1.SetDataType(Me.txtDocumento, WelbeTo.DataTypeConstants.String)
        Me.TextboxValidator1.SetDisplayName(Me.txtDocumento, "")
        Me.txtDocumento.Enabled = False
        Me.txtDocumento.Location = New System.Drawing.Point(331, 26)
        Me.txtDocumento.MaxLength = 39
        Me.TextboxValidator1.SetMaxValue(Me.txtDocumento, "")
        Me.TextboxValidator1.SetMinValue(Me.txtDocumento, "")
        Me.txtDocumento.Name = "txtDocumento"
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtDocumento, "")
        Me.TextboxValidator1.SetRegularExpression(Me.txtDocumento, "")
        Me.TextboxValidator1.SetRequired(Me.txtDocumento, False)
        Me.txtDocumento.Size = New System.Drawing.Size(104, 20)
        Me.txtDocumento.TabIndex = 35
        '
        'txtValorSufijo
        '
        Me.txtValorSufijo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtValorSufijo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtValorSufijo, True)
        Me.TextboxValidator1.SetDataType(Me.txtValorSufijo, WelbeTo.DataTypeConstants.String)
        Me.TextboxValidator1.SetDisplayName(Me.txtValorSufijo, "")
        Me.txtValorSufijo.Location = New System.Drawing.Point(173, 26)
        Me.txtValorSufijo.MaxLength = 20
        Me.TextboxValidator1.SetMaxValue(Me.txtValorSufijo, "")
        Me.TextboxValidator1.SetMinValue(Me.txtValorSufijo, "")
        Me.txtValorSufijo.Name = "txtValorSufijo"
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtValorSufijo, "")
        Me.TextboxValidator1.SetRegularExpression(Me.txtValorSufijo, "")
        Me.TextboxValidator1.SetRequired(Me.txtValorSufijo, False)
        Me.txtValorSufijo.Size = New System.Drawing.Size(248, 20)
        Me.txtValorSufijo.TabIndex = 58
        '
        'txtItems
        '
        Me.txtItems.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtItems.BackColor = System.Drawing.SystemColors.Window
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtItems, True)
        Me.TextboxValidator1.SetDataType(Me.txtItems, WelbeTo.DataTypeConstants.String)
        Me.TextboxValidator1.SetDisplayName(Me.txtItems, "")
        Me.txtItems.Location = New System.Drawing.Point(523, 39)
        Me.TextboxValidator1.SetMaxValue(Me.txtItems, "")
        Me.TextboxValidator1.SetMinValue(Me.txtItems, "")
        Me.txtItems.Name = "txtItems"
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtItems, "")
        Me.TextboxValidator1.SetRegularExpression(Me.txtItems, "")
        Me.TextboxValidator1.SetRequired(Me.txtItems, False)
        Me.txtItems.Size = New System.Drawing.Size(200, 20)
        Me.txtItems.TabIndex = 4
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
        'FastCharge
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(733, 573)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me, True)
        Me.RequiredValidator1.SetDisplayName(Me, "")
        Me.Font = New System.Drawing.Font("", 8.25!)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FastCharge"
        Me.RequiredValidator1.SetRequired(Me, False)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.tpInfoCom.ResumeLayout(False)
        Me.tpInfoCom.PerformLayout()
        Me.tpVentajas.ResumeLayout(False)
        Me.tpVentajas.PerformLayout()
        Me.tpDocumentos.ResumeLayout(False)
        Me.tpDocumentos.PerformLayout()
        Me.tpSufijos.ResumeLayout(False)
        Me.tpSufijos.PerformLayout()
        Me.tpOtros.ResumeLayout(False)
        Me.tpOtros.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtItems As System.Windows.Forms.TextBox
    Friend WithEvents ValidationManager1 As WelbeTo.ValidationManager
    Friend WithEvents RequiredValidator1 As WelbeTo.RequiredValidator
    Friend WithEvents TextboxValidator1 As WelbeTo.TextboxValidator
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbSimi As System.Windows.Forms.RadioButton
    Friend WithEvents rbEliminar As System.Windows.Forms.RadioButton
    Friend WithEvents rbActualizar As System.Windows.Forms.RadioButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lvItems As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tpInfoCom As System.Windows.Forms.TabPage
    Friend WithEvents dtpValorZCP As System.Windows.Forms.DateTimePicker
    Friend WithEvents lvInfoCom As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cboCodigoZCP As System.Windows.Forms.ComboBox
    Friend WithEvents txtValorZCP As System.Windows.Forms.TextBox
    Friend WithEvents tpVentajas As System.Windows.Forms.TabPage
    Friend WithEvents lvVentajas As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader18 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader19 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cboCodigoVentaja As System.Windows.Forms.ComboBox
    Friend WithEvents tpDocumentos As System.Windows.Forms.TabPage
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboPresencia As System.Windows.Forms.ComboBox
    Friend WithEvents txtDocumento As System.Windows.Forms.TextBox
    Friend WithEvents lvDocumento As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tpOtros As System.Windows.Forms.TabPage
    Friend WithEvents lblDest As System.Windows.Forms.Label
    Friend WithEvents cboDestino As System.Windows.Forms.ComboBox
    Friend WithEvents lblOrigen As System.Windows.Forms.Label
    Friend WithEvents cboOrigen As System.Windows.Forms.ComboBox
    Friend WithEvents lblLst As System.Windows.Forms.Label
    Friend WithEvents cboLista As System.Windows.Forms.ComboBox
    Friend WithEvents btnSelectNone As FontAwesome.Sharp.IconButton
    Friend WithEvents btnSelectAll As FontAwesome.Sharp.IconButton
    Friend WithEvents btnModificar As FontAwesome.Sharp.IconButton
    Friend WithEvents btnSelect As FontAwesome.Sharp.IconButton
    Friend WithEvents btnInformacionInsertar As FontAwesome.Sharp.IconButton
    Friend WithEvents btnInformacionEliminar As FontAwesome.Sharp.IconButton
    Friend WithEvents btnBorrarDocumento As FontAwesome.Sharp.IconButton
    Friend WithEvents btnInsertarDocumento As FontAwesome.Sharp.IconButton
    Friend WithEvents btnVentajasEliminar As FontAwesome.Sharp.IconButton
    Friend WithEvents btnVentajasInsertar As FontAwesome.Sharp.IconButton
    Friend WithEvents cboDocumento As System.Windows.Forms.ComboBox
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents tpSufijos As System.Windows.Forms.TabPage
    Friend WithEvents btnBorrarSufijo As FontAwesome.Sharp.IconButton
    Friend WithEvents btnInsertarSufijo As FontAwesome.Sharp.IconButton
    Friend WithEvents dtpSufijo As System.Windows.Forms.DateTimePicker
    Friend WithEvents lvSufijos As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cboCodigoSufijo As System.Windows.Forms.ComboBox
    Friend WithEvents txtValorSufijo As System.Windows.Forms.TextBox
    Friend WithEvents cboOpciones As System.Windows.Forms.ComboBox
    Friend WithEvents lblExample As System.Windows.Forms.Label
End Class
