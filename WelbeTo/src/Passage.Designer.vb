Partial Class Passage
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Passage))
        Me.btnAceptar = New FontAwesome.Sharp.IconButton()
        Me.cboDest = New System.Windows.Forms.ComboBox()
        Me.lblDest = New System.Windows.Forms.Label()
        Me.lblIddtNum = New System.Windows.Forms.Label()
        Me.lblIddt = New System.Windows.Forms.Label()
        Me.lvDeclaraciones = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.SuspendLayout
        '
        'btnAceptar
        '
        Me.btnAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.btnAceptar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAceptar.ForeColor = System.Drawing.Color.Black
        Me.btnAceptar.IconChar = FontAwesome.Sharp.IconChar.Check
        Me.btnAceptar.IconColor = System.Drawing.Color.Black
        Me.btnAceptar.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnAceptar.IconSize = 28
        Me.btnAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAceptar.Location = New System.Drawing.Point(636, 528)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(90, 40)
        Me.btnAceptar.TabIndex = 18
        Me.btnAceptar.Text = "Procesar"
        Me.btnAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAceptar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAceptar.UseVisualStyleBackColor = true
        '
        'cboDest
        '
        Me.cboDest.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboDest.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboDest.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDest.ForeColor = System.Drawing.Color.Black
        Me.cboDest.FormattingEnabled = true
        Me.cboDest.Location = New System.Drawing.Point(139, 34)
        Me.cboDest.Name = "cboDest"
        Me.cboDest.Size = New System.Drawing.Size(239, 21)
        Me.cboDest.TabIndex = 3
        '
        'lblDest
        '
        Me.lblDest.AutoSize = true
        Me.lblDest.ForeColor = System.Drawing.Color.Black
        Me.lblDest.Location = New System.Drawing.Point(5, 36)
        Me.lblDest.Name = "lblDest"
        Me.lblDest.Size = New System.Drawing.Size(101, 13)
        Me.lblDest.TabIndex = 2
        Me.lblDest.Text = "Confirmar &Destino"
        '
        'lblIddtNum
        '
        Me.lblIddtNum.AutoSize = true
        Me.lblIddtNum.ForeColor = System.Drawing.Color.Black
        Me.lblIddtNum.Location = New System.Drawing.Point(136, 8)
        Me.lblIddtNum.Name = "lblIddtNum"
        Me.lblIddtNum.Size = New System.Drawing.Size(135, 13)
        Me.lblIddtNum.TabIndex = 1
        Me.lblIddtNum.Text = "DDT NUMERO por definir"
        Me.lblIddtNum.Visible = false
        '
        'lblIddt
        '
        Me.lblIddt.AutoSize = true
        Me.lblIddt.ForeColor = System.Drawing.Color.Black
        Me.lblIddt.Location = New System.Drawing.Point(5, 9)
        Me.lblIddt.Name = "lblIddt"
        Me.lblIddt.Size = New System.Drawing.Size(67, 13)
        Me.lblIddt.TabIndex = 0
        Me.lblIddt.Text = "Seleccionar:"
        '
        'lvDeclaraciones
        '
        Me.lvDeclaraciones.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.lvDeclaraciones.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lvDeclaraciones.FullRowSelect = true
        Me.lvDeclaraciones.HideSelection = false
        Me.lvDeclaraciones.Location = New System.Drawing.Point(8, 64)
        Me.lvDeclaraciones.MultiSelect = false
        Me.lvDeclaraciones.Name = "lvDeclaraciones"
        Me.lvDeclaraciones.Size = New System.Drawing.Size(718, 460)
        Me.lvDeclaraciones.TabIndex = 4
        Me.lvDeclaraciones.UseCompatibleStateImageBehavior = false
        Me.lvDeclaraciones.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "IDDT"
        Me.ColumnHeader1.Width = 136
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Estado"
        Me.ColumnHeader2.Width = 199
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "TRANSPORTISTA"
        Me.ColumnHeader3.Width = 227
        '
        'Passage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96!,96!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(733, 573)
        Me.Controls.Add(Me.btnAceptar)
        Me.Controls.Add(Me.cboDest)
        Me.Controls.Add(Me.lblDest)
        Me.Controls.Add(Me.lblIddtNum)
        Me.Controls.Add(Me.lblIddt)
        Me.Controls.Add(Me.lvDeclaraciones)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "Passage"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Paso"
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents lvDeclaraciones As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblIddtNum As System.Windows.Forms.Label
    Friend WithEvents lblIddt As System.Windows.Forms.Label
    Friend WithEvents lblDest As System.Windows.Forms.Label
    Friend WithEvents cboDest As System.Windows.Forms.ComboBox
    Friend WithEvents btnAceptar As FontAwesome.Sharp.IconButton
End Class
