''' <summary>
''' The broker's AFIP tokens: a virtual token (a file) and the physical tokens registered for a CUIT,
''' the sessions this workstation holds, and a login to AFIP with one token. Main opens it as a child
''' form; AFIPLogin's "Maneja tokens" opens it as a dialog with its own title bar.
''' </summary>
Public Class AFIPToken

    Overloads Function ShowDialog(pShowTitle As Boolean)
        PanelTitle.Visible = pShowTitle
        Return MyBase.ShowDialog(Me.Owner)
    End Function

    Private Sub PanelTitle_MouseDown(sender As Object, e As MouseEventArgs) Handles PanelTitle.MouseDown
        ReleaseCapture()
        MoveForm(Me.Handle)
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub AFIPToken_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            CargarSesiones()
        Catch ex As WelbeToException
            ShowMessageInfo(ex.Message)
        Catch ex As Exception
            ShowCriticalError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The CUIT typed must have 11 digits before any token call.
    ''' </summary>
    Private Function CuitDespachante() As String
        If Not System.Text.RegularExpressions.Regex.IsMatch(txtCUIT.Text, PATTERN_CUIT()) Then
            Throw New WelbeToException(MensajesUI.ErrorFantasiaInvalida, txtCUIT.Text)
        End If
        Return txtCUIT.Text
    End Function

    ''' <summary>
    ''' Shows what is registered for the CUIT: whether a virtual token is, and how many physical
    ''' tokens are left.
    ''' </summary>
    Private Sub btnConsultar_Click(sender As Object, e As EventArgs) Handles btnConsultar.Click
        Try
            Dim cuit As String = CuitDespachante()
            Me.Cursor = Cursors.WaitCursor
            Dim virtual As jsonTokenVirtualConsultar = TokenService.ConsultarTKN(cuit)
            Dim fisicos As jsonTokenFisicoCantidad = TokenService.ConsultarTKNFisicoCantidad(cuit)
            Me.Cursor = Cursors.Default
            lblVirtualEstado.Text = If(virtual?.Token?.Length > 0, String.Format(MensajesUI.TokenVirtualRegistrado, virtual.Token.Length), MensajesUI.TokenVirtualNoRegistrado)
            lblCantidad.Text = String.Format(MensajesUI.TokensFisicosCantidad, If(fisicos?.Cantidad, 0))
        Catch ex As WelbeToException
            Me.Cursor = Cursors.Default
            ShowMessageInfo(ex.Message)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ShowCriticalError(ex)
        End Try
    End Sub

    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        Using dialog As New OpenFileDialog()
            If dialog.ShowDialog(Me) = DialogResult.OK Then txtArchivo.Text = dialog.FileName
        End Using
    End Sub

    ''' <summary>
    ''' Registers the chosen file's bytes as the CUIT's virtual token.
    ''' </summary>
    Private Sub btnRegistrarVirtual_Click(sender As Object, e As EventArgs) Handles btnRegistrarVirtual.Click
        Try
            Dim cuit As String = CuitDespachante()
            If Not IO.File.Exists(txtArchivo.Text) Then Throw New WelbeToException(MensajesUI.ErrorArchivoToken)
            Me.Cursor = Cursors.WaitCursor
            TokenService.RegisterTKN(cuit, IO.File.ReadAllBytes(txtArchivo.Text))
            Me.Cursor = Cursors.Default
            txtArchivo.Clear()
            btnConsultar.PerformClick()
        Catch ex As WelbeToException
            Me.Cursor = Cursors.Default
            ShowMessageInfo(ex.Message)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ShowCriticalError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Registers the physical tokens typed one a line.
    ''' </summary>
    Private Sub btnRegistrarFisicos_Click(sender As Object, e As EventArgs) Handles btnRegistrarFisicos.Click
        Try
            Dim cuit As String = CuitDespachante()
            If String.IsNullOrWhiteSpace(txtTokensFisicos.Text) Then Throw New WelbeToException(MensajesUI.ErrorTokenEmpty)
            Me.Cursor = Cursors.WaitCursor
            TokenService.RegisterTKNFisico(cuit, txtTokensFisicos.Lines.Select(Function(l) l.Trim()).ToArray())
            Me.Cursor = Cursors.Default
            txtTokensFisicos.Clear()
            btnConsultar.PerformClick()
        Catch ex As WelbeToException
            Me.Cursor = Cursors.Default
            ShowMessageInfo(ex.Message)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ShowCriticalError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Takes the next physical token of the CUIT for this workstation into the login's token field.
    ''' </summary>
    Private Sub btnTokenFisico_Click(sender As Object, e As EventArgs) Handles btnTokenFisico.Click
        Try
            Dim cuit As String = CuitDespachante()
            Me.Cursor = Cursors.WaitCursor
            Dim fisico As jsonTokenFisicoConsultar = TokenService.ConsultarTKNFisico(cuit)
            Me.Cursor = Cursors.Default
            If String.IsNullOrEmpty(fisico?.Token) Then Throw New WelbeToException(MensajesUI.ErrorSinTokensFisicos, cuit)
            txtToken.Text = fisico.Token
            btnConsultar.PerformClick()
        Catch ex As WelbeToException
            Me.Cursor = Cursors.Default
            ShowMessageInfo(ex.Message)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ShowCriticalError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Logs the CUIT in to AFIP with the key and token for the chosen session type, then lists the
    ''' workstation's sessions again.
    ''' </summary>
    Private Sub btnLogin_Click(sender As Object, e As EventArgs) Handles btnLogin.Click
        Try
            Dim cuit As String = CuitDespachante()
            If String.IsNullOrEmpty(txtToken.Text) Then Throw New WelbeToException(MensajesUI.ErrorTokenEmpty)
            If cboSesion.SelectedIndex = -1 Then Throw New WelbeToException(MensajesUI.ErrorRolEmpty)
            Me.Cursor = Cursors.WaitCursor
            TokenService.LoginInAfip(cuit, txtCLV.Text, txtToken.Text, cboSesion.SelectedItem)
            Me.Cursor = Cursors.Default
            txtCLV.Clear()
            txtToken.Clear()
            CargarSesiones()
        Catch ex As WelbeToException
            Me.Cursor = Cursors.Default
            ShowMessageInfo(ex.Message)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ShowCriticalError(ex)
        End Try
    End Sub

    Private Sub CargarSesiones()
        lvSesiones.Items.Clear()
        Me.Cursor = Cursors.WaitCursor
        Dim sesiones As List(Of jsonSesionesActivas) = TokenService.GetSessionActivesForKitID()
        Me.Cursor = Cursors.Default
        For Each sesion In If(sesiones, New List(Of jsonSesionesActivas))
            lvSesiones.Items.Add(New ListViewItem({sesion.CUITDespachante, sesion.TipoSesion, If(sesion.FechaUltimoUso?.ToString("g"), String.Empty)}))
        Next
    End Sub

End Class
