<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UpdateCsv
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UpdateCsv))
        Me.tpCancelaciones = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.btnProcesarAuto = New FontAwesome.Sharp.IconButton()
        Me.btnAplicarAuto = New FontAwesome.Sharp.IconButton()
        Me.lvAutoliq = New System.Windows.Forms.ListView()
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader16 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader17 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.txtAutoLiq = New System.Windows.Forms.TextBox()
        Me.tpPac = New System.Windows.Forms.TabPage()
        Me.btnProcesarPac = New FontAwesome.Sharp.IconButton()
        Me.btnAplicarPac = New FontAwesome.Sharp.IconButton()
        Me.lvPac = New System.Windows.Forms.ListView()
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.txtPac = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.btnProcesarCancelaciones = New FontAwesome.Sharp.IconButton()
        Me.btnAplicarCancelaciones = New FontAwesome.Sharp.IconButton()
        Me.lvCancelaciones = New System.Windows.Forms.ListView()
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader18 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader19 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader20 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.txtCancelaciones = New System.Windows.Forms.TextBox()
        Me.tbFacturas = New System.Windows.Forms.TabPage()
        Me.btnProcesarFacturas = New FontAwesome.Sharp.IconButton()
        Me.btnAplicarFacturas = New FontAwesome.Sharp.IconButton()
        Me.lvFacturas = New System.Windows.Forms.ListView()
        Me.ColumnHeader21 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.txtFacturas = New System.Windows.Forms.TextBox()
        Me.tpCPL = New System.Windows.Forms.TabPage()
        Me.btnEstampillas = New FontAwesome.Sharp.IconButton()
        Me.btnProcesarCPL = New FontAwesome.Sharp.IconButton()
        Me.btnAplicarCPL = New FontAwesome.Sharp.IconButton()
        Me.lvCPL = New System.Windows.Forms.ListView()
        Me.ColumnHeader22 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader23 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader24 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.txtCPL = New System.Windows.Forms.TextBox()
        Me.tpDocumentos = New System.Windows.Forms.TabPage()
        Me.btnProcesarDocumentos = New FontAwesome.Sharp.IconButton()
        Me.btnAplicarDocumentos = New FontAwesome.Sharp.IconButton()
        Me.lvDocumentos = New System.Windows.Forms.ListView()
        Me.ColumnHeader27 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader30 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader32 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader31 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.txtDocumentos = New System.Windows.Forms.TextBox()
        Me.tpAjuste = New System.Windows.Forms.TabPage()
        Me.rbDed = New System.Windows.Forms.RadioButton()
        Me.rbInc = New System.Windows.Forms.RadioButton()
        Me.btnProcesarAjuste = New FontAwesome.Sharp.IconButton()
        Me.btnAplicarAjuste = New FontAwesome.Sharp.IconButton()
        Me.lvAjuste = New System.Windows.Forms.ListView()
        Me.ColumnHeader25 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader26 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.txtAjuste = New System.Windows.Forms.TextBox()
        Me.tpPesoNeto = New System.Windows.Forms.TabPage()
        Me.btnProcesarPesoNeto = New FontAwesome.Sharp.IconButton()
        Me.btnAplicarPesoNeto = New FontAwesome.Sharp.IconButton()
        Me.lvPesoNeto = New System.Windows.Forms.ListView()
        Me.ColumnHeader28 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader29 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.txtPesoNeto = New System.Windows.Forms.TextBox()
        Me.tpCancelaciones.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.tpPac.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.tbFacturas.SuspendLayout()
        Me.tpCPL.SuspendLayout()
        Me.tpDocumentos.SuspendLayout()
        Me.tpAjuste.SuspendLayout()
        Me.tpPesoNeto.SuspendLayout()
        Me.SuspendLayout()
        '
        'tpCancelaciones
        '
        Me.tpCancelaciones.Controls.Add(Me.TabPage1)
        Me.tpCancelaciones.Controls.Add(Me.tpPac)
        Me.tpCancelaciones.Controls.Add(Me.TabPage2)
        Me.tpCancelaciones.Controls.Add(Me.tbFacturas)
        Me.tpCancelaciones.Controls.Add(Me.tpCPL)
        Me.tpCancelaciones.Controls.Add(Me.tpDocumentos)
        Me.tpCancelaciones.Controls.Add(Me.tpAjuste)
        Me.tpCancelaciones.Controls.Add(Me.tpPesoNeto)
        Me.tpCancelaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tpCancelaciones.Location = New System.Drawing.Point(0, 0)
        Me.tpCancelaciones.Name = "tpCancelaciones"
        Me.tpCancelaciones.SelectedIndex = 0
        Me.tpCancelaciones.Size = New System.Drawing.Size(733, 573)
        Me.tpCancelaciones.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.Controls.Add(Me.btnProcesarAuto)
        Me.TabPage1.Controls.Add(Me.btnAplicarAuto)
        Me.TabPage1.Controls.Add(Me.lvAutoliq)
        Me.TabPage1.Controls.Add(Me.txtAutoLiq)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(725, 547)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Auto Liquidación"
        '
        'btnProcesarAuto
        '
        Me.btnProcesarAuto.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnProcesarAuto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnProcesarAuto.ForeColor = System.Drawing.Color.Black
        Me.btnProcesarAuto.IconChar = FontAwesome.Sharp.IconChar.Running
        Me.btnProcesarAuto.IconColor = System.Drawing.Color.Black
        Me.btnProcesarAuto.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnProcesarAuto.IconSize = 28
        Me.btnProcesarAuto.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnProcesarAuto.Location = New System.Drawing.Point(623, 210)
        Me.btnProcesarAuto.Name = "btnProcesarAuto"
        Me.btnProcesarAuto.Size = New System.Drawing.Size(94, 40)
        Me.btnProcesarAuto.TabIndex = 2
        Me.btnProcesarAuto.Text = "Procesar"
        Me.btnProcesarAuto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnProcesarAuto.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnProcesarAuto.UseVisualStyleBackColor = True
        '
        'btnAplicarAuto
        '
        Me.btnAplicarAuto.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnAplicarAuto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAplicarAuto.ForeColor = System.Drawing.Color.Black
        Me.btnAplicarAuto.IconChar = FontAwesome.Sharp.IconChar.Check
        Me.btnAplicarAuto.IconColor = System.Drawing.Color.Black
        Me.btnAplicarAuto.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnAplicarAuto.IconSize = 28
        Me.btnAplicarAuto.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAplicarAuto.Location = New System.Drawing.Point(623, 454)
        Me.btnAplicarAuto.Name = "btnAplicarAuto"
        Me.btnAplicarAuto.Size = New System.Drawing.Size(94, 40)
        Me.btnAplicarAuto.TabIndex = 4
        Me.btnAplicarAuto.Text = "Aplicar"
        Me.btnAplicarAuto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAplicarAuto.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAplicarAuto.UseVisualStyleBackColor = True
        '
        'lvAutoliq
        '
        Me.lvAutoliq.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvAutoliq.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader5, Me.ColumnHeader16, Me.ColumnHeader17, Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.lvAutoliq.FullRowSelect = True
        Me.lvAutoliq.HideSelection = False
        Me.lvAutoliq.Location = New System.Drawing.Point(3, 275)
        Me.lvAutoliq.MultiSelect = False
        Me.lvAutoliq.Name = "lvAutoliq"
        Me.lvAutoliq.Size = New System.Drawing.Size(611, 219)
        Me.lvAutoliq.TabIndex = 3
        Me.lvAutoliq.UseCompatibleStateImageBehavior = False
        Me.lvAutoliq.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "NumLinea"
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "Código"
        Me.ColumnHeader16.Width = 94
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "Estado"
        Me.ColumnHeader17.Width = 107
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Pedido"
        Me.ColumnHeader1.Width = 111
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "NumPedido"
        Me.ColumnHeader2.Width = 0
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Peso"
        Me.ColumnHeader3.Width = 71
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Fecha"
        Me.ColumnHeader4.Width = 118
        '
        'txtAutoLiq
        '
        Me.txtAutoLiq.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAutoLiq.Location = New System.Drawing.Point(3, 60)
        Me.txtAutoLiq.MaxLength = 120000
        Me.txtAutoLiq.Multiline = True
        Me.txtAutoLiq.Name = "txtAutoLiq"
        Me.txtAutoLiq.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAutoLiq.Size = New System.Drawing.Size(611, 190)
        Me.txtAutoLiq.TabIndex = 1
        '
        'tpPac
        '
        Me.tpPac.BackColor = System.Drawing.Color.White
        Me.tpPac.Controls.Add(Me.btnProcesarPac)
        Me.tpPac.Controls.Add(Me.btnAplicarPac)
        Me.tpPac.Controls.Add(Me.lvPac)
        Me.tpPac.Controls.Add(Me.txtPac)
        Me.tpPac.Location = New System.Drawing.Point(4, 22)
        Me.tpPac.Name = "tpPac"
        Me.tpPac.Padding = New System.Windows.Forms.Padding(3)
        Me.tpPac.Size = New System.Drawing.Size(725, 547)
        Me.tpPac.TabIndex = 1
        Me.tpPac.Text = "Pac"
        '
        'btnProcesarPac
        '
        Me.btnProcesarPac.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnProcesarPac.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnProcesarPac.ForeColor = System.Drawing.Color.Black
        Me.btnProcesarPac.IconChar = FontAwesome.Sharp.IconChar.Running
        Me.btnProcesarPac.IconColor = System.Drawing.Color.Black
        Me.btnProcesarPac.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnProcesarPac.IconSize = 28
        Me.btnProcesarPac.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnProcesarPac.Location = New System.Drawing.Point(623, 210)
        Me.btnProcesarPac.Name = "btnProcesarPac"
        Me.btnProcesarPac.Size = New System.Drawing.Size(94, 40)
        Me.btnProcesarPac.TabIndex = 6
        Me.btnProcesarPac.Text = "Procesar"
        Me.btnProcesarPac.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnProcesarPac.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnProcesarPac.UseVisualStyleBackColor = True
        '
        'btnAplicarPac
        '
        Me.btnAplicarPac.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnAplicarPac.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAplicarPac.ForeColor = System.Drawing.Color.Black
        Me.btnAplicarPac.IconChar = FontAwesome.Sharp.IconChar.Check
        Me.btnAplicarPac.IconColor = System.Drawing.Color.Black
        Me.btnAplicarPac.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnAplicarPac.IconSize = 28
        Me.btnAplicarPac.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAplicarPac.Location = New System.Drawing.Point(623, 454)
        Me.btnAplicarPac.Name = "btnAplicarPac"
        Me.btnAplicarPac.Size = New System.Drawing.Size(94, 40)
        Me.btnAplicarPac.TabIndex = 8
        Me.btnAplicarPac.Text = "Aplicar"
        Me.btnAplicarPac.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAplicarPac.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAplicarPac.UseVisualStyleBackColor = True
        '
        'lvPac
        '
        Me.lvPac.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvPac.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9})
        Me.lvPac.FullRowSelect = True
        Me.lvPac.HideSelection = False
        Me.lvPac.Location = New System.Drawing.Point(3, 275)
        Me.lvPac.MultiSelect = False
        Me.lvPac.Name = "lvPac"
        Me.lvPac.Size = New System.Drawing.Size(611, 219)
        Me.lvPac.TabIndex = 7
        Me.lvPac.UseCompatibleStateImageBehavior = False
        Me.lvPac.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "NumLinea"
        Me.ColumnHeader6.Width = 75
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Código"
        Me.ColumnHeader7.Width = 105
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Fecha"
        Me.ColumnHeader8.Width = 115
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Centro Transm."
        Me.ColumnHeader9.Width = 182
        '
        'txtPac
        '
        Me.txtPac.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPac.Location = New System.Drawing.Point(3, 60)
        Me.txtPac.MaxLength = 120000
        Me.txtPac.Multiline = True
        Me.txtPac.Name = "txtPac"
        Me.txtPac.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPac.Size = New System.Drawing.Size(611, 190)
        Me.txtPac.TabIndex = 5
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.Controls.Add(Me.btnProcesarCancelaciones)
        Me.TabPage2.Controls.Add(Me.btnAplicarCancelaciones)
        Me.TabPage2.Controls.Add(Me.lvCancelaciones)
        Me.TabPage2.Controls.Add(Me.txtCancelaciones)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(725, 547)
        Me.TabPage2.TabIndex = 2
        Me.TabPage2.Text = "Cancelaciones"
        '
        'btnProcesarCancelaciones
        '
        Me.btnProcesarCancelaciones.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnProcesarCancelaciones.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnProcesarCancelaciones.ForeColor = System.Drawing.Color.Black
        Me.btnProcesarCancelaciones.IconChar = FontAwesome.Sharp.IconChar.Running
        Me.btnProcesarCancelaciones.IconColor = System.Drawing.Color.Black
        Me.btnProcesarCancelaciones.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnProcesarCancelaciones.IconSize = 28
        Me.btnProcesarCancelaciones.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnProcesarCancelaciones.Location = New System.Drawing.Point(623, 210)
        Me.btnProcesarCancelaciones.Name = "btnProcesarCancelaciones"
        Me.btnProcesarCancelaciones.Size = New System.Drawing.Size(94, 40)
        Me.btnProcesarCancelaciones.TabIndex = 10
        Me.btnProcesarCancelaciones.Text = "Procesar"
        Me.btnProcesarCancelaciones.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnProcesarCancelaciones.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnProcesarCancelaciones.UseVisualStyleBackColor = True
        '
        'btnAplicarCancelaciones
        '
        Me.btnAplicarCancelaciones.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnAplicarCancelaciones.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAplicarCancelaciones.ForeColor = System.Drawing.Color.Black
        Me.btnAplicarCancelaciones.IconChar = FontAwesome.Sharp.IconChar.Check
        Me.btnAplicarCancelaciones.IconColor = System.Drawing.Color.Black
        Me.btnAplicarCancelaciones.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnAplicarCancelaciones.IconSize = 28
        Me.btnAplicarCancelaciones.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAplicarCancelaciones.Location = New System.Drawing.Point(623, 454)
        Me.btnAplicarCancelaciones.Name = "btnAplicarCancelaciones"
        Me.btnAplicarCancelaciones.Size = New System.Drawing.Size(94, 40)
        Me.btnAplicarCancelaciones.TabIndex = 12
        Me.btnAplicarCancelaciones.Text = "Aplicar"
        Me.btnAplicarCancelaciones.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAplicarCancelaciones.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAplicarCancelaciones.UseVisualStyleBackColor = True
        '
        'lvCancelaciones
        '
        Me.lvCancelaciones.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvCancelaciones.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader15, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader18, Me.ColumnHeader19, Me.ColumnHeader20})
        Me.lvCancelaciones.FullRowSelect = True
        Me.lvCancelaciones.HideSelection = False
        Me.lvCancelaciones.Location = New System.Drawing.Point(3, 275)
        Me.lvCancelaciones.MultiSelect = False
        Me.lvCancelaciones.Name = "lvCancelaciones"
        Me.lvCancelaciones.Size = New System.Drawing.Size(611, 219)
        Me.lvCancelaciones.TabIndex = 11
        Me.lvCancelaciones.UseCompatibleStateImageBehavior = False
        Me.lvCancelaciones.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "RecId"
        Me.ColumnHeader15.Width = 64
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Factura"
        Me.ColumnHeader10.Width = 85
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "NumLinea"
        Me.ColumnHeader11.Width = 46
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Cód."
        Me.ColumnHeader12.Width = 51
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "Razón"
        Me.ColumnHeader13.Width = 109
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "Fecha"
        Me.ColumnHeader14.Width = 71
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "Identificado"
        Me.ColumnHeader18.Width = 87
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = "Fecha A"
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Text = "Responsable"
        Me.ColumnHeader20.Width = 102
        '
        'txtCancelaciones
        '
        Me.txtCancelaciones.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCancelaciones.Location = New System.Drawing.Point(3, 60)
        Me.txtCancelaciones.MaxLength = 120000
        Me.txtCancelaciones.Multiline = True
        Me.txtCancelaciones.Name = "txtCancelaciones"
        Me.txtCancelaciones.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCancelaciones.Size = New System.Drawing.Size(611, 190)
        Me.txtCancelaciones.TabIndex = 9
        '
        'tbFacturas
        '
        Me.tbFacturas.BackColor = System.Drawing.Color.White
        Me.tbFacturas.Controls.Add(Me.btnProcesarFacturas)
        Me.tbFacturas.Controls.Add(Me.btnAplicarFacturas)
        Me.tbFacturas.Controls.Add(Me.lvFacturas)
        Me.tbFacturas.Controls.Add(Me.txtFacturas)
        Me.tbFacturas.Location = New System.Drawing.Point(4, 22)
        Me.tbFacturas.Name = "tbFacturas"
        Me.tbFacturas.Padding = New System.Windows.Forms.Padding(3)
        Me.tbFacturas.Size = New System.Drawing.Size(725, 547)
        Me.tbFacturas.TabIndex = 3
        Me.tbFacturas.Text = "Facturas"
        '
        'btnProcesarFacturas
        '
        Me.btnProcesarFacturas.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnProcesarFacturas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnProcesarFacturas.ForeColor = System.Drawing.Color.Black
        Me.btnProcesarFacturas.IconChar = FontAwesome.Sharp.IconChar.Running
        Me.btnProcesarFacturas.IconColor = System.Drawing.Color.Black
        Me.btnProcesarFacturas.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnProcesarFacturas.IconSize = 28
        Me.btnProcesarFacturas.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnProcesarFacturas.Location = New System.Drawing.Point(623, 210)
        Me.btnProcesarFacturas.Name = "btnProcesarFacturas"
        Me.btnProcesarFacturas.Size = New System.Drawing.Size(94, 40)
        Me.btnProcesarFacturas.TabIndex = 14
        Me.btnProcesarFacturas.Text = "Procesar"
        Me.btnProcesarFacturas.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnProcesarFacturas.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnProcesarFacturas.UseVisualStyleBackColor = True
        '
        'btnAplicarFacturas
        '
        Me.btnAplicarFacturas.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnAplicarFacturas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAplicarFacturas.ForeColor = System.Drawing.Color.Black
        Me.btnAplicarFacturas.IconChar = FontAwesome.Sharp.IconChar.Check
        Me.btnAplicarFacturas.IconColor = System.Drawing.Color.Black
        Me.btnAplicarFacturas.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnAplicarFacturas.IconSize = 28
        Me.btnAplicarFacturas.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAplicarFacturas.Location = New System.Drawing.Point(623, 454)
        Me.btnAplicarFacturas.Name = "btnAplicarFacturas"
        Me.btnAplicarFacturas.Size = New System.Drawing.Size(94, 40)
        Me.btnAplicarFacturas.TabIndex = 16
        Me.btnAplicarFacturas.Text = "Aplicar"
        Me.btnAplicarFacturas.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAplicarFacturas.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAplicarFacturas.UseVisualStyleBackColor = True
        '
        'lvFacturas
        '
        Me.lvFacturas.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvFacturas.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader21})
        Me.lvFacturas.FullRowSelect = True
        Me.lvFacturas.HideSelection = False
        Me.lvFacturas.Location = New System.Drawing.Point(3, 275)
        Me.lvFacturas.MultiSelect = False
        Me.lvFacturas.Name = "lvFacturas"
        Me.lvFacturas.Size = New System.Drawing.Size(611, 219)
        Me.lvFacturas.TabIndex = 15
        Me.lvFacturas.UseCompatibleStateImageBehavior = False
        Me.lvFacturas.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = "Factura"
        Me.ColumnHeader21.Width = 270
        '
        'txtFacturas
        '
        Me.txtFacturas.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFacturas.Location = New System.Drawing.Point(3, 60)
        Me.txtFacturas.MaxLength = 120000
        Me.txtFacturas.Multiline = True
        Me.txtFacturas.Name = "txtFacturas"
        Me.txtFacturas.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtFacturas.Size = New System.Drawing.Size(611, 190)
        Me.txtFacturas.TabIndex = 13
        '
        'tpCPL
        '
        Me.tpCPL.BackColor = System.Drawing.Color.White
        Me.tpCPL.Controls.Add(Me.btnEstampillas)
        Me.tpCPL.Controls.Add(Me.btnProcesarCPL)
        Me.tpCPL.Controls.Add(Me.btnAplicarCPL)
        Me.tpCPL.Controls.Add(Me.lvCPL)
        Me.tpCPL.Controls.Add(Me.txtCPL)
        Me.tpCPL.Location = New System.Drawing.Point(4, 22)
        Me.tpCPL.Name = "tpCPL"
        Me.tpCPL.Padding = New System.Windows.Forms.Padding(3)
        Me.tpCPL.Size = New System.Drawing.Size(725, 547)
        Me.tpCPL.TabIndex = 4
        Me.tpCPL.Text = "Estados"
        '
        'btnEstampillas
        '
        Me.btnEstampillas.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnEstampillas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEstampillas.ForeColor = System.Drawing.Color.Black
        Me.btnEstampillas.IconChar = FontAwesome.Sharp.IconChar.Stamp
        Me.btnEstampillas.IconColor = System.Drawing.Color.Black
        Me.btnEstampillas.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnEstampillas.IconSize = 28
        Me.btnEstampillas.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEstampillas.Location = New System.Drawing.Point(620, 60)
        Me.btnEstampillas.Name = "btnEstampillas"
        Me.btnEstampillas.Size = New System.Drawing.Size(99, 36)
        Me.btnEstampillas.TabIndex = 21
        Me.btnEstampillas.Text = "Obtener"
        Me.btnEstampillas.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEstampillas.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnEstampillas.UseVisualStyleBackColor = True
        '
        'btnProcesarCPL
        '
        Me.btnProcesarCPL.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnProcesarCPL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnProcesarCPL.ForeColor = System.Drawing.Color.Black
        Me.btnProcesarCPL.IconChar = FontAwesome.Sharp.IconChar.Running
        Me.btnProcesarCPL.IconColor = System.Drawing.Color.Black
        Me.btnProcesarCPL.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnProcesarCPL.IconSize = 28
        Me.btnProcesarCPL.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnProcesarCPL.Location = New System.Drawing.Point(623, 210)
        Me.btnProcesarCPL.Name = "btnProcesarCPL"
        Me.btnProcesarCPL.Size = New System.Drawing.Size(94, 40)
        Me.btnProcesarCPL.TabIndex = 18
        Me.btnProcesarCPL.Text = "Procesar"
        Me.btnProcesarCPL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnProcesarCPL.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnProcesarCPL.UseVisualStyleBackColor = True
        '
        'btnAplicarCPL
        '
        Me.btnAplicarCPL.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnAplicarCPL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAplicarCPL.ForeColor = System.Drawing.Color.Black
        Me.btnAplicarCPL.IconChar = FontAwesome.Sharp.IconChar.Check
        Me.btnAplicarCPL.IconColor = System.Drawing.Color.Black
        Me.btnAplicarCPL.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnAplicarCPL.IconSize = 28
        Me.btnAplicarCPL.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAplicarCPL.Location = New System.Drawing.Point(623, 454)
        Me.btnAplicarCPL.Name = "btnAplicarCPL"
        Me.btnAplicarCPL.Size = New System.Drawing.Size(94, 40)
        Me.btnAplicarCPL.TabIndex = 20
        Me.btnAplicarCPL.Text = "Aplicar"
        Me.btnAplicarCPL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAplicarCPL.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAplicarCPL.UseVisualStyleBackColor = True
        '
        'lvCPL
        '
        Me.lvCPL.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvCPL.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader22, Me.ColumnHeader23, Me.ColumnHeader24})
        Me.lvCPL.FullRowSelect = True
        Me.lvCPL.HideSelection = False
        Me.lvCPL.Location = New System.Drawing.Point(3, 275)
        Me.lvCPL.MultiSelect = False
        Me.lvCPL.Name = "lvCPL"
        Me.lvCPL.Size = New System.Drawing.Size(611, 219)
        Me.lvCPL.TabIndex = 19
        Me.lvCPL.UseCompatibleStateImageBehavior = False
        Me.lvCPL.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader22
        '
        Me.ColumnHeader22.Text = "NumLinea"
        Me.ColumnHeader22.Width = 104
        '
        'ColumnHeader23
        '
        Me.ColumnHeader23.Text = "Código"
        Me.ColumnHeader23.Width = 123
        '
        'ColumnHeader24
        '
        Me.ColumnHeader24.Text = "Fecha"
        Me.ColumnHeader24.Width = 175
        '
        'txtCPL
        '
        Me.txtCPL.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCPL.Location = New System.Drawing.Point(3, 60)
        Me.txtCPL.MaxLength = 120000
        Me.txtCPL.Multiline = True
        Me.txtCPL.Name = "txtCPL"
        Me.txtCPL.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCPL.Size = New System.Drawing.Size(611, 190)
        Me.txtCPL.TabIndex = 17
        '
        'tpDocumentos
        '
        Me.tpDocumentos.BackColor = System.Drawing.Color.White
        Me.tpDocumentos.Controls.Add(Me.btnProcesarDocumentos)
        Me.tpDocumentos.Controls.Add(Me.btnAplicarDocumentos)
        Me.tpDocumentos.Controls.Add(Me.lvDocumentos)
        Me.tpDocumentos.Controls.Add(Me.txtDocumentos)
        Me.tpDocumentos.ForeColor = System.Drawing.Color.Black
        Me.tpDocumentos.Location = New System.Drawing.Point(4, 22)
        Me.tpDocumentos.Name = "tpDocumentos"
        Me.tpDocumentos.Padding = New System.Windows.Forms.Padding(3)
        Me.tpDocumentos.Size = New System.Drawing.Size(725, 547)
        Me.tpDocumentos.TabIndex = 7
        Me.tpDocumentos.Text = "Documentos"
        '
        'btnProcesarDocumentos
        '
        Me.btnProcesarDocumentos.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnProcesarDocumentos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnProcesarDocumentos.ForeColor = System.Drawing.Color.Black
        Me.btnProcesarDocumentos.IconChar = FontAwesome.Sharp.IconChar.Running
        Me.btnProcesarDocumentos.IconColor = System.Drawing.Color.Black
        Me.btnProcesarDocumentos.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnProcesarDocumentos.IconSize = 28
        Me.btnProcesarDocumentos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnProcesarDocumentos.Location = New System.Drawing.Point(623, 210)
        Me.btnProcesarDocumentos.Name = "btnProcesarDocumentos"
        Me.btnProcesarDocumentos.Size = New System.Drawing.Size(94, 40)
        Me.btnProcesarDocumentos.TabIndex = 22
        Me.btnProcesarDocumentos.Text = "Procesar"
        Me.btnProcesarDocumentos.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnProcesarDocumentos.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnProcesarDocumentos.UseVisualStyleBackColor = True
        '
        'btnAplicarDocumentos
        '
        Me.btnAplicarDocumentos.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnAplicarDocumentos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAplicarDocumentos.ForeColor = System.Drawing.Color.Black
        Me.btnAplicarDocumentos.IconChar = FontAwesome.Sharp.IconChar.Check
        Me.btnAplicarDocumentos.IconColor = System.Drawing.Color.Black
        Me.btnAplicarDocumentos.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnAplicarDocumentos.IconSize = 28
        Me.btnAplicarDocumentos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAplicarDocumentos.Location = New System.Drawing.Point(623, 454)
        Me.btnAplicarDocumentos.Name = "btnAplicarDocumentos"
        Me.btnAplicarDocumentos.Size = New System.Drawing.Size(94, 40)
        Me.btnAplicarDocumentos.TabIndex = 24
        Me.btnAplicarDocumentos.Text = "Aplicar"
        Me.btnAplicarDocumentos.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAplicarDocumentos.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAplicarDocumentos.UseVisualStyleBackColor = True
        '
        'lvDocumentos
        '
        Me.lvDocumentos.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvDocumentos.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader27, Me.ColumnHeader30, Me.ColumnHeader32, Me.ColumnHeader31})
        Me.lvDocumentos.FullRowSelect = True
        Me.lvDocumentos.HideSelection = False
        Me.lvDocumentos.Location = New System.Drawing.Point(3, 275)
        Me.lvDocumentos.MultiSelect = False
        Me.lvDocumentos.Name = "lvDocumentos"
        Me.lvDocumentos.Size = New System.Drawing.Size(611, 219)
        Me.lvDocumentos.TabIndex = 23
        Me.lvDocumentos.UseCompatibleStateImageBehavior = False
        Me.lvDocumentos.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader27
        '
        Me.ColumnHeader27.Text = "NumLinea"
        Me.ColumnHeader27.Width = 104
        '
        'ColumnHeader30
        '
        Me.ColumnHeader30.Text = "Código"
        Me.ColumnHeader30.Width = 160
        '
        'ColumnHeader32
        '
        Me.ColumnHeader32.Text = "Identificador"
        Me.ColumnHeader32.Width = 110
        '
        'ColumnHeader31
        '
        Me.ColumnHeader31.Text = "Factura"
        Me.ColumnHeader31.Width = 210
        '
        'txtDocumentos
        '
        Me.txtDocumentos.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDocumentos.Location = New System.Drawing.Point(3, 60)
        Me.txtDocumentos.MaxLength = 120000
        Me.txtDocumentos.Multiline = True
        Me.txtDocumentos.Name = "txtDocumentos"
        Me.txtDocumentos.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDocumentos.Size = New System.Drawing.Size(611, 190)
        Me.txtDocumentos.TabIndex = 21
        '
        'tpAjuste
        '
        Me.tpAjuste.BackColor = System.Drawing.Color.White
        Me.tpAjuste.Controls.Add(Me.rbDed)
        Me.tpAjuste.Controls.Add(Me.rbInc)
        Me.tpAjuste.Controls.Add(Me.btnProcesarAjuste)
        Me.tpAjuste.Controls.Add(Me.btnAplicarAjuste)
        Me.tpAjuste.Controls.Add(Me.lvAjuste)
        Me.tpAjuste.Controls.Add(Me.txtAjuste)
        Me.tpAjuste.Location = New System.Drawing.Point(4, 22)
        Me.tpAjuste.Name = "tpAjuste"
        Me.tpAjuste.Padding = New System.Windows.Forms.Padding(3)
        Me.tpAjuste.Size = New System.Drawing.Size(725, 547)
        Me.tpAjuste.TabIndex = 5
        Me.tpAjuste.Text = "Ajustes"
        '
        'rbDed
        '
        Me.rbDed.AutoSize = True
        Me.rbDed.BackColor = System.Drawing.Color.White
        Me.rbDed.ForeColor = System.Drawing.Color.Black
        Me.rbDed.Location = New System.Drawing.Point(110, 15)
        Me.rbDed.Name = "rbDed"
        Me.rbDed.Size = New System.Drawing.Size(101, 17)
        Me.rbDed.TabIndex = 26
        Me.rbDed.Text = "Descontables"
        Me.rbDed.UseVisualStyleBackColor = False
        '
        'rbInc
        '
        Me.rbInc.AutoSize = True
        Me.rbInc.Checked = True
        Me.rbInc.ForeColor = System.Drawing.Color.Black
        Me.rbInc.Location = New System.Drawing.Point(14, 15)
        Me.rbInc.Name = "rbInc"
        Me.rbInc.Size = New System.Drawing.Size(93, 17)
        Me.rbInc.TabIndex = 25
        Me.rbInc.TabStop = True
        Me.rbInc.Text = "Incentivables"
        Me.rbInc.UseVisualStyleBackColor = True
        '
        'btnProcesarAjuste
        '
        Me.btnProcesarAjuste.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnProcesarAjuste.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnProcesarAjuste.ForeColor = System.Drawing.Color.Black
        Me.btnProcesarAjuste.IconChar = FontAwesome.Sharp.IconChar.Running
        Me.btnProcesarAjuste.IconColor = System.Drawing.Color.Black
        Me.btnProcesarAjuste.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnProcesarAjuste.IconSize = 28
        Me.btnProcesarAjuste.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnProcesarAjuste.Location = New System.Drawing.Point(623, 210)
        Me.btnProcesarAjuste.Name = "btnProcesarAjuste"
        Me.btnProcesarAjuste.Size = New System.Drawing.Size(94, 40)
        Me.btnProcesarAjuste.TabIndex = 28
        Me.btnProcesarAjuste.Text = "Procesar"
        Me.btnProcesarAjuste.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnProcesarAjuste.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnProcesarAjuste.UseVisualStyleBackColor = True
        '
        'btnAplicarAjuste
        '
        Me.btnAplicarAjuste.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnAplicarAjuste.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAplicarAjuste.ForeColor = System.Drawing.Color.Black
        Me.btnAplicarAjuste.IconChar = FontAwesome.Sharp.IconChar.Check
        Me.btnAplicarAjuste.IconColor = System.Drawing.Color.Black
        Me.btnAplicarAjuste.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnAplicarAjuste.IconSize = 28
        Me.btnAplicarAjuste.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAplicarAjuste.Location = New System.Drawing.Point(623, 454)
        Me.btnAplicarAjuste.Name = "btnAplicarAjuste"
        Me.btnAplicarAjuste.Size = New System.Drawing.Size(94, 40)
        Me.btnAplicarAjuste.TabIndex = 30
        Me.btnAplicarAjuste.Text = "Aplicar"
        Me.btnAplicarAjuste.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAplicarAjuste.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAplicarAjuste.UseVisualStyleBackColor = True
        '
        'lvAjuste
        '
        Me.lvAjuste.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvAjuste.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader25, Me.ColumnHeader26})
        Me.lvAjuste.FullRowSelect = True
        Me.lvAjuste.HideSelection = False
        Me.lvAjuste.Location = New System.Drawing.Point(3, 275)
        Me.lvAjuste.MultiSelect = False
        Me.lvAjuste.Name = "lvAjuste"
        Me.lvAjuste.Size = New System.Drawing.Size(611, 219)
        Me.lvAjuste.TabIndex = 29
        Me.lvAjuste.UseCompatibleStateImageBehavior = False
        Me.lvAjuste.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader25
        '
        Me.ColumnHeader25.Text = "NumLinea"
        Me.ColumnHeader25.Width = 104
        '
        'ColumnHeader26
        '
        Me.ColumnHeader26.Text = "Cantidad"
        Me.ColumnHeader26.Width = 175
        '
        'txtAjuste
        '
        Me.txtAjuste.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAjuste.Location = New System.Drawing.Point(3, 60)
        Me.txtAjuste.MaxLength = 120000
        Me.txtAjuste.Multiline = True
        Me.txtAjuste.Name = "txtAjuste"
        Me.txtAjuste.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAjuste.Size = New System.Drawing.Size(611, 190)
        Me.txtAjuste.TabIndex = 27
        '
        'tpPesoNeto
        '
        Me.tpPesoNeto.Controls.Add(Me.btnProcesarPesoNeto)
        Me.tpPesoNeto.Controls.Add(Me.btnAplicarPesoNeto)
        Me.tpPesoNeto.Controls.Add(Me.lvPesoNeto)
        Me.tpPesoNeto.Controls.Add(Me.txtPesoNeto)
        Me.tpPesoNeto.Location = New System.Drawing.Point(4, 22)
        Me.tpPesoNeto.Name = "tpPesoNeto"
        Me.tpPesoNeto.Padding = New System.Windows.Forms.Padding(3)
        Me.tpPesoNeto.Size = New System.Drawing.Size(725, 547)
        Me.tpPesoNeto.TabIndex = 6
        Me.tpPesoNeto.Text = "Peso Neto"
        Me.tpPesoNeto.UseVisualStyleBackColor = True
        '
        'btnProcesarPesoNeto
        '
        Me.btnProcesarPesoNeto.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnProcesarPesoNeto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnProcesarPesoNeto.ForeColor = System.Drawing.Color.Black
        Me.btnProcesarPesoNeto.IconChar = FontAwesome.Sharp.IconChar.Running
        Me.btnProcesarPesoNeto.IconColor = System.Drawing.Color.Black
        Me.btnProcesarPesoNeto.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnProcesarPesoNeto.IconSize = 28
        Me.btnProcesarPesoNeto.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnProcesarPesoNeto.Location = New System.Drawing.Point(623, 210)
        Me.btnProcesarPesoNeto.Name = "btnProcesarPesoNeto"
        Me.btnProcesarPesoNeto.Size = New System.Drawing.Size(94, 40)
        Me.btnProcesarPesoNeto.TabIndex = 32
        Me.btnProcesarPesoNeto.Text = "Procesar"
        Me.btnProcesarPesoNeto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnProcesarPesoNeto.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnProcesarPesoNeto.UseVisualStyleBackColor = True
        '
        'btnAplicarPesoNeto
        '
        Me.btnAplicarPesoNeto.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnAplicarPesoNeto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAplicarPesoNeto.ForeColor = System.Drawing.Color.Black
        Me.btnAplicarPesoNeto.IconChar = FontAwesome.Sharp.IconChar.Check
        Me.btnAplicarPesoNeto.IconColor = System.Drawing.Color.Black
        Me.btnAplicarPesoNeto.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnAplicarPesoNeto.IconSize = 28
        Me.btnAplicarPesoNeto.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAplicarPesoNeto.Location = New System.Drawing.Point(623, 454)
        Me.btnAplicarPesoNeto.Name = "btnAplicarPesoNeto"
        Me.btnAplicarPesoNeto.Size = New System.Drawing.Size(94, 40)
        Me.btnAplicarPesoNeto.TabIndex = 34
        Me.btnAplicarPesoNeto.Text = "Aplicar"
        Me.btnAplicarPesoNeto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAplicarPesoNeto.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAplicarPesoNeto.UseVisualStyleBackColor = True
        '
        'lvPesoNeto
        '
        Me.lvPesoNeto.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvPesoNeto.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader28, Me.ColumnHeader29})
        Me.lvPesoNeto.FullRowSelect = True
        Me.lvPesoNeto.HideSelection = False
        Me.lvPesoNeto.Location = New System.Drawing.Point(3, 275)
        Me.lvPesoNeto.MultiSelect = False
        Me.lvPesoNeto.Name = "lvPesoNeto"
        Me.lvPesoNeto.Size = New System.Drawing.Size(611, 219)
        Me.lvPesoNeto.TabIndex = 33
        Me.lvPesoNeto.UseCompatibleStateImageBehavior = False
        Me.lvPesoNeto.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader28
        '
        Me.ColumnHeader28.Text = "NumLinea"
        Me.ColumnHeader28.Width = 104
        '
        'ColumnHeader29
        '
        Me.ColumnHeader29.Text = "Peso Neto"
        Me.ColumnHeader29.Width = 123
        '
        'txtPesoNeto
        '
        Me.txtPesoNeto.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPesoNeto.Location = New System.Drawing.Point(3, 60)
        Me.txtPesoNeto.MaxLength = 120000
        Me.txtPesoNeto.Multiline = True
        Me.txtPesoNeto.Name = "txtPesoNeto"
        Me.txtPesoNeto.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPesoNeto.Size = New System.Drawing.Size(611, 190)
        Me.txtPesoNeto.TabIndex = 31
        '
        'UpdateCsv
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(733, 573)
        Me.Controls.Add(Me.tpCancelaciones)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "UpdateCsv"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Modificar Csv"
        Me.tpCancelaciones.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.tpPac.ResumeLayout(False)
        Me.tpPac.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.tbFacturas.ResumeLayout(False)
        Me.tbFacturas.PerformLayout()
        Me.tpCPL.ResumeLayout(False)
        Me.tpCPL.PerformLayout()
        Me.tpDocumentos.ResumeLayout(False)
        Me.tpDocumentos.PerformLayout()
        Me.tpAjuste.ResumeLayout(False)
        Me.tpAjuste.PerformLayout()
        Me.tpPesoNeto.ResumeLayout(False)
        Me.tpPesoNeto.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tpCancelaciones As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents lvAutoliq As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtAutoLiq As System.Windows.Forms.TextBox
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents tpPac As System.Windows.Forms.TabPage
    Friend WithEvents lvPac As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtPac As System.Windows.Forms.TextBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents lvCancelaciones As System.Windows.Forms.ListView
    Friend WithEvents txtCancelaciones As System.Windows.Forms.TextBox
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader18 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader19 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader20 As System.Windows.Forms.ColumnHeader
    Friend WithEvents tbFacturas As System.Windows.Forms.TabPage
    Friend WithEvents lvFacturas As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader21 As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtFacturas As System.Windows.Forms.TextBox
    Friend WithEvents btnAplicarAuto As FontAwesome.Sharp.IconButton
    Friend WithEvents btnAplicarPac As FontAwesome.Sharp.IconButton
    Friend WithEvents btnAplicarCancelaciones As FontAwesome.Sharp.IconButton
    Friend WithEvents btnAplicarFacturas As FontAwesome.Sharp.IconButton
    Friend WithEvents btnProcesarFacturas As FontAwesome.Sharp.IconButton
    Friend WithEvents btnProcesarCancelaciones As FontAwesome.Sharp.IconButton
    Friend WithEvents btnProcesarPac As FontAwesome.Sharp.IconButton
    Friend WithEvents btnProcesarAuto As FontAwesome.Sharp.IconButton
    Friend WithEvents tpCPL As System.Windows.Forms.TabPage
    Friend WithEvents btnProcesarCPL As FontAwesome.Sharp.IconButton
    Friend WithEvents btnAplicarCPL As FontAwesome.Sharp.IconButton
    Friend WithEvents lvCPL As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader22 As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtCPL As System.Windows.Forms.TextBox
    Friend WithEvents ColumnHeader23 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader24 As System.Windows.Forms.ColumnHeader
    Friend WithEvents tpAjuste As System.Windows.Forms.TabPage
    Friend WithEvents btnProcesarAjuste As FontAwesome.Sharp.IconButton
    Friend WithEvents btnAplicarAjuste As FontAwesome.Sharp.IconButton
    Friend WithEvents lvAjuste As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader25 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader26 As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtAjuste As System.Windows.Forms.TextBox
    Friend WithEvents tpPesoNeto As System.Windows.Forms.TabPage
    Friend WithEvents btnProcesarPesoNeto As FontAwesome.Sharp.IconButton
    Friend WithEvents btnAplicarPesoNeto As FontAwesome.Sharp.IconButton
    Friend WithEvents lvPesoNeto As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader28 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader29 As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtPesoNeto As System.Windows.Forms.TextBox
    Friend WithEvents rbDed As System.Windows.Forms.RadioButton
    Friend WithEvents rbInc As System.Windows.Forms.RadioButton
    Friend WithEvents btnEstampillas As FontAwesome.Sharp.IconButton
    Friend WithEvents tpDocumentos As System.Windows.Forms.TabPage
    Friend WithEvents btnProcesarDocumentos As FontAwesome.Sharp.IconButton
    Friend WithEvents btnAplicarDocumentos As FontAwesome.Sharp.IconButton
    Friend WithEvents lvDocumentos As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader27 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader30 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader32 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader31 As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtDocumentos As System.Windows.Forms.TextBox
End Class
