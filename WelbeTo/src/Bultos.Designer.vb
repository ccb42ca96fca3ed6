<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Bultos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Bultos))
        Me.btnAceptar = New FontAwesome.Sharp.IconButton()
        Me.grpTitulo = New System.Windows.Forms.GroupBox()
        Me.cboAduana = New System.Windows.Forms.ComboBox()
        Me.txtMani = New System.Windows.Forms.TextBox()
        Me.lblMani = New System.Windows.Forms.Label()
        Me.lblAdu = New System.Windows.Forms.Label()
        Me.cboDocumento = New System.Windows.Forms.ComboBox()
        Me.txtNumero = New System.Windows.Forms.TextBox()
        Me.lblNumero = New System.Windows.Forms.Label()
        Me.lblDoc = New System.Windows.Forms.Label()
        Me.lblCuitDesp = New System.Windows.Forms.Label()
        Me.lblDesp = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.gbConsulta = New System.Windows.Forms.GroupBox()
        Me.btnActualizarBUL = New FontAwesome.Sharp.IconButton()
        Me.lblFilter = New System.Windows.Forms.Label()
        Me.txtFilter = New System.Windows.Forms.TextBox()
        Me.btnStop = New FontAwesome.Sharp.IconButton()
        Me.lvBUL = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ValidationManager1 = New ValidationManager(Me.components)
        Me.RequiredValidator1 = New RequiredValidator(Me.components)
        Me.TextboxValidator1 = New TextboxValidator(Me.components)
        Me.grpTitulo.SuspendLayout
        Me.Panel1.SuspendLayout
        Me.gbConsulta.SuspendLayout
        Me.SuspendLayout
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
        Me.btnAceptar.Location = New System.Drawing.Point(604, 90)
        Me.btnAceptar.Name = Global.WelbeTo.My.Resources.bultoerror
        Me.btnAceptar.Size = New System.Drawing.Size(90, 40)
        Me.btnAceptar.TabIndex = 11
        Me.btnAceptar.Text = Global.WelbeTo.My.Resources.bultoerror
        Me.btnAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAceptar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAceptar.UseVisualStyleBackColor = true
        '
        'grpTitulo
        '
        Me.grpTitulo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.grpTitulo.AutoSize = true
        Me.grpTitulo.Controls.Add(Me.cboAduana)
        Me.grpTitulo.Controls.Add(Me.btnAceptar)
        Me.grpTitulo.Controls.Add(Me.txtMani)
        Me.grpTitulo.Controls.Add(Me.lblMani)
        Me.grpTitulo.Controls.Add(Me.lblAdu)
        Me.grpTitulo.Controls.Add(Me.cboDocumento)
        Me.grpTitulo.Controls.Add(Me.txtNumero)
        Me.grpTitulo.Controls.Add(Me.lblNumero)
        Me.grpTitulo.Controls.Add(Me.lblDoc)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.grpTitulo, true)
        Me.RequiredValidator1.SetDisplayName(Me.grpTitulo, Global.WelbeTo.My.Resources.message)
        Me.grpTitulo.ForeColor = System.Drawing.Color.Black
        Me.grpTitulo.Location = New System.Drawing.Point(12, 12)
        Me.grpTitulo.Name = Global.WelbeTo.My.Resources.errorDesc
        Me.RequiredValidator1.SetRequired(Me.grpTitulo, false)
        Me.grpTitulo.Size = New System.Drawing.Size(709, 149)
        Me.grpTitulo.TabIndex = 0
        Me.grpTitulo.TabStop = false
        Me.grpTitulo.Text = Global.WelbeTo.My.Resources.errorCode
        '
        'cboAduana
        '
        Me.cboAduana.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cboAduana.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboAduana.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.cboAduana, true)
        Me.RequiredValidator1.SetDisplayName(Me.cboAduana, Global.WelbeTo.My.Resources.actualizado)
        Me.cboAduana.Enabled = false
        Me.cboAduana.FormattingEnabled = true
        Me.cboAduana.Location = New System.Drawing.Point(152, 20)
        Me.cboAduana.MaxDropDownItems = 20
        Me.cboAduana.Name = Global.WelbeTo.My.Resources.bultosaduaccod
        Me.RequiredValidator1.SetRequired(Me.cboAduana, true)
        Me.cboAduana.Size = New System.Drawing.Size(215, 21)
        Me.cboAduana.TabIndex = 4
        '
        'txtMani
        '
        Me.txtMani.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtMani.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtMani, true)
        Me.TextboxValidator1.SetDataType(Me.txtMani, DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtMani, Global.WelbeTo.My.Resources.filters)
        Me.txtMani.Location = New System.Drawing.Point(479, 50)
        Me.txtMani.MaxLength = 16
        Me.TextboxValidator1.SetMaxValue(Me.txtMani, Global.WelbeTo.My.Resources.message)
        Me.TextboxValidator1.SetMinValue(Me.txtMani, Global.WelbeTo.My.Resources.message)
        Me.txtMani.Name = Global.WelbeTo.My.Resources.bultomani
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtMani, Global.WelbeTo.My.Resources.caption)
        Me.TextboxValidator1.SetRegularExpression(Me.txtMani, Global.WelbeTo.My.Resources.aguadilla)
        Me.TextboxValidator1.SetRequired(Me.txtMani, true)
        Me.txtMani.Size = New System.Drawing.Size(215, 20)
        Me.txtMani.TabIndex = 10
        '
        'lblMani
        '
        Me.lblMani.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblMani.AutoSize = true
        Me.lblMani.Location = New System.Drawing.Point(397, 53)
        Me.lblMani.Name = Global.WelbeTo.My.Resources.lblpais
        Me.lblMani.Size = New System.Drawing.Size(58, 13)
        Me.lblMani.TabIndex = 9
        Me.lblMani.Text = Global.WelbeTo.My.Resources.AeropuertoOperadoCodigo
        '
        'lblAdu
        '
        Me.lblAdu.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblAdu.AutoSize = true
        Me.lblAdu.ForeColor = System.Drawing.Color.Black
        Me.lblAdu.Location = New System.Drawing.Point(12, 23)
        Me.lblAdu.Name = Global.WelbeTo.My.Resources.lbladuanacod
        Me.lblAdu.Size = New System.Drawing.Size(47, 13)
        Me.lblAdu.TabIndex = 3
        Me.lblAdu.Text = Global.WelbeTo.My.Resources.lblbultosadu
        '
        'cboDocumento
        '
        Me.cboDocumento.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cboDocumento.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboDocumento.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.cboDocumento, true)
        Me.RequiredValidator1.SetDisplayName(Me.cboDocumento, Global.WelbeTo.My.Resources.saldo)
        Me.cboDocumento.Enabled = false
        Me.cboDocumento.FormattingEnabled = true
        Me.cboDocumento.Location = New System.Drawing.Point(152, 50)
        Me.cboDocumento.MaxDropDownItems = 20
        Me.cboDocumento.Name = Global.WelbeTo.My.Resources.cpaise
        Me.RequiredValidator1.SetRequired(Me.cboDocumento, true)
        Me.cboDocumento.Size = New System.Drawing.Size(215, 21)
        Me.cboDocumento.TabIndex = 6
        '
        'txtNumero
        '
        Me.txtNumero.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtNumero.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtNumero, true)
        Me.TextboxValidator1.SetDataType(Me.txtNumero, DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtNumero, Global.WelbeTo.My.Resources.PrefijoAeropuerto)
        Me.txtNumero.Location = New System.Drawing.Point(479, 20)
        Me.txtNumero.MaxLength = 18
        Me.TextboxValidator1.SetMaxValue(Me.txtNumero, Global.WelbeTo.My.Resources.message)
        Me.TextboxValidator1.SetMinValue(Me.txtNumero, Global.WelbeTo.My.Resources.message)
        Me.txtNumero.Name = Global.WelbeTo.My.Resources.bultosnro
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtNumero, Global.WelbeTo.My.Resources.commit)
        Me.TextboxValidator1.SetRegularExpression(Me.txtNumero, Global.WelbeTo.My.Resources.message)
        Me.TextboxValidator1.SetRequired(Me.txtNumero, true)
        Me.txtNumero.Size = New System.Drawing.Size(215, 20)
        Me.txtNumero.TabIndex = 8
        '
        'lblNumero
        '
        Me.lblNumero.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblNumero.AutoSize = true
        Me.lblNumero.Location = New System.Drawing.Point(397, 23)
        Me.lblNumero.Name = Global.WelbeTo.My.Resources.lblnumero
        Me.lblNumero.Size = New System.Drawing.Size(47, 13)
        Me.lblNumero.TabIndex = 7
        Me.lblNumero.Text = Global.WelbeTo.My.Resources.lblbultosnro
        '
        'lblDoc
        '
        Me.lblDoc.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblDoc.AutoSize = true
        Me.lblDoc.Location = New System.Drawing.Point(12, 53)
        Me.lblDoc.Name = Global.WelbeTo.My.Resources.lbldesc
        Me.lblDoc.Size = New System.Drawing.Size(134, 13)
        Me.lblDoc.TabIndex = 5
        Me.lblDoc.Text = Global.WelbeTo.My.Resources.lblbultosdocumento
        '
        'lblCuitDesp
        '
        Me.lblCuitDesp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblCuitDesp.AutoSize = true
        Me.lblCuitDesp.ForeColor = System.Drawing.Color.Black
        Me.lblCuitDesp.Location = New System.Drawing.Point(318, 143)
        Me.lblCuitDesp.Name = Global.WelbeTo.My.Resources.btupdate
        Me.lblCuitDesp.Size = New System.Drawing.Size(23, 13)
        Me.lblCuitDesp.TabIndex = 2
        Me.lblCuitDesp.Text = Global.WelbeTo.My.Resources.labeltext
        Me.lblCuitDesp.Visible = false
        '
        'lblDesp
        '
        Me.lblDesp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblDesp.AutoSize = true
        Me.lblDesp.ForeColor = System.Drawing.Color.Black
        Me.lblDesp.Location = New System.Drawing.Point(178, 143)
        Me.lblDesp.Name = Global.WelbeTo.My.Resources.separator
        Me.lblDesp.Size = New System.Drawing.Size(95, 13)
        Me.lblDesp.TabIndex = 1
        Me.lblDesp.Text = Global.WelbeTo.My.Resources.lblbultocuit
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.gbConsulta)
        Me.Panel1.Controls.Add(Me.grpTitulo)
        Me.Panel1.Controls.Add(Me.lblDesp)
        Me.Panel1.Controls.Add(Me.lblCuitDesp)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.Panel1, true)
        Me.RequiredValidator1.SetDisplayName(Me.Panel1, Global.WelbeTo.My.Resources.message)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = Global.WelbeTo.My.Resources.pregunta
        Me.RequiredValidator1.SetRequired(Me.Panel1, false)
        Me.Panel1.Size = New System.Drawing.Size(733, 573)
        Me.Panel1.TabIndex = 33
        '
        'gbConsulta
        '
        Me.gbConsulta.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.gbConsulta.Controls.Add(Me.btnActualizarBUL)
        Me.gbConsulta.Controls.Add(Me.lblFilter)
        Me.gbConsulta.Controls.Add(Me.txtFilter)
        Me.gbConsulta.Controls.Add(Me.btnStop)
        Me.gbConsulta.Controls.Add(Me.lvBUL)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.gbConsulta, true)
        Me.RequiredValidator1.SetDisplayName(Me.gbConsulta, Global.WelbeTo.My.Resources.message)
        Me.gbConsulta.Location = New System.Drawing.Point(12, 166)
        Me.gbConsulta.Name = Global.WelbeTo.My.Resources.fulllinebelow
        Me.RequiredValidator1.SetRequired(Me.gbConsulta, false)
        Me.gbConsulta.Size = New System.Drawing.Size(709, 395)
        Me.gbConsulta.TabIndex = 3
        Me.gbConsulta.TabStop = false
        Me.gbConsulta.Text = Global.WelbeTo.My.Resources.DineroPuestoGanado
        '
        'btnActualizarBUL
        '
        Me.btnActualizarBUL.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnActualizarBUL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnActualizarBUL.ForeColor = System.Drawing.Color.Black
        Me.btnActualizarBUL.IconChar = FontAwesome.Sharp.IconChar.Edit
        Me.btnActualizarBUL.IconColor = System.Drawing.Color.Black
        Me.btnActualizarBUL.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnActualizarBUL.IconSize = 28
        Me.btnActualizarBUL.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnActualizarBUL.Location = New System.Drawing.Point(459, 349)
        Me.btnActualizarBUL.Name = Global.WelbeTo.My.Resources.expired1
        Me.btnActualizarBUL.Size = New System.Drawing.Size(101, 40)
        Me.btnActualizarBUL.TabIndex = 17
        Me.btnActualizarBUL.Text = Global.WelbeTo.My.Resources.eliminar
        Me.btnActualizarBUL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnActualizarBUL.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnActualizarBUL.UseVisualStyleBackColor = true
        '
        'lblFilter
        '
        Me.lblFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.lblFilter.AutoSize = true
        Me.lblFilter.ForeColor = System.Drawing.Color.Black
        Me.lblFilter.Location = New System.Drawing.Point(501, 21)
        Me.lblFilter.Name = Global.WelbeTo.My.Resources.consultarňñ
        Me.lblFilter.Size = New System.Drawing.Size(35, 13)
        Me.lblFilter.TabIndex = 18
        Me.lblFilter.Text = Global.WelbeTo.My.Resources.Filtro
        '
        'txtFilter
        '
        Me.txtFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.txtFilter.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtFilter, true)
        Me.TextboxValidator1.SetDataType(Me.txtFilter, DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtFilter, Global.WelbeTo.My.Resources.message)
        Me.txtFilter.ForeColor = System.Drawing.Color.Black
        Me.txtFilter.Location = New System.Drawing.Point(560, 19)
        Me.txtFilter.MaxLength = 30
        Me.TextboxValidator1.SetMaxValue(Me.txtFilter, Global.WelbeTo.My.Resources.message)
        Me.TextboxValidator1.SetMinValue(Me.txtFilter, Global.WelbeTo.My.Resources.message)
        Me.txtFilter.Name = Global.WelbeTo.My.Resources.EnviafacturasSituacionFiscal
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtFilter, Global.WelbeTo.My.Resources.message)
        Me.TextboxValidator1.SetRegularExpression(Me.txtFilter, Global.WelbeTo.My.Resources.message)
        Me.TextboxValidator1.SetRequired(Me.txtFilter, false)
        Me.txtFilter.Size = New System.Drawing.Size(143, 20)
        Me.txtFilter.TabIndex = 19
        '
        'btnStop
        '
        Me.btnStop.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.btnStop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStop.ForeColor = System.Drawing.Color.Black
        Me.btnStop.IconChar = FontAwesome.Sharp.IconChar.TimesCircle
        Me.btnStop.IconColor = System.Drawing.Color.Black
        Me.btnStop.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnStop.IconSize = 28
        Me.btnStop.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStop.Location = New System.Drawing.Point(575, 349)
        Me.btnStop.Name = Global.WelbeTo.My.Resources.error1
        Me.btnStop.Size = New System.Drawing.Size(128, 40)
        Me.btnStop.TabIndex = 18
        Me.btnStop.Text = Global.WelbeTo.My.Resources.detener
        Me.btnStop.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStop.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnStop.UseVisualStyleBackColor = true
        '
        'lvBUL
        '
        Me.lvBUL.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.lvBUL.CheckBoxes = true
        Me.lvBUL.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader8, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7})
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.lvBUL, true)
        Me.RequiredValidator1.SetDisplayName(Me.lvBUL, Global.WelbeTo.My.Resources.message)
        Me.lvBUL.Font = New System.Drawing.Font(Global.WelbeTo.My.Resources.arial, 8.25!)
        Me.lvBUL.FullRowSelect = true
        Me.lvBUL.HideSelection = false
        Me.lvBUL.Location = New System.Drawing.Point(6, 50)
        Me.lvBUL.MultiSelect = false
        Me.lvBUL.Name = Global.WelbeTo.My.Resources.gpserie1
        Me.RequiredValidator1.SetRequired(Me.lvBUL, false)
        Me.lvBUL.Size = New System.Drawing.Size(697, 293)
        Me.lvBUL.TabIndex = 16
        Me.lvBUL.UseCompatibleStateImageBehavior = false
        Me.lvBUL.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = Global.WelbeTo.My.Resources.getbultobuscar
        Me.ColumnHeader1.Width = 90
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = Global.WelbeTo.My.Resources.message
        Me.ColumnHeader2.Width = 93
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = Global.WelbeTo.My.Resources.filters
        Me.ColumnHeader3.Width = 132
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = Global.WelbeTo.My.Resources.addbultoestado
        Me.ColumnHeader4.Width = 97
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = Global.WelbeTo.My.Resources.PathGeneradorFacturas
        Me.ColumnHeader8.Width = 49
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = Global.WelbeTo.My.Resources.addbultoaduana
        Me.ColumnHeader5.Width = 54
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = Global.WelbeTo.My.Resources.addbultodeposito
        Me.ColumnHeader6.Width = 72
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = Global.WelbeTo.My.Resources.addbultofecha
        Me.ColumnHeader7.Width = 112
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
        'Bultos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96!, 96!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(733, 573)
        Me.Controls.Add(Me.Panel1)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me, true)
        Me.RequiredValidator1.SetDisplayName(Me, Global.WelbeTo.My.Resources.message)
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = Global.WelbeTo.My.Resources.AuthorAddress
        Me.RequiredValidator1.SetRequired(Me, false)
        Me.ShowInTaskbar = false
        Me.Text = Global.WelbeTo.My.Resources.lbladuana
        Me.grpTitulo.ResumeLayout(false)
        Me.grpTitulo.PerformLayout
        Me.Panel1.ResumeLayout(false)
        Me.Panel1.PerformLayout
        Me.gbConsulta.ResumeLayout(false)
        Me.gbConsulta.PerformLayout
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents btnAceptar As FontAwesome.Sharp.IconButton
    Friend WithEvents grpTitulo As GroupBox
    Friend WithEvents txtNumero As TextBox
    Friend WithEvents lblNumero As Label
    Friend WithEvents lblDoc As Label
    Friend WithEvents lblCuitDesp As Label
    Friend WithEvents lblDesp As Label
    Friend WithEvents lblAdu As Label
    Friend WithEvents cboDocumento As ComboBox
    Friend WithEvents TextboxValidator1 As TextboxValidator
    Friend WithEvents ValidationManager1 As ValidationManager
    Friend WithEvents RequiredValidator1 As RequiredValidator
    Friend WithEvents txtMani As TextBox
    Friend WithEvents lblMani As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents gbConsulta As GroupBox
    Friend WithEvents btnStop As FontAwesome.Sharp.IconButton
    Friend WithEvents lvBUL As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents ColumnHeader6 As ColumnHeader
    Friend WithEvents ColumnHeader7 As ColumnHeader
    Friend WithEvents lblFilter As Label
    Friend WithEvents txtFilter As TextBox
    Friend WithEvents ColumnHeader8 As ColumnHeader
    Friend WithEvents cboAduana As ComboBox
    Friend WithEvents btnActualizarBUL As FontAwesome.Sharp.IconButton
End Class
