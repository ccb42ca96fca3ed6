<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class SubAccountMaria
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lblCuitDesp = New Label With {.Location = New Point(12, 9), .AutoSize = True}
        Me.dtpDesde = New DateTimePicker With {.Location = New Point(12, 32), .Width = 100, .Format = DateTimePickerFormat.Short, .Value = Today.AddMonths(-1)}
        Me.dtpHasta = New DateTimePicker With {.Location = New Point(118, 32), .Width = 100, .Format = DateTimePickerFormat.Short}
        Me.txtCliente = New TextBox With {.Location = New Point(224, 32), .Width = 80}
        Me.txtImpoCuit = New TextBox With {.Location = New Point(310, 32), .Width = 100, .MaxLength = 11}
        Me.txtSubcuenta = New TextBox With {.Location = New Point(416, 32), .Width = 80}
        Me.chkSinSaldo = New CheckBox With {.Location = New Point(502, 32), .Text = "Depósitos sin saldo", .AutoSize = True}
        Me.btnConsultar = New Button With {.Location = New Point(640, 30), .Text = "Consultar"}
        Me.lvAccounts = New ListView With {.Location = New Point(12, 64), .Size = New Size(720, 180), .View = View.Details, .FullRowSelect = True}
        Me.lvAfectations = New ListView With {.Location = New Point(12, 252), .Size = New Size(720, 180), .View = View.Details, .FullRowSelect = True}
        For Each c In {"Fecha", "Depósito", "Medio", "Divisa", "Importe", "Saldo"}
            Me.lvAccounts.Columns.Add(c, 110)
        Next
        For Each c In {"Declaración", "Fecha", "Depósito", "Medio", "Divisa", "Importe", "Saldo"}
            Me.lvAfectations.Columns.Add(c, 100)
        Next
        Me.ClientSize = New Size(744, 444)
        Me.Controls.AddRange({Me.lblCuitDesp, Me.dtpDesde, Me.dtpHasta, Me.txtCliente, Me.txtImpoCuit, Me.txtSubcuenta, Me.chkSinSaldo, Me.btnConsultar, Me.lvAccounts, Me.lvAfectations})
        Me.Name = "SubAccountMaria"
        Me.Text = "Subcuentas"
    End Sub

    Friend WithEvents lblCuitDesp As Label
    Friend WithEvents dtpDesde As DateTimePicker
    Friend WithEvents dtpHasta As DateTimePicker
    Friend WithEvents txtCliente As TextBox
    Friend WithEvents txtImpoCuit As TextBox
    Friend WithEvents txtSubcuenta As TextBox
    Friend WithEvents chkSinSaldo As CheckBox
    Friend WithEvents btnConsultar As Button
    Friend WithEvents lvAccounts As ListView
    Friend WithEvents lvAfectations As ListView
End Class
