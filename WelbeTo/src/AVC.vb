' Manages AVC notices for one CUIT in two tabs. On the first tab, a declaration ID is looked up
' against the selected customs office, and the form fills in importer, deposit and address fields
' and caches three hidden values. Accepting then registers a notice from those fields. On the
' second tab, existing notices for the CUIT are listed, and checked rows can be stopped or the
' list exported to CSV. The lookup must run before Accept, because Accept requires the importer
' and deposit boxes that only the lookup fills.
Imports WelbeTo.My.Resources
Imports DraftReader.Extensions
Public Class AVC

#Region "Private Properties"

    ''' <summary>
    ''' Built over lvAVC in the constructor and kept for the form's lifetime.
    ''' </summary>
    Private ReadOnly columnSorter As ListViewColumnSorter

    ''' <summary>
    ''' Set once by the constructor and sent with every lookup, listing and registration call.
    ''' </summary>
    Private Property cuit As String
    Private Property aduana As String

    ''' <summary>
    ''' These three are copied from the last successful lookup and read only by the registration
    ''' call. They are reset whenever the fetched fields are cleared.
    ''' </summary>
    Private Property CDDTRAMO As String
    Private Property CDDTCIRVIS As String
    Private Property ETADDT As String

#End Region

#Region "Constructors"

    Public Sub New(ByVal pCuit As String, ByVal pAduana As String)

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' This must come after InitializeComponent, because lvAVC does not exist before it.
        columnSorter = New ListViewColumnSorter(lvAVC)

        cuit = pCuit
        aduana = pAduana

    End Sub


#End Region

