' Lets the user pick a customs office, find or type a declaration identifier and transfer that
' declaration from the CUIT given to the constructor to the CUIT typed in txtCuit. When the form
' is shown, the office combo is filled and the constructor's office is preselected. The lookup
' button and the Validated handler both lead to one gate that shows btnConfirmar. The confirm
' button is therefore only reachable after the inputs pass validation and the identifier matches
' the selected office. Any failure hides it again.
Imports DraftReader

Public Class ReflexTransferirForm
    Private Property cuit As String
    Private Property aduana As String
    Private db As Database

    Public Sub New(pCuit As String, pAduana As String)
        InitializeComponent()
        cuit = pCuit
        aduana = pAduana
        db = New Database(AppGlobals.ConectionString, Logging.LogUtils.Logger(GetType(ReflexForm)))
    End Sub

    ''' <summary>
    ''' Runs on Shown despite its name. If the office list cannot be loaded, the error is shown and
    ''' the form closes.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Try
            Me.Activate()
            Dim _service As AduanasService = New AduanasService()

            _service.setcombo(cboAduana, _service.FormatADU(_service.GetAduanas()), aduana)
        Catch ex As Exception
            ScreenUtils.ShowMessageError(ex.Message)
            Me.Close()
        End Try
    End Sub

    Private Sub setcombo(ByVal cb As ComboBox, ByVal dt As List(Of Object), Optional ByVal selectedvalue As String = Nothing)
        cb.BeginUpdate()
        cb.DisplayMember = dt_c_Descripcion
        cb.ValueMember = dt_c_Codigo
        cb.Enabled = True
        cb.DataSource = dt
        ' FindString does a prefix match on the display text and returns -1 when nothing matches,
        ' which leaves no item selected.
        cb.SelectedIndex = If(selectedvalue Is Nothing, -1, cb.FindString(selectedvalue))
        cb.EndUpdate()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIDDT.Click
        Try
            If (ValidateCombobox(cboAduana, RequiredValidator1, True)) Then
                Dim declaraciones As ConsDeclarations = New ConsDeclarations()

                ' The lookup is filtered by the selected office and the constructor's CUIT. Only
                ' the first declaration returned is used.
                declaraciones.ShowDialog(cboAduana.SelectedValue, cuit, My.Resources.strFirm1, False)
                If (declaraciones.Declaration.Count > 0) Then
                    txtIDDT.Text = declaraciones.Declaration(0).Declaracion
                    ' Calling the Validated handler directly re-runs the checks, so the confirm
                    ' button reflects the new identifier without the user leaving the text box.
                    TextBox1_Validated(Nothing, EventArgs.Empty)
                Else
                    txtIDDT.Clear()
                    OcultarBtn()
                End If
            End If
        Catch exIns As WelbeToException
            Me.Cursor = Cursors.Default
            Me.Activate()
            ScreenUtils.ShowMessageInfo(exIns.Message)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Me.Activate()
            ScreenUtils.ShowCriticalError(ex)
        End Try

    End Sub

    Private Sub OcultarBtn()
        btnConfirmar.Visible = False
    End Sub

    Private Sub TextBox1_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIDDT.Validated
        Try
            If ValidateCombobox(cboAduana, RequiredValidator1, True) AndAlso ValidateTextbox(txtIDDT, TextboxValidator1) AndAlso ValidateTextbox(txtCuit, TextboxValidator1) Then

                ' The three characters from zero-based index 2 must equal the office code. For
                ' example, "24073..." yields "073". Text shorter than five characters makes
                ' Substring throw, which is reported as a critical error.
                If cboAduana.SelectedValue <> txtIDDT.Text.Substring(2, 3) Then
                    OcultarBtn()

                    ScreenUtils.ShowMessageInfo(My.Resources.strMsgAduanaDiferente)
                    Return
                End If

                ' This is the only place where the confirm button becomes visible.
                btnConfirmar.Visible = True
            Else
                OcultarBtn()
            End If
        Catch exIns As WelbeToException
            Me.Cursor = Cursors.Default
            ScreenUtils.ShowMessageInfo(exIns.Message)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub

    Private Sub btnConfirmar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfirmar.Click
        ' Checked again because the fields may have been edited since the button appeared.
        If ValidateCombobox(cboAduana, RequiredValidator1, True) AndAlso ValidateTextbox(txtIDDT, TextboxValidator1) AndAlso ValidateTextbox(txtCuit, TextboxValidator1) Then
            Try
                Me.Cursor = Cursors.WaitCursor
                Dim _service As ReflexService = New ReflexService()
                _service.Transferir(txtIDDT.Text, b.Client.NroCliente, cuit, txtCuit.Text)

                txtIDDT.Clear()
                txtCuit.Clear()
                ScreenUtils.ShowMessageInfo(My.Resources.strTransferenciaExitosa)
                Me.Cursor = Cursors.Default
            Catch exIns As WelbeToException
                ' Hiding the button on failure forces a fresh validation before the user can
                ' retry.
                OcultarBtn()
                Me.Cursor = Cursors.Default
                Me.Activate()
                ScreenUtils.ShowMessageInfo(exIns.Message)
            Catch ex As Exception
                OcultarBtn()
                Me.Cursor = Cursors.Default
                Me.Activate()
                ScreenUtils.ShowCriticalError(ex)
            End Try
        End If
    End Sub
End Class
