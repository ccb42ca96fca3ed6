<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MOASIMIs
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MOASIMIs))
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.btnShowStatus = New FontAwesome.Sharp.IconButton()
        Me.lblIntervencion = New System.Windows.Forms.Label()
        Me.cboIntervencion = New System.Windows.Forms.ComboBox()
        Me.btnPresentarLNA = New FontAwesome.Sharp.IconButton()
        Me.txtIDDT = New System.Windows.Forms.TextBox()
        Me.lblIdent = New System.Windows.Forms.Label()
        Me.lblFechaUltimaActualizacion = New System.Windows.Forms.Label()
        Me.lblFecha = New System.Windows.Forms.Label()
        Me.cboImporter = New System.Windows.Forms.ComboBox()
        Me.btnExport = New FontAwesome.Sharp.IconButton()
        Me.lblFilter = New System.Windows.Forms.Label()
        Me.txtFilter = New System.Windows.Forms.TextBox()
        Me.btnConsultar = New FontAwesome.Sharp.IconButton()
        Me.cboEstado = New System.Windows.Forms.ComboBox()
        Me.lblEstado = New System.Windows.Forms.Label()
        Me.cboAduana = New System.Windows.Forms.ComboBox()
        Me.lblAdu = New System.Windows.Forms.Label()
        Me.lvSIMI = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader20 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader21 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader22 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader23 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader24 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader16 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader19 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader17 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader18 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader25 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader26 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.FechaSolicitudProrroga = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.EstadoSolicitudProrroga = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.CodigoTramiteProrroga = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Observaciones = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lblImpo = New System.Windows.Forms.Label()
        Me.dtpFHasta = New System.Windows.Forms.DateTimePicker()
        Me.lblFHasta = New System.Windows.Forms.Label()
        Me.lblCuitDesp = New System.Windows.Forms.Label()
        Me.lblDesp = New System.Windows.Forms.Label()
        Me.dtpFDesde = New System.Windows.Forms.DateTimePicker()
        Me.lblFDesde = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.ValidationManager1 = New WelbeTo.ValidationManager(Me.components)
        Me.RequiredValidator1 = New WelbeTo.RequiredValidator(Me.components)
        Me.TextboxValidator1 = New WelbeTo.TextboxValidator(Me.components)
        Me.TabPage1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.Controls.Add(Me.btnShowStatus)
        Me.TabPage1.Controls.Add(Me.lblIntervencion)
        Me.TabPage1.Controls.Add(Me.cboIntervencion)
        Me.TabPage1.Controls.Add(Me.btnPresentarLNA)
        Me.TabPage1.Controls.Add(Me.txtIDDT)
        Me.TabPage1.Controls.Add(Me.lblIdent)
        Me.TabPage1.Controls.Add(Me.lblFechaUltimaActualizacion)
        Me.TabPage1.Controls.Add(Me.lblFecha)
        Me.TabPage1.Controls.Add(Me.cboImporter)
        Me.TabPage1.Controls.Add(Me.btnExport)
        Me.TabPage1.Controls.Add(Me.lblFilter)
        Me.TabPage1.Controls.Add(Me.txtFilter)
        Me.TabPage1.Controls.Add(Me.btnConsultar)
        Me.TabPage1.Controls.Add(Me.cboEstado)
        Me.TabPage1.Controls.Add(Me.lblEstado)
        Me.TabPage1.Controls.Add(Me.cboAduana)
        Me.TabPage1.Controls.Add(Me.lblAdu)
        Me.TabPage1.Controls.Add(Me.lvSIMI)
        Me.TabPage1.Controls.Add(Me.lblImpo)
        Me.TabPage1.Controls.Add(Me.dtpFHasta)
        Me.TabPage1.Controls.Add(Me.lblFHasta)
        Me.TabPage1.Controls.Add(Me.lblCuitDesp)
        Me.TabPage1.Controls.Add(Me.lblDesp)
        Me.TabPage1.Controls.Add(Me.dtpFDesde)
        Me.TabPage1.Controls.Add(Me.lblFDesde)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.TabPage1, True)
        Me.RequiredValidator1.SetDisplayName(Me.TabPage1, "")
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.RequiredValidator1.SetRequired(Me.TabPage1, False)
        Me.TabPage1.Size = New System.Drawing.Size(725, 547)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "SIMIs:"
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
        Me.btnShowStatus.Location = New System.Drawing.Point(9, 504)
        Me.btnShowStatus.Name = "btnShowStatus"
        Me.btnShowStatus.Size = New System.Drawing.Size(153, 40)
        Me.btnShowStatus.TabIndex = 27
        Me.btnShowStatus.Text = "Ver Alertas"
        Me.btnShowStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnShowStatus.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnShowStatus.UseVisualStyleBackColor = True
        '
        'lblIntervencion
        '
        Me.lblIntervencion.AutoSize = True
        Me.lblIntervencion.ForeColor = System.Drawing.Color.Black
        Me.lblIntervencion.Location = New System.Drawing.Point(270, 173)
        Me.lblIntervencion.Name = "lblIntervencion"
        Me.lblIntervencion.Size = New System.Drawing.Size(69, 13)
        Me.lblIntervencion.TabIndex = 25
        Me.lblIntervencion.Text = "Intervención:"
        '
        'cboIntervencion
        '
        Me.cboIntervencion.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboIntervencion.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.cboIntervencion, True)
        Me.RequiredValidator1.SetDisplayName(Me.cboIntervencion, "")
        Me.cboIntervencion.Enabled = False
        Me.cboIntervencion.FormattingEnabled = True
        Me.cboIntervencion.Location = New System.Drawing.Point(411, 170)
        Me.cboIntervencion.MaxDropDownItems = 20
        Me.cboIntervencion.Name = "cboIntervencion"
        Me.RequiredValidator1.SetRequired(Me.cboIntervencion, False)
        Me.cboIntervencion.Size = New System.Drawing.Size(297, 21)
        Me.cboIntervencion.TabIndex = 26
        '
        'btnPresentarLNA
        '
        Me.btnPresentarLNA.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPresentarLNA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPresentarLNA.ForeColor = System.Drawing.Color.Black
        Me.btnPresentarLNA.IconChar = FontAwesome.Sharp.IconChar.PaperPlane
        Me.btnPresentarLNA.IconColor = System.Drawing.Color.Black
        Me.btnPresentarLNA.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnPresentarLNA.IconSize = 28
        Me.btnPresentarLNA.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPresentarLNA.Location = New System.Drawing.Point(497, 504)
        Me.btnPresentarLNA.Name = "btnPresentarLNA"
        Me.btnPresentarLNA.Size = New System.Drawing.Size(116, 40)
        Me.btnPresentarLNA.TabIndex = 21
        Me.btnPresentarLNA.Text = "Presentar LNA"
        Me.btnPresentarLNA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPresentarLNA.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPresentarLNA.UseVisualStyleBackColor = True
        '
        'txtIDDT
        '
        Me.txtIDDT.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtIDDT, True)
        Me.TextboxValidator1.SetDataType(Me.txtIDDT, WelbeTo.DataTypeConstants.String)
        Me.TextboxValidator1.SetDisplayName(Me.txtIDDT, "Iddt")
        Me.txtIDDT.Location = New System.Drawing.Point(80, 57)
        Me.txtIDDT.MaxLength = 256
        Me.TextboxValidator1.SetMaxValue(Me.txtIDDT, "")
        Me.TextboxValidator1.SetMinValue(Me.txtIDDT, "")
        Me.txtIDDT.Multiline = True
        Me.txtIDDT.Name = "txtIDDT"
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtIDDT, "El IDDT debe tener el formato XXXX-XXXXXXXXXXXXXXXXXXXXXXXX (24 digitos)!")
        Me.TextboxValidator1.SetRegularExpression(Me.txtIDDT, "")
        Me.TextboxValidator1.SetRequired(Me.txtIDDT, False)
        Me.txtIDDT.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtIDDT.Size = New System.Drawing.Size(124, 148)
        Me.txtIDDT.TabIndex = 6
        '
        'lblIdent
        '
        Me.lblIdent.AutoSize = True
        Me.lblIdent.Location = New System.Drawing.Point(6, 60)
        Me.lblIdent.Name = "lblIdent"
        Me.lblIdent.Size = New System.Drawing.Size(68, 13)
        Me.lblIdent.TabIndex = 5
        Me.lblIdent.Text = "Identificador:"
        '
        'lblFechaUltimaActualizacion
        '
        Me.lblFechaUltimaActualizacion.AutoSize = True
        Me.lblFechaUltimaActualizacion.Font = New System.Drawing.Font("Times New Roman", 8.25!)
        Me.lblFechaUltimaActualizacion.Location = New System.Drawing.Point(571, 15)
        Me.lblFechaUltimaActualizacion.Name = "lblFechaUltimaActualizacion"
        Me.lblFechaUltimaActualizacion.Size = New System.Drawing.Size(118, 13)
        Me.lblFechaUltimaActualizacion.TabIndex = 4
        Me.lblFechaUltimaActualizacion.Text = "Última actualización:"
        Me.lblFechaUltimaActualizacion.Visible = False
        '
        'lblFecha
        '
        Me.lblFecha.AutoSize = True
        Me.lblFecha.Location = New System.Drawing.Point(413, 15)
        Me.lblFecha.Name = "lblFecha"
        Me.lblFecha.Size = New System.Drawing.Size(138, 13)
        Me.lblFecha.TabIndex = 3
        Me.lblFecha.Text = "Lista de SIMIs al dia de la fecha:"
        Me.lblFecha.Visible = False
        '
        'cboImporter
        '
        Me.cboImporter.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboImporter.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.cboImporter, True)
        Me.RequiredValidator1.SetDisplayName(Me.cboImporter, "Importador")
        Me.cboImporter.FormattingEnabled = True
        Me.cboImporter.Location = New System.Drawing.Point(411, 106)
        Me.cboImporter.MaxDropDownItems = 20
        Me.cboImporter.Name = "cboImporter"
        Me.RequiredValidator1.SetRequired(Me.cboImporter, False)
        Me.cboImporter.Size = New System.Drawing.Size(297, 21)
        Me.cboImporter.TabIndex = 14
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
        Me.btnExport.Location = New System.Drawing.Point(9, 212)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(47, 36)
        Me.btnExport.TabIndex = 17
        Me.btnExport.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnExport.UseVisualStyleBackColor = True
        '
        'lblFilter
        '
        Me.lblFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFilter.AutoSize = True
        Me.lblFilter.ForeColor = System.Drawing.Color.Black
        Me.lblFilter.Location = New System.Drawing.Point(516, 230)
        Me.lblFilter.Name = "lblFilter"
        Me.lblFilter.Size = New System.Drawing.Size(35, 13)
        Me.lblFilter.TabIndex = 18
        Me.lblFilter.Text = "Filtro:"
        '
        'txtFilter
        '
        Me.txtFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFilter.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtFilter, True)
        Me.TextboxValidator1.SetDataType(Me.txtFilter, WelbeTo.DataTypeConstants.String)
        Me.TextboxValidator1.SetDisplayName(Me.txtFilter, "")
        Me.txtFilter.ForeColor = System.Drawing.Color.Black
        Me.txtFilter.Location = New System.Drawing.Point(575, 228)
        Me.txtFilter.MaxLength = 30
        Me.TextboxValidator1.SetMaxValue(Me.txtFilter, "")
        Me.TextboxValidator1.SetMinValue(Me.txtFilter, "")
        Me.txtFilter.Name = "txtFilter"
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtFilter, "")
        Me.TextboxValidator1.SetRegularExpression(Me.txtFilter, "")
        Me.TextboxValidator1.SetRequired(Me.txtFilter, False)
        Me.txtFilter.Size = New System.Drawing.Size(143, 20)
        Me.txtFilter.TabIndex = 19
        '
        'btnConsultar
        '
        Me.btnConsultar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnConsultar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConsultar.ForeColor = System.Drawing.Color.Black
        Me.btnConsultar.IconChar = FontAwesome.Sharp.IconChar.Eye
        Me.btnConsultar.IconColor = System.Drawing.Color.Black
        Me.btnConsultar.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnConsultar.IconSize = 28
        Me.btnConsultar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnConsultar.Location = New System.Drawing.Point(619, 504)
        Me.btnConsultar.Name = "btnConsultar"
        Me.btnConsultar.Size = New System.Drawing.Size(99, 40)
        Me.btnConsultar.TabIndex = 22
        Me.btnConsultar.Text = "Consultar"
        Me.btnConsultar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnConsultar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnConsultar.UseVisualStyleBackColor = True
        '
        'cboEstado
        '
        Me.cboEstado.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboEstado.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.cboEstado, True)
        Me.RequiredValidator1.SetDisplayName(Me.cboEstado, "Estado")
        Me.cboEstado.Enabled = False
        Me.cboEstado.FormattingEnabled = True
        Me.cboEstado.Location = New System.Drawing.Point(411, 138)
        Me.cboEstado.MaxDropDownItems = 20
        Me.cboEstado.Name = "cboEstado"
        Me.RequiredValidator1.SetRequired(Me.cboEstado, False)
        Me.cboEstado.Size = New System.Drawing.Size(297, 21)
        Me.cboEstado.TabIndex = 16
        '
        'lblEstado
        '
        Me.lblEstado.AutoSize = True
        Me.lblEstado.ForeColor = System.Drawing.Color.Black
        Me.lblEstado.Location = New System.Drawing.Point(270, 141)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(43, 13)
        Me.lblEstado.TabIndex = 15
        Me.lblEstado.Text = "Estado:"
        '
        'cboAduana
        '
        Me.cboAduana.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboAduana.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.cboAduana, True)
        Me.RequiredValidator1.SetDisplayName(Me.cboAduana, "Aduana")
        Me.cboAduana.Enabled = False
        Me.cboAduana.FormattingEnabled = True
        Me.cboAduana.Location = New System.Drawing.Point(411, 72)
        Me.cboAduana.MaxDropDownItems = 20
        Me.cboAduana.Name = "cboAduana"
        Me.RequiredValidator1.SetRequired(Me.cboAduana, False)
        Me.cboAduana.Size = New System.Drawing.Size(297, 21)
        Me.cboAduana.TabIndex = 12
        '
        'lblAdu
        '
        Me.lblAdu.AutoSize = True
        Me.lblAdu.ForeColor = System.Drawing.Color.Black
        Me.lblAdu.Location = New System.Drawing.Point(270, 75)
        Me.lblAdu.Name = "lblAdu"
        Me.lblAdu.Size = New System.Drawing.Size(47, 13)
        Me.lblAdu.TabIndex = 11
        Me.lblAdu.Text = "Aduana:"
        '
        'lvSIMI
        '
        Me.lvSIMI.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvSIMI.CheckBoxes = True
        Me.lvSIMI.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader5, Me.ColumnHeader20, Me.ColumnHeader21, Me.ColumnHeader22, Me.ColumnHeader23, Me.ColumnHeader24, Me.ColumnHeader6, Me.ColumnHeader10, Me.ColumnHeader7, Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader16, Me.ColumnHeader19, Me.ColumnHeader17, Me.ColumnHeader18, Me.ColumnHeader4, Me.ColumnHeader9, Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader8, Me.ColumnHeader25, Me.ColumnHeader13, Me.ColumnHeader26, Me.FechaSolicitudProrroga, Me.EstadoSolicitudProrroga, Me.CodigoTramiteProrroga, Me.Observaciones})
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.lvSIMI, True)
        Me.RequiredValidator1.SetDisplayName(Me.lvSIMI, "")
        Me.lvSIMI.FullRowSelect = True
        Me.lvSIMI.HideSelection = False
        Me.lvSIMI.Location = New System.Drawing.Point(8, 254)
        Me.lvSIMI.MultiSelect = False
        Me.lvSIMI.Name = "lvSIMI"
        Me.RequiredValidator1.SetRequired(Me.lvSIMI, False)
        Me.lvSIMI.ShowItemToolTips = True
        Me.lvSIMI.Size = New System.Drawing.Size(709, 245)
        Me.lvSIMI.TabIndex = 20
        Me.lvSIMI.UseCompatibleStateImageBehavior = False
        Me.lvSIMI.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Iddt"
        Me.ColumnHeader1.Width = 132
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Importador"
        Me.ColumnHeader2.Width = 90
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Estado"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader3.Width = 116
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Vto. SIMI"
        Me.ColumnHeader5.Width = 105
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Text = "Art. 128 Días Pend."
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = "Art. 128 Cant. Pend."
        '
        'ColumnHeader22
        '
        Me.ColumnHeader22.Text = "Art. 130 Días Pend."
        '
        'ColumnHeader23
        '
        Me.ColumnHeader23.Text = "Art. 130 Cant. Pend."
        '
        'ColumnHeader24
        '
        Me.ColumnHeader24.Text = "Etapa" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "del proceso"
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Vto. LNA"
        Me.ColumnHeader6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader6.Width = 118
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Días Dife."
        Me.ColumnHeader10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader10.Width = 80
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Vto. LA"
        Me.ColumnHeader7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader7.Width = 119
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Días Dife."
        Me.ColumnHeader11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader11.Width = 80
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Presentación S/L"
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "Fecha M.L.C. (001)"
        Me.ColumnHeader16.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader16.Width = 119
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = "Plazo M.L.C."
        Me.ColumnHeader19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader19.Width = 80
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "Fecha M.L.C. Def."
        Me.ColumnHeader17.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader17.Width = 119
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "Plazo M.L.C. Def."
        Me.ColumnHeader18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader18.Width = 80
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Fecha Oficialización"
        Me.ColumnHeader4.Width = 100
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Cant. Pend."
        Me.ColumnHeader9.Width = 75
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "FOB Total (u$s)"
        Me.ColumnHeader14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader14.Width = 95
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "CV"
        Me.ColumnHeader15.Width = 132
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Vto. DJCP"
        Me.ColumnHeader8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader8.Width = 114
        '
        'ColumnHeader25
        '
        Me.ColumnHeader25.Text = "Días Dife."
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "Vto. BCRA"
        Me.ColumnHeader13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader13.Width = 119
        '
        'ColumnHeader26
        '
        Me.ColumnHeader26.Text = "Fecha última" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "actualización"
        Me.ColumnHeader26.Width = 100
        '
        'FechaSolicitudProrroga
        '
        Me.FechaSolicitudProrroga.Text = "Fecha Presentación Prórroga"
        Me.FechaSolicitudProrroga.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.FechaSolicitudProrroga.Width = 80
        '
        'EstadoSolicitudProrroga
        '
        Me.EstadoSolicitudProrroga.Text = "Estado"
        Me.EstadoSolicitudProrroga.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CodigoTramiteProrroga
        '
        Me.CodigoTramiteProrroga.Text = "Nro. Trámite Prórroga"
        Me.CodigoTramiteProrroga.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CodigoTramiteProrroga.Width = 80
        '
        'Observaciones
        '
        Me.Observaciones.Text = "Observaciones"
        Me.Observaciones.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Observaciones.Width = 100
        '
        'lblImpo
        '
        Me.lblImpo.AutoSize = True
        Me.lblImpo.Location = New System.Drawing.Point(270, 109)
        Me.lblImpo.Name = "lblImpo"
        Me.lblImpo.Size = New System.Drawing.Size(60, 13)
        Me.lblImpo.TabIndex = 13
        Me.lblImpo.Text = "Importador:"
        '
        'dtpFHasta
        '
        Me.dtpFHasta.CustomFormat = "dd/MM/yyyy"
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.dtpFHasta, True)
        Me.RequiredValidator1.SetDisplayName(Me.dtpFHasta, "")
        Me.dtpFHasta.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFHasta.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.dtpFHasta.Location = New System.Drawing.Point(605, 41)
        Me.dtpFHasta.MaxDate = New Date(3000, 12, 31, 0, 0, 0, 0)
        Me.dtpFHasta.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtpFHasta.Name = "dtpFHasta"
        Me.RequiredValidator1.SetRequired(Me.dtpFHasta, False)
        Me.dtpFHasta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dtpFHasta.Size = New System.Drawing.Size(103, 20)
        Me.dtpFHasta.TabIndex = 10
        Me.dtpFHasta.Value = New Date(2020, 3, 30, 0, 0, 0, 0)
        '
        'lblFHasta
        '
        Me.lblFHasta.AutoSize = True
        Me.lblFHasta.Location = New System.Drawing.Point(530, 44)
        Me.lblFHasta.Name = "lblFHasta"
        Me.lblFHasta.Size = New System.Drawing.Size(69, 13)
        Me.lblFHasta.TabIndex = 9
        Me.lblFHasta.Text = "Fecha Hasta:"
        '
        'lblCuitDesp
        '
        Me.lblCuitDesp.AutoSize = True
        Me.lblCuitDesp.Location = New System.Drawing.Point(146, 15)
        Me.lblCuitDesp.Name = "lblCuitDesp"
        Me.lblCuitDesp.Size = New System.Drawing.Size(23, 13)
        Me.lblCuitDesp.TabIndex = 2
        Me.lblCuitDesp.Text = "Cuit"
        Me.lblCuitDesp.Visible = False
        '
        'lblDesp
        '
        Me.lblDesp.AutoSize = True
        Me.lblDesp.Location = New System.Drawing.Point(6, 15)
        Me.lblDesp.Name = "lblDesp"
        Me.lblDesp.Size = New System.Drawing.Size(95, 13)
        Me.lblDesp.TabIndex = 1
        Me.lblDesp.Text = "Despachante de:"
        '
        'dtpFDesde
        '
        Me.dtpFDesde.CustomFormat = "dd/MM/yyyy"
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.dtpFDesde, True)
        Me.RequiredValidator1.SetDisplayName(Me.dtpFDesde, "")
        Me.dtpFDesde.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFDesde.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.dtpFDesde.Location = New System.Drawing.Point(411, 41)
        Me.dtpFDesde.MaxDate = New Date(3000, 12, 31, 0, 0, 0, 0)
        Me.dtpFDesde.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtpFDesde.Name = "dtpFDesde"
        Me.RequiredValidator1.SetRequired(Me.dtpFDesde, False)
        Me.dtpFDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dtpFDesde.Size = New System.Drawing.Size(103, 20)
        Me.dtpFDesde.TabIndex = 8
        Me.dtpFDesde.Value = New Date(2020, 3, 30, 0, 0, 0, 0)
        '
        'lblFDesde
        '
        Me.lblFDesde.AutoSize = True
        Me.lblFDesde.Location = New System.Drawing.Point(270, 44)
        Me.lblFDesde.Name = "lblFDesde"
        Me.lblFDesde.Size = New System.Drawing.Size(135, 13)
        Me.lblFDesde.TabIndex = 7
        Me.lblFDesde.Text = "Fecha Presentación Desde:"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(733, 573)
        Me.TabControl1.TabIndex = 0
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
        'MOASIMIs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(733, 573)
        Me.Controls.Add(Me.TabControl1)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me, True)
        Me.RequiredValidator1.SetDisplayName(Me, "")
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "MOASIMIs"
        Me.RequiredValidator1.SetRequired(Me, False)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SIMIs recibidos por la Aduana"
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ValidationManager1 As WelbeTo.ValidationManager
    Friend WithEvents RequiredValidator1 As WelbeTo.RequiredValidator
    Friend WithEvents TextboxValidator1 As WelbeTo.TextboxValidator
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents lvSIMI As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblImpo As System.Windows.Forms.Label
    Friend WithEvents dtpFHasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblFHasta As System.Windows.Forms.Label
    Friend WithEvents lblCuitDesp As System.Windows.Forms.Label
    Friend WithEvents lblDesp As System.Windows.Forms.Label
    Friend WithEvents dtpFDesde As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblFDesde As System.Windows.Forms.Label
    Friend WithEvents cboEstado As System.Windows.Forms.ComboBox
    Friend WithEvents lblEstado As System.Windows.Forms.Label
    Friend WithEvents cboAduana As System.Windows.Forms.ComboBox
    Friend WithEvents lblAdu As System.Windows.Forms.Label
    Friend WithEvents btnConsultar As FontAwesome.Sharp.IconButton
    Friend WithEvents lblFilter As System.Windows.Forms.Label
    Friend WithEvents txtFilter As System.Windows.Forms.TextBox
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnExport As FontAwesome.Sharp.IconButton
    Friend WithEvents cboImporter As System.Windows.Forms.ComboBox
    Friend WithEvents lblFechaUltimaActualizacion As System.Windows.Forms.Label
    Friend WithEvents lblFecha As System.Windows.Forms.Label
    Friend WithEvents txtIDDT As System.Windows.Forms.TextBox
    Friend WithEvents lblIdent As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnPresentarLNA As FontAwesome.Sharp.IconButton
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader19 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader18 As System.Windows.Forms.ColumnHeader
    Friend WithEvents FechaSolicitudProrroga As System.Windows.Forms.ColumnHeader
    Friend WithEvents EstadoSolicitudProrroga As System.Windows.Forms.ColumnHeader
    Friend WithEvents CodigoTramiteProrroga As System.Windows.Forms.ColumnHeader
    Friend WithEvents Observaciones As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblIntervencion As System.Windows.Forms.Label
    Friend WithEvents cboIntervencion As System.Windows.Forms.ComboBox
    Friend WithEvents ColumnHeader20 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader21 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader22 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader23 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader24 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader25 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader26 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnShowStatus As FontAwesome.Sharp.IconButton
End Class