#Region "Functions and Subs"

    ''' <summary>
    ''' Any failure while loading offices shows the message and closes the form, so the form never
    ''' stays open without the office combo.
    ''' </summary>
    Private Sub AVC_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            Me.Activate()
            lblCuitDesp.Visible = True
            lblCuitDesp.Text = cuit
            lblCuitDespCons.Visible = True
            lblCuitDespCons.Text = cuit

            Dim aServ As New AduanasService

            ' The third argument is the office passed to the constructor, so the combo opens on
            ' that office.
            aServ.setcombo(cboAduana, aServ.FormatADU(aServ.GetAduanas), aduana)

            Me.txtOutGet()

        Catch ex As Exception
            ScreenUtils.ShowMessageError(ex.Message)
            Me.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Resets the date and time defaults. It runs on load and after each lookup. For example, if it
    ''' is now 10 May 14:30, the picker shows 11 May, and nothing before 10 May 14:30 can be picked.
    ''' </summary>
    Private Sub txtOutGet()

        Dim fecha As Date = DateAdd(DateInterval.Day, 1, Now)

        dtpFAvc.Value = fecha

        ' Value is already moved to tomorrow, so raising MinDate to the current moment does not
        ' pull Value down with it.
        dtpFAvc.MinDate = Now

        txtHora.Text = TextBoxDefaultValues.Hora

    End Sub

    ''' <summary>
    ''' Sanitizes the free-text boxes first, so the cleaned text is both what gets validated and
    ''' what gets sent.
    ''' </summary>
    Private Function ValidarFormAvc() As Boolean

        'Valido y muestro mensajes de error
        txtCalle.Text = FiltraCharsSuf(txtCalle.Text, False)
        txtLocalidad.Text = FiltraCharsSuf(txtLocalidad.Text, False)
        txtObs.Text = FiltraCharsSuf(txtObs.Text, False)
        ' AndAlso stops at the first invalid control, so only that control's error is shown.
        ' Observations are optional and are checked only when something is typed.
        If _
            txtCalle.ValidateTextbox(TextboxValidator1) AndAlso
            txtPuerta.ValidateTextbox(TextboxValidator1) AndAlso
            txtLocalidad.ValidateTextbox(TextboxValidator1) AndAlso
            txtTelefono.ValidateTextbox(TextboxValidator1) AndAlso
            dtpFAvc.ValidateDatePicker(TextboxValidator1, ErrFechaFuturo) AndAlso
            txtHora.ValidateTextbox(TextboxValidator1) AndAlso
            (String.IsNullOrEmpty(txtObs.Text) OrElse txtObs.ValidateTextbox(TextboxValidator1)) Then

            Return True
        End If

        Return False

    End Function

    ''' <summary>
    ''' Runs when focus leaves the ID box, and is also called directly after picking a declaration.
    ''' If the ID, the text check or the office fails, previously fetched values are cleared, so
    ''' they cannot be registered under a different ID.
    ''' </summary>
    Private Sub btnIDDT_Validated(sender As Object, e As EventArgs) Handles txtIDDT.Validated

        Try

            If Not String.IsNullOrEmpty(txtIDDT.Text) AndAlso
            txtIDDT.ValidateTextbox(TextboxValidator1) AndAlso
            ControlExtensions.ValidateCombobox(cboAduana, RequiredValidator1, True) Then

                Dim aServ As New AVCService

                Dim consulta As jsonAVCConsultar

                consulta = aServ.ConsultarAvisoCarga(txtIDDT.Text, cboAduana.SelectedValue, cuit)

                txtImpoCuit.Text = consulta.CuitImportador

                txtImpoDesc.Text = consulta.DescImportador

                txtDep.Text = consulta.Deposito

                txtDepDesc.Text = consulta.DescDeposito

                txtFOfic.Text = consulta.FechaOficializacion

                ' When no street comes back, whatever the user typed in the address boxes is kept.
                If Not String.IsNullOrEmpty(consulta.Calle) Then
                    'por un error del cli no viene informado calle,puerta y telefono
                    txtCalle.Text = consulta.Calle
                    txtPuerta.Text = consulta.NroPuerta
                    txtLocalidad.Text = consulta.Localidad
                    txtTelefono.Text = consulta.Telefono

                End If

                ' An empty observation from the lookup also leaves the user's text in place.
                If Not String.IsNullOrEmpty(consulta.Observaciones) Then
                    txtObs.Text = consulta.Observaciones
                End If


                'Estos 3 campos solo se usan en la registración del AVC
                CDDTRAMO = consulta.CDDTRAMO
                CDDTCIRVIS = consulta.CDDTCIRVIS
                ETADDT = consulta.ETADDT

                ' Date and time are reset after every successful lookup, which discards any
                ' earlier choice.
                txtOutGet()

            Else
                LimpiaTextboxItemsBuscados()
            End If

        Catch ex As WelbeToException
            LimpiaTextboxItemsBuscados()
            Cursor = Cursors.Default
            Me.Activate()
            ScreenUtils.ShowMessageInfo(ex.Message)
        Catch ex As Exception
            LimpiaTextboxItemsBuscados()
            Cursor = Cursors.Default
            Me.Activate()
            ScreenUtils.ShowCriticalError(ex)

        End Try

    End Sub

    ''' <summary>
    ''' Leaves txtIDDT untouched, so after a failed lookup the user can correct the ID.
    ''' </summary>
    Private Sub LimpiaTextboxItemsBuscados()

        txtImpoCuit.Text = Nothing

        txtImpoDesc.Text = Nothing

        txtDep.Text = Nothing

        txtDepDesc.Text = Nothing

        txtFOfic.Text = Nothing

        txtCalle.Text = Nothing
        txtPuerta.Text = Nothing
        txtLocalidad.Text = Nothing
        txtTelefono.Text = Nothing

        txtObs.Text = Nothing

        CDDTRAMO = Nothing
        CDDTCIRVIS = Nothing
        ETADDT = Nothing

    End Sub

    ''' <summary>
    ''' Stops every checked row in a single service call. The list is not reloaded afterwards.
    ''' </summary>
    Private Sub btnStop_Click(sender As Object, e As EventArgs) Handles btnStop.Click

        Try

            Dim listToStop As New List(Of ListViewItem)

            ' Copied into a List so that FindAll can filter on the Checked state.
            Dim listCheckeados As List(Of ListViewItem) = lvAVC.Items.Cast(Of ListViewItem).ToList

            listToStop = listCheckeados.FindAll(Function(i) i.Checked)

            If listToStop.Count = 0 Then

                ScreenUtils.ShowMessageError(ErrItemNoSeleccionado)

                Exit Sub

            End If

            If ScreenUtils.ShowMessageQuestion(Pregunta_DetenerAviso) = MsgBoxResult.No Then
                Exit Sub
            End If

            Dim textointermedio As String = Desp

            ' The first-column text of each checked row is joined with the Desp resource. For
            ' example, rows A and B become A, then Desp, then B.
            Dim listToParsed = String.Join(textointermedio, listToStop.Select(Function(i) i.Text).ToList)

            Cursor = Cursors.WaitCursor

            Dim aServ = New AVCService

            aServ.DetenerAvisosDeCarga(GetKitID.GetKITID(), listToParsed)

            Cursor = Cursors.Default

            ScreenUtils.ShowMessageInfo(ConsultaExitosa)

        Catch ex As Exception
            Cursor = Cursors.Default
            ScreenUtils.ShowMessageError(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Reloads the list each time the second tab is selected. Clearing it first keeps rows from
    ''' piling up on reselection. Any error closes the whole form.
    ''' </summary>
    Private Sub tabControl1_SelectionChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged

        Try
            If TabControl1.SelectedTab.Equals(TabPage2) Then

                Me.Activate()
                lblCuitDesp.Visible = True
                lblCuitDesp.Text = cuit
                lvAVC.Items.Clear()

                Cursor = Cursors.WaitCursor

                Dim aServ As New AVCService

                Dim listaAvc As List(Of jsonAVCConsultarTodos) = aServ.ConsultarAvisosDeCarga(cuit)

                ' The cursor is restored before the empty check, so the early Exit Sub does not
                ' leave it waiting.
                Cursor = Cursors.Default

                If listaAvc.Count = 0 Then
                    ScreenUtils.ShowMessageInfo(NoHayAvisosDeCargaActivos)
                    Exit Sub
                End If

                CargaListView(listaAvc)

            End If

        Catch ex As Exception
            Cursor = Cursors.Default
            ScreenUtils.ShowMessageError(ex.Message)
            Me.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Rows are added newest first by FechaHoraAVC. The order of the subitems must match the column
    ''' order of lvAVC, and the CSV export follows that order.
    ''' </summary>
    Private Sub CargaListView(e As List(Of jsonAVCConsultarTodos))

        Dim item As ListViewItem

        For Each i As jsonAVCConsultarTodos In e.OrderByDescending(Function(s) s.FechaHoraAVC)

            item = New ListViewItem(i.Iddtext)
            item.SubItems.Add(i.CUITImpoExpo)
            item.SubItems.Add(i.FechaOficializacion)
            item.SubItems.Add(i.Estado)
            item.SubItems.Add(i.Canal)
            item.SubItems.Add(i.Aduana)
            item.SubItems.Add(i.Deposito)
            item.SubItems.Add(i.IdentificadorAVC)

            item.SubItems.Add(If(ErrFld.Equals(i.FechaHoraAVC), ErrFld, i.FechaHoraAVC))
            item.SubItems.Add(i.Calle)
            item.SubItems.Add(i.NroPuerta)
            item.SubItems.Add(i.Localidad)
            item.SubItems.Add(i.Telefono)
            item.SubItems.Add(i.Observaciones)

            lvAVC.Items.Add(item)

        Next

    End Sub

#End Region

#Region "Event Handlers"

    ''' <summary>
    ''' Opens the declaration picker, filtered by the selected office and the CUIT.
    ''' </summary>
    Private Sub cmdSINIM_Click(sender As Object, e As EventArgs) Handles btnIDDT.Click

        If ControlExtensions.ValidateCombobox(cboAduana, RequiredValidator1, True) Then
            Dim consultaIDDT As New ConsDeclarations
            consultaIDDT.ShowDialog(cboAduana.SelectedValue, cuit, FiltroDestinacionesDefault.Cobli, False)

            If consultaIDDT.Declaration.Count > 0 Then

                ' Only the first selected declaration is used.
                txtIDDT.Text = consultaIDDT.Declaration.Item(0).Declaracion

                ' Setting Text from code does not raise Validated, so the lookup is called
                ' directly.
                Call btnIDDT_Validated(Nothing, EventArgs.Empty)

            End If

        End If

    End Sub


    ''' <summary>
    ''' The importer and deposit boxes are filled only by a successful lookup, so a form typed by
    ''' hand without a lookup is rejected.
    ''' </summary>
    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click

        Dim aServ As AVCService

        Dim registroAvc As jsonAVCRegistrar

        Try

            If _
                txtIDDT.ValidateTextbox(TextboxValidator1) AndAlso
                Me.ValidarFormAvc AndAlso
                ControlExtensions.ValidateCombobox(cboAduana, RequiredValidator1, True) AndAlso
                 Not String.IsNullOrEmpty(txtImpoCuit.Text) AndAlso
                  Not String.IsNullOrEmpty(txtDep.Text) Then

                If ScreenUtils.ShowMessageQuestion(Pregunta_Aceptar) = MsgBoxResult.No Then
                    Exit Sub
                End If

                Cursor = Cursors.WaitCursor

                aServ = New AVCService

                ' The date is formatted with DateFormat. The hidden values from the lookup and the
                ' client number travel together with the visible fields.
                registroAvc = aServ.RegistrarAvisoCarga(cboAduana.SelectedValue,
                                                        txtIDDT.Text,
                                                        txtImpoCuit.Text,
                                                        cuit,
                                                        txtDep.Text,
                                                        dtpFAvc.Value.DateToString(DateFormat),
                                                        txtHora.Text,
                                                        CDDTRAMO,
                                                        CDDTCIRVIS,
                                                        txtCalle.Text,
                                                        txtPuerta.Text,
                                                        txtLocalidad.Text,
                                                        txtTelefono.Text,
                                                        GetKitID.GetKITID(),
                                                        b.Client.NroCliente,
                                                        ETADDT,
                                                        txtFOfic.Text,
                                                        txtObs.Text)


                Cursor = Cursors.Default
                ' The identifier returned by the service is shown in the success message.
                ScreenUtils.ShowMessageInfo(String.Format(ConsultaExitosaAVC, registroAvc.IdentificadorAVC))
                ' Clearing the ID and the fetched fields keeps the same notice from being
                ' submitted twice by another Accept click.
                txtIDDT.Text = Nothing
                LimpiaTextboxItemsBuscados()

            End If

        Catch ex As WelbeToException
            Cursor = Cursors.Default
            Me.Activate()
            ScreenUtils.ShowMessageInfo(ex.Message)
        Catch ex As Exception
            Cursor = Cursors.Default
            Me.Activate()
            ScreenUtils.ShowCriticalError(ex)
        End Try


    End Sub

    ''' <summary>
    ''' Exports exactly the rows currently in lvAVC, so nothing is written until the second tab has
    ''' been loaded.
    ''' </summary>
    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click

        ControlExtensions.ExportToCsv(lvAVC, Export_CSV, Nothing)

    End Sub

#End Region

End Class
