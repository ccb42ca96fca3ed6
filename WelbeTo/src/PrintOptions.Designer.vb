<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrintOptions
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.lblNombre = New System.Windows.Forms.Label()
        Me.btnPDF = New FontAwesome.Sharp.IconButton()
        Me.btnPrint = New FontAwesome.Sharp.IconButton()
        Me.txtReferencia2 = New System.Windows.Forms.TextBox()
        Me.txtReferencia1 = New System.Windows.Forms.TextBox()
        Me.lblReferencia1 = New System.Windows.Forms.Label()
        Me.lblReferencia2 = New System.Windows.Forms.Label()
        Me.lblOperacion = New System.Windows.Forms.Label()
        Me.gbParciales = New System.Windows.Forms.GroupBox()
        Me.cboParcialHasta = New System.Windows.Forms.ComboBox()
        Me.cboParcialInicial = New System.Windows.Forms.ComboBox()
        Me.lblParcialHasta = New System.Windows.Forms.Label()
        Me.lblParcialInicial = New System.Windows.Forms.Label()
        Me.gbHojas = New System.Windows.Forms.GroupBox()
        Me.rbPrimera = New System.Windows.Forms.RadioButton()
        Me.rbItems = New System.Windows.Forms.RadioButton()
        Me.rbTodas = New System.Windows.Forms.RadioButton()
        Me.txtHasta = New System.Windows.Forms.TextBox()
        Me.txtDesde = New System.Windows.Forms.TextBox()
        Me.lblDesde = New System.Windows.Forms.Label()
        Me.lblHasta = New System.Windows.Forms.Label()
        Me.lblPrinter = New System.Windows.Forms.Label()
        Me.cboPrinter = New System.Windows.Forms.ComboBox()
        Me.PanelTitle = New System.Windows.Forms.Panel()
        Me.lblFormTitle = New System.Windows.Forms.Label()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.TimerBringToFront = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1.SuspendLayout()
        Me.gbParciales.SuspendLayout()
        Me.gbHojas.SuspendLayout()
        Me.PanelTitle.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.txtName)
        Me.Panel1.Controls.Add(Me.lblNombre)
        Me.Panel1.Controls.Add(Me.btnPDF)
        Me.Panel1.Controls.Add(Me.btnPrint)
        Me.Panel1.Controls.Add(Me.txtReferencia2)
        Me.Panel1.Controls.Add(Me.txtReferencia1)
        Me.Panel1.Controls.Add(Me.lblReferencia1)
        Me.Panel1.Controls.Add(Me.lblReferencia2)
        Me.Panel1.Controls.Add(Me.lblOperacion)
        Me.Panel1.Controls.Add(Me.gbParciales)
        Me.Panel1.Controls.Add(Me.gbHojas)
        Me.Panel1.Controls.Add(Me.lblPrinter)
        Me.Panel1.Controls.Add(Me.cboPrinter)
        Me.Panel1.Controls.Add(Me.PanelTitle)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(344, 437)
        Me.Panel1.TabIndex = 0
        '
        'txtName
        '
        Me.txtName.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtName.ForeColor = System.Drawing.Color.Black
        Me.txtName.Location = New System.Drawing.Point(63, 285)
        Me.txtName.MaxLength = 100
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(271, 20)
        Me.txtName.TabIndex = 21
        '
        'lblNombre
        '
        Me.lblNombre.AutoSize = True
        Me.lblNombre.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblNombre.ForeColor = System.Drawing.Color.Black
        Me.lblNombre.Location = New System.Drawing.Point(4, 288)
        Me.lblNombre.Name = "lblNombre"
        Me.lblNombre.Size = New System.Drawing.Size(47, 13)
        Me.lblNombre.TabIndex = 20
        Me.lblNombre.Text = "Nombre:"
        '
        'btnPDF
        '
        Me.btnPDF.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnPDF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPDF.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnPDF.ForeColor = System.Drawing.Color.Black
        Me.btnPDF.IconChar = FontAwesome.Sharp.IconChar.FilePdf
        Me.btnPDF.IconColor = System.Drawing.Color.Black
        Me.btnPDF.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnPDF.IconSize = 28
        Me.btnPDF.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPDF.Location = New System.Drawing.Point(217, 383)
        Me.btnPDF.Name = "btnPDF"
        Me.btnPDF.Size = New System.Drawing.Size(117, 41)
        Me.btnPDF.TabIndex = 27
        Me.btnPDF.Text = "Generar PDF"
        Me.btnPDF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPDF.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPDF.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrint.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnPrint.ForeColor = System.Drawing.Color.Black
        Me.btnPrint.IconChar = FontAwesome.Sharp.IconChar.Print
        Me.btnPrint.IconColor = System.Drawing.Color.Black
        Me.btnPrint.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnPrint.IconSize = 28
        Me.btnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrint.Location = New System.Drawing.Point(120, 383)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(91, 40)
        Me.btnPrint.TabIndex = 26
        Me.btnPrint.Text = "Print "
        Me.btnPrint.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrint.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'txtReferencia2
        '
        Me.txtReferencia2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtReferencia2.ForeColor = System.Drawing.Color.Black
        Me.txtReferencia2.Location = New System.Drawing.Point(183, 343)
        Me.txtReferencia2.MaxLength = 40
        Me.txtReferencia2.Name = "txtReferencia2"
        Me.txtReferencia2.ReadOnly = True
        Me.txtReferencia2.Size = New System.Drawing.Size(150, 20)
        Me.txtReferencia2.TabIndex = 25
        '
        'txtReferencia1
        '
        Me.txtReferencia1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtReferencia1.ForeColor = System.Drawing.Color.Black
        Me.txtReferencia1.Location = New System.Drawing.Point(7, 343)
        Me.txtReferencia1.MaxLength = 40
        Me.txtReferencia1.Name = "txtReferencia1"
        Me.txtReferencia1.Size = New System.Drawing.Size(150, 20)
        Me.txtReferencia1.TabIndex = 23
        '
        'lblReferencia1
        '
        Me.lblReferencia1.AutoSize = True
        Me.lblReferencia1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblReferencia1.ForeColor = System.Drawing.Color.Black
        Me.lblReferencia1.Location = New System.Drawing.Point(4, 327)
        Me.lblReferencia1.Name = "lblReferencia1"
        Me.lblReferencia1.Size = New System.Drawing.Size(71, 13)
        Me.lblReferencia1.TabIndex = 22
        Me.lblReferencia1.Text = "Referencia 1:"
        '
        'lblReferencia2
        '
        Me.lblReferencia2.AutoSize = True
        Me.lblReferencia2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblReferencia2.ForeColor = System.Drawing.Color.Black
        Me.lblReferencia2.Location = New System.Drawing.Point(180, 327)
        Me.lblReferencia2.Name = "lblReferencia2"
        Me.lblReferencia2.Size = New System.Drawing.Size(71, 13)
        Me.lblReferencia2.TabIndex = 24
        Me.lblReferencia2.Text = "Referencia 2:"
        '
        'lblOperacion
        '
        Me.lblOperacion.AutoSize = True
        Me.lblOperacion.Font = New System.Drawing.Font("Segoe UI", 10.25!, System.Drawing.FontStyle.Bold)
        Me.lblOperacion.ForeColor = System.Drawing.Color.Black
        Me.lblOperacion.Location = New System.Drawing.Point(4, 46)
        Me.lblOperacion.Name = "lblOperacion"
        Me.lblOperacion.Size = New System.Drawing.Size(113, 17)
        Me.lblOperacion.TabIndex = 4
        Me.lblOperacion.Text = "Formulario 820"
        '
        'gbParciales
        '
        Me.gbParciales.Controls.Add(Me.cboParcialHasta)
        Me.gbParciales.Controls.Add(Me.cboParcialInicial)
        Me.gbParciales.Controls.Add(Me.lblParcialHasta)
        Me.gbParciales.Controls.Add(Me.lblParcialInicial)
        Me.gbParciales.Location = New System.Drawing.Point(11, 212)
        Me.gbParciales.Name = "gbParciales"
        Me.gbParciales.Size = New System.Drawing.Size(320, 56)
        Me.gbParciales.TabIndex = 15
        Me.gbParciales.TabStop = False
        Me.gbParciales.Text = "Páginas Parciales"
        '
        'cboParcialHasta
        '
        Me.cboParcialHasta.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cboParcialHasta.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboParcialHasta.FormattingEnabled = True
        Me.cboParcialHasta.Location = New System.Drawing.Point(216, 19)
        Me.cboParcialHasta.MaxDropDownItems = 20
        Me.cboParcialHasta.Name = "cboParcialHasta"
        Me.cboParcialHasta.Size = New System.Drawing.Size(56, 21)
        Me.cboParcialHasta.TabIndex = 19
        '
        'cboParcialInicial
        '
        Me.cboParcialInicial.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cboParcialInicial.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboParcialInicial.FormattingEnabled = True
        Me.cboParcialInicial.Location = New System.Drawing.Point(96, 19)
        Me.cboParcialInicial.MaxDropDownItems = 20
        Me.cboParcialInicial.Name = "cboParcialInicial"
        Me.cboParcialInicial.Size = New System.Drawing.Size(56, 21)
        Me.cboParcialInicial.TabIndex = 17
        '
        'lblParcialHasta
        '
        Me.lblParcialHasta.AutoSize = True
        Me.lblParcialHasta.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblParcialHasta.ForeColor = System.Drawing.Color.Black
        Me.lblParcialHasta.Location = New System.Drawing.Point(169, 22)
        Me.lblParcialHasta.Name = "lblParcialHasta"
        Me.lblParcialHasta.Size = New System.Drawing.Size(38, 13)
        Me.lblParcialHasta.TabIndex = 18
        Me.lblParcialHasta.Text = "Hasta:"
        '
        'lblParcialInicial
        '
        Me.lblParcialInicial.AutoSize = True
        Me.lblParcialInicial.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblParcialInicial.ForeColor = System.Drawing.Color.Black
        Me.lblParcialInicial.Location = New System.Drawing.Point(49, 22)
        Me.lblParcialInicial.Name = "lblParcialInicial"
        Me.lblParcialInicial.Size = New System.Drawing.Size(41, 13)
        Me.lblParcialInicial.TabIndex = 16
        Me.lblParcialInicial.Text = "Desde:"
        '
        'gbHojas
        '
        Me.gbHojas.Controls.Add(Me.rbPrimera)
        Me.gbHojas.Controls.Add(Me.rbItems)
        Me.gbHojas.Controls.Add(Me.rbTodas)
        Me.gbHojas.Controls.Add(Me.txtHasta)
        Me.gbHojas.Controls.Add(Me.txtDesde)
        Me.gbHojas.Controls.Add(Me.lblDesde)
        Me.gbHojas.Controls.Add(Me.lblHasta)
        Me.gbHojas.Location = New System.Drawing.Point(11, 118)
        Me.gbHojas.Name = "gbHojas"
        Me.gbHojas.Size = New System.Drawing.Size(320, 83)
        Me.gbHojas.TabIndex = 7
        Me.gbHojas.TabStop = False
        Me.gbHojas.Text = "Hojas"
        '
        'rbPrimera
        '
        Me.rbPrimera.AutoSize = True
        Me.rbPrimera.Location = New System.Drawing.Point(206, 21)
        Me.rbPrimera.Name = "rbPrimera"
        Me.rbPrimera.Size = New System.Drawing.Size(60, 17)
        Me.rbPrimera.TabIndex = 10
        Me.rbPrimera.Text = "Primera"
        Me.rbPrimera.UseVisualStyleBackColor = True
        '
        'rbItems
        '
        Me.rbItems.AutoSize = True
        Me.rbItems.Location = New System.Drawing.Point(137, 21)
        Me.rbItems.Name = "rbItems"
        Me.rbItems.Size = New System.Drawing.Size(50, 17)
        Me.rbItems.TabIndex = 9
        Me.rbItems.Text = "Ítems"
        Me.rbItems.UseVisualStyleBackColor = True
        '
        'rbTodas
        '
        Me.rbTodas.AutoSize = True
        Me.rbTodas.Checked = True
        Me.rbTodas.Location = New System.Drawing.Point(64, 21)
        Me.rbTodas.Name = "rbTodas"
        Me.rbTodas.Size = New System.Drawing.Size(55, 17)
        Me.rbTodas.TabIndex = 8
        Me.rbTodas.TabStop = True
        Me.rbTodas.Text = "Todas"
        Me.rbTodas.UseVisualStyleBackColor = True
        '
        'txtHasta
        '
        Me.txtHasta.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtHasta.ForeColor = System.Drawing.Color.Black
        Me.txtHasta.Location = New System.Drawing.Point(216, 50)
        Me.txtHasta.MaxLength = 3
        Me.txtHasta.Name = "txtHasta"
        Me.txtHasta.Size = New System.Drawing.Size(56, 20)
        Me.txtHasta.TabIndex = 14
        '
        'txtDesde
        '
        Me.txtDesde.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtDesde.ForeColor = System.Drawing.Color.Black
        Me.txtDesde.Location = New System.Drawing.Point(96, 50)
        Me.txtDesde.MaxLength = 3
        Me.txtDesde.Name = "txtDesde"
        Me.txtDesde.Size = New System.Drawing.Size(56, 20)
        Me.txtDesde.TabIndex = 12
        '
        'lblDesde
        '
        Me.lblDesde.AutoSize = True
        Me.lblDesde.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblDesde.ForeColor = System.Drawing.Color.Black
        Me.lblDesde.Location = New System.Drawing.Point(49, 53)
        Me.lblDesde.Name = "lblDesde"
        Me.lblDesde.Size = New System.Drawing.Size(41, 13)
        Me.lblDesde.TabIndex = 11
        Me.lblDesde.Text = "Desde:"
        '
        'lblHasta
        '
        Me.lblHasta.AutoSize = True
        Me.lblHasta.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblHasta.ForeColor = System.Drawing.Color.Black
        Me.lblHasta.Location = New System.Drawing.Point(169, 53)
        Me.lblHasta.Name = "lblHasta"
        Me.lblHasta.Size = New System.Drawing.Size(38, 13)
        Me.lblHasta.TabIndex = 13
        Me.lblHasta.Text = "Hasta:"
        '
        'lblPrinter
        '
        Me.lblPrinter.AutoSize = True
        Me.lblPrinter.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblPrinter.ForeColor = System.Drawing.Color.Black
        Me.lblPrinter.Location = New System.Drawing.Point(4, 88)
        Me.lblPrinter.Name = "lblPrinter"
        Me.lblPrinter.Size = New System.Drawing.Size(61, 13)
        Me.lblPrinter.TabIndex = 5
        Me.lblPrinter.Text = "Impresora:"
        '
        'cboPrinter
        '
        Me.cboPrinter.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cboPrinter.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboPrinter.FormattingEnabled = True
        Me.cboPrinter.Location = New System.Drawing.Point(66, 85)
        Me.cboPrinter.MaxDropDownItems = 20
        Me.cboPrinter.Name = "cboPrinter"
        Me.cboPrinter.Size = New System.Drawing.Size(268, 21)
        Me.cboPrinter.TabIndex = 6
        '
        'PanelTitle
        '
        Me.PanelTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(104, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.PanelTitle.Controls.Add(Me.lblFormTitle)
        Me.PanelTitle.Controls.Add(Me.btnExit)
        Me.PanelTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTitle.Location = New System.Drawing.Point(0, 0)
        Me.PanelTitle.Margin = New System.Windows.Forms.Padding(0, 4, 0, 4)
        Me.PanelTitle.Name = "PanelTitle"
        Me.PanelTitle.Size = New System.Drawing.Size(342, 27)
        Me.PanelTitle.TabIndex = 1
        '
        'lblFormTitle
        '
        Me.lblFormTitle.AutoSize = True
        Me.lblFormTitle.ForeColor = System.Drawing.Color.White
        Me.lblFormTitle.Location = New System.Drawing.Point(8, 8)
        Me.lblFormTitle.Margin = New System.Windows.Forms.Padding(0)
        Me.lblFormTitle.Name = "lblFormTitle"
        Me.lblFormTitle.Size = New System.Drawing.Size(171, 13)
        Me.lblFormTitle.TabIndex = 2
        Me.lblFormTitle.Text = "Opciones de Impresión"
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.AutoSize = True
        Me.btnExit.FlatAppearance.BorderSize = 0
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExit.ForeColor = System.Drawing.Color.White
        Me.btnExit.Location = New System.Drawing.Point(318, 4)
        Me.btnExit.Margin = New System.Windows.Forms.Padding(0, 4, 0, 4)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(24, 23)
        Me.btnExit.TabIndex = 3
        Me.btnExit.Text = "X"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'TimerBringToFront
        '
        Me.TimerBringToFront.Enabled = True
        Me.TimerBringToFront.Interval = 500
        '
        'PrintOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(344, 437)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PrintOptions"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "PrintOptions"
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.gbParciales.ResumeLayout(False)
        Me.gbParciales.PerformLayout()
        Me.gbHojas.ResumeLayout(False)
        Me.gbHojas.PerformLayout()
        Me.PanelTitle.ResumeLayout(False)
        Me.PanelTitle.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PanelTitle As System.Windows.Forms.Panel
    Friend WithEvents lblFormTitle As System.Windows.Forms.Label
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents lblDesde As System.Windows.Forms.Label
    Friend WithEvents txtDesde As System.Windows.Forms.TextBox
    Friend WithEvents cboPrinter As System.Windows.Forms.ComboBox
    Friend WithEvents lblPrinter As System.Windows.Forms.Label
    Friend WithEvents rbPrimera As System.Windows.Forms.RadioButton
    Friend WithEvents rbItems As System.Windows.Forms.RadioButton
    Friend WithEvents rbTodas As System.Windows.Forms.RadioButton
    Friend WithEvents lblHasta As System.Windows.Forms.Label
    Friend WithEvents txtHasta As System.Windows.Forms.TextBox
    Friend WithEvents txtReferencia2 As System.Windows.Forms.TextBox
    Friend WithEvents txtReferencia1 As System.Windows.Forms.TextBox
    Friend WithEvents lblReferencia1 As System.Windows.Forms.Label
    Friend WithEvents lblReferencia2 As System.Windows.Forms.Label
    Friend WithEvents lblOperacion As System.Windows.Forms.Label
    Friend WithEvents gbParciales As System.Windows.Forms.GroupBox
    Friend WithEvents cboParcialHasta As System.Windows.Forms.ComboBox
    Friend WithEvents cboParcialInicial As System.Windows.Forms.ComboBox
    Friend WithEvents lblParcialHasta As System.Windows.Forms.Label
    Friend WithEvents lblParcialInicial As System.Windows.Forms.Label
    Friend WithEvents gbHojas As System.Windows.Forms.GroupBox
    Friend WithEvents btnPDF As FontAwesome.Sharp.IconButton
    Friend WithEvents btnPrint As FontAwesome.Sharp.IconButton
    Friend WithEvents txtName As TextBox
    Friend WithEvents lblNombre As Label
    Friend WithEvents TimerBringToFront As Timer
End Class
