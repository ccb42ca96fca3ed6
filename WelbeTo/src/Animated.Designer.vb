Partial Class Animated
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
        Me.imgAnimated = New System.Windows.Forms.PictureBox()
        CType(Me.imgAnimated, System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'imgAnimated
        '
        Me.imgAnimated.Image = Global.WelbeTo.My.Resources.Resources.animated
        Me.imgAnimated.Location = New System.Drawing.Point(12, 12)
        Me.imgAnimated.Name = StringResources.Animated_imgAnimated_Name
        Me.imgAnimated.Size = New System.Drawing.Size(120, 114)
        Me.imgAnimated.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgAnimated.TabIndex = 0
        Me.imgAnimated.TabStop = false
        '
        'Animated
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96!,96!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(144,137)
        Me.ControlBox = false
        Me.Controls.Add(Me.imgAnimated)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "Animated"
        Me.ShowIcon = false
        Me.ShowInTaskbar = false
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.TopMost = true
        Me.TransparencyKey = System.Drawing.Color.Transparent
        CType(Me.imgAnimated, System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

End Sub

    Friend WithEvents imgAnimated As System.Windows.Forms.PictureBox
End Class
