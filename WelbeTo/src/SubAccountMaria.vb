Imports System.Text.RegularExpressions

''' <summary>
''' The broker's sub-accounts (Main's btnSubCuenta): the deposits and their allocations to
''' declarations that the sub-account service gives for the dates and filters asked.
''' </summary>
Public Class SubAccountMaria

    Private ReadOnly cuit As String

    Public Sub New(pCuit As String)
        InitializeComponent()
        cuit = pCuit
        lblCuitDesp.Text = cuit
    End Sub

    Private Sub btnConsultar_Click(sender As Object, e As EventArgs) Handles btnConsultar.Click
        Try
            If txtImpoCuit.Text <> "" AndAlso Not Regex.IsMatch(txtImpoCuit.Text, My.Resources.ConstantesIdioma.Mensajeria_EXP_REG_CUIT) Then
                Throw New WelbeToException(My.Resources.ConstantesIdioma.Mensajeria_ERROR_EXP_REG_CUIT)
            End If

            lvAccounts.Items.Clear()
            lvAfectations.Items.Clear()
            Cursor = Cursors.WaitCursor
            Dim res = New SubAccountService().GetSubAccounts(dtpDesde.Value.ToString("dd/MM/yyyy"), dtpHasta.Value.ToString("dd/MM/yyyy"), cuit, txtCliente.Text, txtImpoCuit.Text, txtSubcuenta.Text, If(chkSinSaldo.Checked, "S", "N"))
            Cursor = Cursors.Default

            For Each d As SubAccountModel In res.Accounts
                lvAccounts.Items.Add(New ListViewItem({d.Fecha?.ToString("dd/MM/yyyy"), d.IdDeposito, d.Medio, d.Divisa, d.Importe?.ToString("N2"), d.Saldo?.ToString("N2")}))
            Next
            For Each d As SubAccountAfectationsModel In res.Afectations
                lvAfectations.Items.Add(New ListViewItem({d.Iddtext, d.Fecha?.ToString("dd/MM/yyyy"), d.IdDeposito, d.Medio, d.Divisa, d.Importe?.ToString("N2"), d.Saldo?.ToString("N2")}))
            Next

            If res.Accounts.Count = 0 AndAlso res.Afectations.Count = 0 Then ScreenUtils.ShowMessageInfo(My.Resources.MensajeSubCuentasSinInfo)

        Catch ex As WelbeToException
            Cursor = Cursors.Default
            ScreenUtils.ShowMessageInfo(ex.Message)
        Catch ex As Exception
            Cursor = Cursors.Default
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub

End Class
