' Shows a modal login dialog that collects a CUIT, key and token, and optionally a role, and hands
' them back to the caller through public properties. The caller opens it with the ShowDialog
' overload, which stores the CUIT list and role flag that the Load handler reads to decide which
' controls to show. When a list is passed, a combo offers a "new" entry followed by each listed
' value. Picking that entry reveals the manual fields, and picking any other value hides and
' clears them. The login button validates according to that mode and sets DialogResult only after
' every check passes.
Imports System.Text.RegularExpressions
Public Class AFIPLogin
    Public Property User As String
    Public Property Clave As String
    Public Property Token As String
    Public Property Rol As String
    Private Property ShowRol As Boolean
    Private Property ListaCuits() As String()

    ''' <summary>
    ''' Both fields must be set before MyBase.ShowDialog, because the Load handler that runs inside
    ''' it reads them to lay out the form. With no arguments, only the manual fields appear and no
    ''' role is asked.
    ''' </summary>
    Overloads Function ShowDialog(Optional lstCuits As String() = Nothing,
                                  Optional pShowRol As Boolean = False)
        ShowRol = pShowRol
        ListaCuits = lstCuits
        Return MyBase.ShowDialog(Me.Owner)
    End Function

    Private Sub PanelTitle_MouseDown(sender As Object, e As MouseEventArgs) Handles PanelTitle.MouseDown
        ' Mouse capture is released before the window handle goes to MoveForm, so a press on the
        ' title panel starts moving the form.
        ReleaseCapture()
        MoveForm(Me.Handle)
    End Sub

    Private Sub btnExit_Click(sender As System.Object, e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub


    Private Sub btnLogin_Click(sender As System.Object, e As System.EventArgs) Handles btnLogin.Click
        Try
            'Validaciones
            If (ListaCuits Is Nothing OrElse ListaCuits.Length = 0 OrElse (cboCuit.SelectedIndex <> -1 AndAlso cboCuit.SelectedValue = USE_NEW_CUIT())) AndAlso Not Regex.IsMatch(txtCUIT.Text, PATTERN_CUIT()) Then
                Throw New WelbeToException(MensajesUI.ErrorFantasiaInvalida, txtCUIT.Text)
            End If

            If (ListaCuits Is Nothing OrElse ListaCuits.Length = 0 OrElse (cboCuit.SelectedIndex <> -1 AndAlso cboCuit.SelectedValue = USE_NEW_CUIT())) AndAlso String.IsNullOrEmpty(txtToken.Text) Then
                Throw New WelbeToException(MensajesUI.ErrorTokenEmpty)
            End If

            If ShowRol AndAlso Me.cboRol.SelectedIndex = -1 Then
                Throw New WelbeToException(MensajesUI.ErrorRolEmpty)
            End If

            If ListaCuits IsNot Nothing AndAlso ListaCuits.Length > 0 AndAlso Me.cboCuit.SelectedIndex = -1 Then
                Throw New WelbeToException(MensajesUI.ErrorCuitEmpty)
            End If

            'Los devuelvo al padre
            Me.User = If(cboCuit.SelectedIndex <> -1 AndAlso cboCuit.SelectedValue <> USE_NEW_CUIT(), cboCuit.SelectedValue, txtCUIT.Text)

            Me.Clave = txtCLV.Text
            Me.Token = txtToken.Text
            If Me.ShowRol Then Me.Rol = Me.cboRol.SelectedItem
            ' Setting DialogResult closes the modal form and returns OK to the caller. On any
            ' exception this line is never reached, so the form stays open. WelbeToException
            ' messages are shown as info and any other error as an error.
            Me.DialogResult = DialogResult.OK
        Catch ex As WelbeToException
            Me.Cursor = System.Windows.Forms.Cursors.Default
            ScreenUtils.ShowMessageInfo(ex.Message)
        Catch ex As Exception
            Me.Cursor = System.Windows.Forms.Cursors.Default
            ScreenUtils.ShowMessageError(ex.Message)
        End Try
    End Sub


    Private Sub AFIPLogin_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If ShowRol Then
            cboRol.Visible = True
            lblRol.Visible = True
        End If

        ' With the null-conditional, a Nothing list makes the comparison Nothing, so the block is
        ' skipped just as for an empty list.
        If ListaCuits?.Length > 0 Then
            cboCuit.Visible = True
            lblCuit1.Visible = True

            txtCUIT.Visible = False
            txtToken.Visible = False
            txtCLV.Visible = False
            lblCUIT.Visible = False
            lblCLV.Visible = False
            lblToken.Visible = False
            Me.btnGetToken.Visible = False

            ' Index 1 preselects the first passed CUIT, because index 0 holds the "new" entry. The
            ' handler is attached after loading, so binding and preselection do not run
            ' OnCUITChanged.
            CargarComboCuit(cboCuit, LlenarListaCuits(), 1)
            AddHandler cboCuit.SelectedValueChanged, AddressOf OnCUITChanged
        End If
    End Sub
    ''' <summary>
    ''' Esta funcion carga en el comboCuit la ListaCuit pasada por parametro
    ''' </summary>
    ''' <param name="combo"></param>
    ''' <param name="lista"></param>
    ''' <remarks></remarks>
    Private Sub CargarComboCuit(combo As ComboBox,
                                lista As List(Of Object),
                                Optional selectedValor As Integer = -1)

        ' When called off the UI thread, the method runs itself again through Invoke and returns,
        ' so the combo is only touched on the thread that owns it.
        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(Sub() CargarComboCuit(combo, lista, -1)))
            Return
        End If

        combo.BeginUpdate()
        combo.DisplayMember = ComboItem.DisplayMember
        combo.ValueMember = ComboItem.ValueMember
        combo.Enabled = True
        combo.DataSource = If(lista.Count > 0, lista, Nothing)
        combo.SelectedIndex = selectedValor
        combo.EndUpdate()
    End Sub

    Private Function LlenarListaCuits() As Object
        Dim result As New List(Of Object)
        ' The "new" entry is added first so it sits at index 0. Each passed value serves as both
        ' display text and value.
        Dim nuevoUsuarioItem As New ComboItem(Of String, String)(USE_NEW_CUIT(), USE_NEW_CUIT_VALUE())
        result.Add(nuevoUsuarioItem)
        For Each accessToken As String In ListaCuits
            Dim CuitItem As New ComboItem(Of String, String)(accessToken, accessToken)
            result.Add(CuitItem)
        Next
        Return result
    End Function

    Private Sub btnGetToken_Click(sender As Object, e As EventArgs) Handles btnGetToken.Click
        Try
            ' The token helper opens modally and is disposed afterwards. Nothing from it is copied
            ' into this form's fields.
            Using frmToken As New AFIPToken()
                frmToken.ShowDialog(True)
            End Using
        Catch ex As Exception
            ScreenUtils.ShowMessageError(ex.Message)
        End Try
    End Sub

    Private Sub OnCUITChanged(sender As Object, e As EventArgs)
        ' A cleared selection (-1) leaves visibility unchanged. Choosing a listed value clears the
        ' typed fields, so stale manual input is not returned in Clave or Token.
        If Me.cboCuit.SelectedIndex <> -1 Then
            If Me.cboCuit.SelectedValue = USE_NEW_CUIT() Then
                txtCUIT.Visible = True
                txtToken.Visible = True
                lblToken.Visible = True
                txtCLV.Visible = True
                lblCLV.Visible = True
                lblCUIT.Visible = True
                btnGetToken.Visible = True
            Else
                txtCUIT.Visible = False
                txtToken.Visible = False
                lblToken.Visible = False
                txtCLV.Visible = False
                lblCLV.Visible = False
                lblCUIT.Visible = False
                btnGetToken.Visible = False
                txtCUIT.Clear()
                txtCLV.Clear()
                txtToken.Clear()
            End If
        End If
    End Sub
End Class
