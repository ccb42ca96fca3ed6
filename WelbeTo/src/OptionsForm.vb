' A settings dialog that loads per-user options from the registry, lets the user edit them, and
' writes them back. It also manages ClaveFiscal entries on a second tab. On load, PDFOptions reads
' each setting through Registro; when a value is missing it writes a default and otherwise mirrors
' the value into the controls. The radio and checkbox handlers then keep the dependent controls
' enabled or disabled. btnSave_Click validates the backup inputs, writes every setting to the HKCU
' key named by My.Resources.RegWelbeTo, and starts or stops the PDF and backup timers on the main
' form. Selecting the Varios tab resolves CuitDespachante from the database, and
' ClaveFiscalService lists, adds and deletes keys for that value, reloading the list after each
' change.
Imports WelbeTo.Logging
Imports DraftReader

Public Class OptionsForm

#Region "VARIABLES"

    ''' <summary>
    ''' Created in the constructor from Params.dataAccess and a logger for this form; in this form
    ''' it is read only by GetCuitDespachanteMOA.
    ''' </summary>
    Private db As DraftReader.Database

    Private Property IHaveLoadDeclarations As Boolean
    ''' <summary>
    ''' Assigned each time the Varios tab is selected; it fills the group box caption and is passed
    ''' to every ClaveFiscalService call, so the add and delete buttons work with whatever value the
    ''' last tab switch produced, including Nothing.
    ''' </summary>
    Private Property CuitDespachante As String

#End Region

    Public Sub New()
        InitializeComponent()
        ' Built after InitializeComponent so the database helper exists before any tab change can
        ' trigger a query.
        db = New DraftReader.Database(Params.dataAccess, LogUtils.Logger(GetType(OptionsForm)))
    End Sub

#Region "OPTIONS TAB"

    ''' <summary>
    ''' Re-enables the folder buttons and PDF checkboxes, then loads every stored setting; the
    ''' registry also receives defaults for any missing values during this load.
    ''' </summary>
    Private Sub OptionsForm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Try
            btnSelectOfic.Enabled = True
            btnSelectProv.Enabled = True

            chbAnswerQuestion.Enabled = True
            chbPDFCuitImpo.Enabled = True
            chbHabPDF.Enabled = True

            PDFOptions()
        Catch ex As Exception
            ' Any failure while reading or writing the defaults shows the message and closes the
            ' dialog, so the form is never left open with only part of the settings loaded.
            ShowMessageError(ex.Message)
            Me.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Each block reads a key with Nothing as the fallback, so Nothing means the key is absent. For
    ''' yes/no settings an absent key gets Registro.ValueFALSE written and the control keeps its
    ''' designer state; otherwise the control is set from the stored text. Example: PDFCUITIMPO
    ''' missing writes ValueFALSE and leaves chbPDFCuitImpo as designed, while a stored ValueTRUE
    ''' checks it.
    ''' </summary>
    Private Sub PDFOptions()

        ' directorio de provisorios
        Dim dirProv As String = Registro.ValueRegWelbeTo(Registro.Ubicacion.WelbeTo, Registro.KeyName.WELBETO_DIR_PROV, Nothing)
        If dirProv Is Nothing Then
            ' The default sits under the application folder and is written back immediately, so
            ' later reads elsewhere find a path even if the user never saves.
            dirProv = My.Application.Info.DirectoryPath & "\Archivos Provisorios"
            Registro.SetValueRegWelbeTo(Registro.Ubicacion.WelbeTo, Registro.KeyName.WELBETO_DIR_PROV, dirProv)
        End If
        txtDirProv.Text = dirProv

        ' directorio de oficializados
        Dim dirOfic As String = Registro.ValueRegWelbeTo(Registro.Ubicacion.WelbeTo, Registro.KeyName.WELBETO_DIR_OFIC, Nothing)
        If dirOfic Is Nothing Then
            dirOfic = My.Application.Info.DirectoryPath & "\Archivos Oficializados"
            Registro.SetValueRegWelbeTo(Registro.Ubicacion.WelbeTo, Registro.KeyName.WELBETO_DIR_OFIC, dirOfic)
        End If
        txtDirOfic.Text = dirOfic

        Dim tipoPDF As String = Registro.ValueRegWelbeTo(Registro.Ubicacion.WelbeTo, Registro.KeyName.PDFCUITIMPO, Nothing)
        If tipoPDF Is Nothing Then
            Registro.SetValueRegWelbeTo(Registro.Ubicacion.WelbeTo, Registro.KeyName.PDFCUITIMPO, Registro.ValueFALSE)
        Else
            ' Only an exact match with Registro.ValueTRUE checks the box; any other stored text,
            ' including ValueFALSE, clears it.
            chbPDFCuitImpo.Checked = (tipoPDF = Registro.ValueTRUE)
        End If

        Dim habPDF As String = Registro.ValueRegWelbeTo(Registro.Ubicacion.WelbeTo, Registro.KeyName.WELBETO_PDF_HAB, Nothing)
        If habPDF Is Nothing Then
            Registro.SetValueRegWelbeTo(Registro.Ubicacion.WelbeTo, Registro.KeyName.WELBETO_PDF_HAB, Registro.ValueFALSE)
        Else
            chbHabPDF.Checked = (habPDF = Registro.ValueTRUE)
        End If

        Dim AnswerQuestion As String = Registro.ValueRegWelbeTo(Registro.Ubicacion.WelbeTo, Registro.KeyName.ANSWER_QUESTON, Nothing)
        If AnswerQuestion Is Nothing Then
            Registro.SetValueRegWelbeTo(Registro.Ubicacion.WelbeTo, Registro.KeyName.ANSWER_QUESTON, Registro.ValueFALSE)
        Else
            chbAnswerQuestion.Checked = (AnswerQuestion = Registro.ValueTRUE)
        End If

        Dim backupHab As String = Registro.ValueRegWelbeTo(Registro.Ubicacion.WelbeTo, Registro.KeyName.WELBETO_TIMER_BACKUP_HAB, Nothing)
        If backupHab Is Nothing Then
            Registro.SetValueRegWelbeTo(Registro.Ubicacion.WelbeTo, Registro.KeyName.WELBETO_TIMER_BACKUP_HAB, Registro.ValueFALSE)
        Else
            ' Enables the whole backup group here by hand; if setting chbBackup.Checked changes
            ' its state, chbBackup_CheckedChanged also runs and applies the same enabled states
            ' plus the day controls for the chosen mode.
            If backupHab = Registro.ValueTRUE Then
                btnSave.Enabled = True
                rbDiaria.Enabled = True
                rbSemanal.Enabled = True
                rbMensual.Enabled = True
                cboHorario.Enabled = True
                btnBackups.Enabled = True
                cbEliminar.Enabled = True
                lblday.Enabled = True
                chbBackup.Checked = True
            Else
                chbBackup.Checked = False
            End If
        End If

        ' The backup type decides which radio button is checked, and through that radio's handler,
        ' which day controls are usable.
        Dim typeBackup As String = Registro.ValueRegWelbeTo(Registro.Ubicacion.WelbeTo, Registro.KeyName.INTELSIM_TYPE_BACKUP, Nothing)
        If typeBackup Is Nothing Then
            ' With no stored type, daily is written and selected, and no day list is read or
            ' written.
            Registro.SetValueRegWelbeTo(Registro.Ubicacion.WelbeTo, Registro.KeyName.INTELSIM_TYPE_BACKUP, TYPE_BACKUP_DIARIO)
            rbDiaria.Checked = True
        Else
            ' Read once and shared: the weekly branch treats it as a list of weekday digits and
            ' the monthly branch as one day to find in cboDias.
            Dim daysBackup As String = Registro.ValueRegWelbeTo(Registro.Ubicacion.WelbeTo, Registro.KeyName.WELBETO_DAYS_BACKUP, Nothing)

            ' Only the daily and weekly constants are matched explicitly; any other stored text
            ' falls into Case Else and is shown as monthly.
            Select Case typeBackup
                Case TYPE_BACKUP_DIARIO
                    rbDiaria.Checked = True
                Case TYPE_BACKUP_SEMANAL
                    rbSemanal.Checked = True

                    If daysBackup Is Nothing Then
                        ' With no stored day list, the default list is written and cbLU through
                        ' cbVI are checked to match it.
                        Registro.SetValueRegWelbeTo(Registro.Ubicacion.WelbeTo, Registro.KeyName.WELBETO_DAYS_BACKUP, REGISTRY_DAYS_WEEK_BACKUP_DEFAULT)
                        cbLU.Checked = True
                        cbMA.Checked = True
                        cbMI.Checked = True
                        cbJU.Checked = True
                        cbVI.Checked = True
                    Else
                        ' Splits on '-' and drops empty entries, so a trailing separator such as
                        ' in "1-3-0-" yields {"1","3","0"}, which checks cbLU, cbMI and cbDO.
                        Dim days As String() = daysBackup.Split({"-"c}, StringSplitOptions.RemoveEmptyEntries)

                        ' Checkboxes are only ever set to True here, never cleared, so days
                        ' missing from the stored list keep their designer state.
                        For Each i As String In days
                            ' Contains receives the integer converted to the text "1" and does a
                            ' substring test; each entry is tested against all seven digits, and
                            ' the mapping cbLU=1 through cbSA=6 with cbDO=0 matches the one
                            ' btnSave_Click writes.
                            If i.Contains(1) Then
                                cbLU.Checked = True
                            End If

                            If i.Contains(2) Then
                                cbMA.Checked = True
                            End If

                            If i.Contains(3) Then
                                cbMI.Checked = True
                            End If

                            If i.Contains(4) Then
                                cbJU.Checked = True
                            End If

                            If i.Contains(5) Then
                                cbVI.Checked = True
                            End If
                            If i.Contains(6) Then
                                cbSA.Checked = True
                            End If

                            If i.Contains(0) Then
                                cbDO.Checked = True
                            End If
                        Next
                    End If
                ' cboDias is only consulted for the monthly type.
                Case Else
                    rbMensual.Checked = True

                    If daysBackup Is Nothing Then
                        Registro.SetValueRegWelbeTo(Registro.Ubicacion.WelbeTo, Registro.KeyName.WELBETO_DAYS_BACKUP, REGISTRY_DAYS_BACKUP_DEFAULT)
                        ' FindString returns the first item that starts with the text, or -1 when
                        ' none does, which leaves the combo without a selection.
                        cboDias.SelectedIndex = cboDias.FindString(REGISTRY_DAYS_BACKUP_DEFAULT)
                    Else
                        ' An empty stored value maps to -1, so the combo shows no selection
                        ' instead of searching for an empty prefix.
                        cboDias.SelectedIndex = If(String.IsNullOrEmpty(daysBackup), -1, cboDias.FindString(daysBackup))
                    End If
            End Select
        End If

        ' horario de backup
        Dim horarioBackup As String = Registro.ValueRegWelbeTo(Registro.Ubicacion.WelbeTo, Registro.KeyName.WELBETO_TIME_BACKUP, Nothing)
        ' Same pattern as the monthly day: write and select the default when the key is absent,
        ' otherwise prefix-match the stored time.
        If horarioBackup Is Nothing Then
            Registro.SetValueRegWelbeTo(Registro.Ubicacion.WelbeTo, Registro.KeyName.WELBETO_TIME_BACKUP, REGISTRY_TIME_BACKUP_DEFAULT)
            cboHorario.SelectedIndex = cboHorario.FindString(REGISTRY_TIME_BACKUP_DEFAULT)
        Else
            cboHorario.SelectedIndex = If(String.IsNullOrEmpty(horarioBackup), -1, cboHorario.FindString(horarioBackup))
        End If

        ' Directorio de Backups
        Dim dirBackup As String = Registro.ValueRegWelbeTo(Registro.Ubicacion.WelbeTo, Registro.KeyName.WELBETO_DIR_BACKUPS, Nothing)
        If dirBackup Is Nothing Then
            dirBackup = My.Application.Info.DirectoryPath & "\Backups"
            Registro.SetValueRegWelbeTo(Registro.Ubicacion.WelbeTo, Registro.KeyName.WELBETO_DIR_BACKUPS, dirBackup)
        End If
        ' The text box is filled on both paths, so it always shows either the stored folder or the
        ' freshly written default.
        txtBackups.Text = dirBackup

        ' eliminar archivos antiguos
        Dim deleteOlders As String = Registro.ValueRegWelbeTo(Registro.Ubicacion.WelbeTo, Registro.KeyName.WELBETO_ELIMINAR_OLDERS, Nothing)
        If deleteOlders Is Nothing Then
            Registro.SetValueRegWelbeTo(Registro.Ubicacion.WelbeTo, Registro.KeyName.WELBETO_ELIMINAR_OLDERS, Registro.ValueFALSE)
        Else
            ' Checking cbEliminar fires cbEliminar_CheckedChanged, which also enables
            ' txtNumberDelete; the count is loaded only on this path.
            If deleteOlders = Registro.ValueTRUE Then
                cbEliminar.Checked = True
                txtNumberDelete.Enabled = True
                Dim numerosConfigurados As String = Registro.ValueRegWelbeTo(Registro.Ubicacion.WelbeTo, Registro.KeyName.ELIMINAR_ARCHIVOS, Nothing)
                If numerosConfigurados Is Nothing Then
                    ' When ELIMINAR_ARCHIVOS is absent, the registry receives "0,30,60,90" and the
                    ' text box receives 3, which the assignment converts to the text "3".
                    Registro.SetValueRegWelbeTo(Registro.Ubicacion.WelbeTo, Registro.KeyName.ELIMINAR_ARCHIVOS, "0,30,60,90")
                    txtNumberDelete.Text = 3
                Else
                    txtNumberDelete.Text = numerosConfigurados
                End If
            Else
                cbEliminar.Checked = False
            End If
        End If

        ' When prevalidation is unavailable the checkbox is disabled and the key is neither read
        ' nor defaulted; btnSave_Click checks the same flag and skips writing it.
        If Params.PrevalidacionDisponible Then
            Dim PreValidation As String = Registro.ValueRegWelbeTo(Registro.Ubicacion.WelbeTo, Registro.KeyName.PREVALIDATION, Nothing)
            If PreValidation Is Nothing Then
                Registro.SetValueRegWelbeTo(Registro.Ubicacion.WelbeTo, Registro.KeyName.PREVALIDATION, Registro.ValueFALSE)
            Else
                If PreValidation = Registro.ValueTRUE Then
                    chbPreValidation.Checked = True
                Else
                    chbPreValidation.Checked = False
                End If
            End If
        Else
            chbPreValidation.Enabled = False
        End If

        ' liquidacion automatica
        Dim LqdAutomatica As String = Registro.ValueRegWelbeTo(Registro.Ubicacion.WelbeTo, Registro.KeyName.AUTO_LIQ, Nothing)
        If LqdAutomatica Is Nothing Then
            Registro.SetValueRegWelbeTo(Registro.Ubicacion.WelbeTo, Registro.KeyName.AUTO_LIQ, Registro.ValueFALSE)
        Else
            If LqdAutomatica = Registro.ValueTRUE Then
                chbAutoLiq.Checked = True
            Else
                chbAutoLiq.Checked = False
            End If
        End If

        ' CUIT de Importador Externo
        Dim CuitImpo As String = Registro.ValueRegWelbeTo(Registro.Ubicacion.WelbeTo, Registro.KeyName.CUIT_IMPORTADOR_DEFAULT, Nothing)
        ' An absent importer CUIT gets an empty string stored and the text box keeps its designer
        ' text.
        If CuitImpo Is Nothing Then
            Registro.SetValueRegWelbeTo(Registro.Ubicacion.WelbeTo, Registro.KeyName.CUIT_IMPORTADOR_DEFAULT, String.Empty)
        Else
            txtImpoCuit.Text = CuitImpo
        End If

    End Sub

    ' selección directorio provisorios
    Private Sub btnSelectProv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectProv.Click

        ' Starts the browser at the current text; cancelling leaves the text unchanged, and
        ' nothing reaches the registry until Save.
        FolderBrowserDialog1.SelectedPath = txtDirProv.Text
        FolderBrowserDialog1.Description = "Seleccione el directorio"

        If FolderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            txtDirProv.Text = FolderBrowserDialog1.SelectedPath
        End If

    End Sub

    ' selección directorio oficializados
    Private Sub btnSelectOfic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectOfic.Click

        ' FolderBrowserDialog1 is shared by three buttons; each sets SelectedPath first so the
        ' previous button's choice does not carry over.
        FolderBrowserDialog1.SelectedPath = txtDirOfic.Text
        FolderBrowserDialog1.Description = "Seleccione el directorio"

        If FolderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            txtDirOfic.Text = FolderBrowserDialog1.SelectedPath
        End If

    End Sub

    ' Diario
    Private Sub rbDiaria_CheckedChanged(sender As Object, e As EventArgs) Handles rbDiaria.CheckedChanged
        ' Each radio handler acts only when its own button becomes checked; the button being
        ' unchecked also raises CheckedChanged but falls through the If. Daily needs neither the
        ' month day nor weekdays, so both are disabled.
        If rbDiaria.Checked = True Then
            cboDias.Enabled = False
            cbDO.Enabled = False
            cbLU.Enabled = False
            cbMA.Enabled = False
            cbMI.Enabled = False
            cbJU.Enabled = False
            cbVI.Enabled = False
            cbSA.Enabled = False
        End If
    End Sub

    ' Semanal
    Private Sub rbSemanal_CheckedChanged(sender As Object, e As EventArgs) Handles rbSemanal.CheckedChanged
        ' Weekly uses only the seven weekday boxes; the month-day combo is disabled.
        If rbSemanal.Checked = True Then
            cboDias.Enabled = False
            cbDO.Enabled = True
            cbLU.Enabled = True
            cbMA.Enabled = True
            cbMI.Enabled = True
            cbJU.Enabled = True
            cbVI.Enabled = True
            cbSA.Enabled = True
        End If
    End Sub

    ' Mensual
    Private Sub rbMensual_CheckedChanged(sender As Object, e As EventArgs) Handles rbMensual.CheckedChanged
        ' Monthly uses only cboDias; the weekday boxes are disabled.
        If rbMensual.Checked = True Then
            cboDias.Enabled = True
            cbDO.Enabled = False
            cbLU.Enabled = False
            cbMA.Enabled = False
            cbMI.Enabled = False
            cbJU.Enabled = False
            cbVI.Enabled = False
            cbSA.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the master checkbox onto the mode buttons, time, folder button and delete option;
    ''' txtNumberDelete is left to cbEliminar_CheckedChanged.
    ''' </summary>
    Private Sub chbBackup_CheckedChanged(sender As Object, e As EventArgs) Handles chbBackup.CheckedChanged
        rbDiaria.Enabled = chbBackup.Checked
        rbSemanal.Enabled = chbBackup.Checked
        rbMensual.Enabled = chbBackup.Checked
        cboHorario.Enabled = chbBackup.Checked
        btnBackups.Enabled = chbBackup.Checked
        cbEliminar.Enabled = chbBackup.Checked
        lblday.Enabled = chbBackup.Checked
        ' The mode handler is re-run after the loop above so the day controls match the selected
        ' mode; it runs whether the box was checked or cleared, and daily needs no re-run because
        ' its state disables everything.
        If rbMensual.Checked = True Then
            rbMensual_CheckedChanged(Nothing, EventArgs.Empty)
        End If
        If rbSemanal.Checked = True Then
            rbSemanal_CheckedChanged(Nothing, EventArgs.Empty)
        End If
    End Sub

    ' activar días para borrar archivos
    Private Sub cbEliminar_CheckedChanged(sender As Object, e As EventArgs) Handles cbEliminar.CheckedChanged
        ' Only the enabled state follows the checkbox; the typed count is kept and written only if
        ' cbEliminar is checked at save time.
        txtNumberDelete.Enabled = cbEliminar.Checked
    End Sub

    ' selección directorio Backps
    Private Sub btnBackups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackups.Click

        ' Same shared dialog pattern as the other folder buttons.
        FolderBrowserDialog1.SelectedPath = txtBackups.Text
        FolderBrowserDialog1.Description = "Seleccione el directorio"

        If FolderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            txtBackups.Text = FolderBrowserDialog1.SelectedPath
        End If

    End Sub

    ' GUARDAR CAMBIOS DIRECTORIOS COMUNES
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        ' If the RegWelbeTo key is missing, nothing is written, yet the info message below is
        ' still shown.
        Try
            'abro el registro en HKCU
            Dim reg As String = My.Resources.RegWelbeTo
            Dim regKey As Microsoft.Win32.RegistryKey
            ' Opened writable; OpenSubKey returns Nothing when the key does not exist, which skips
            ' every write below.
            regKey = My.Computer.Registry.CurrentUser.OpenSubKey(reg, True)
            If Not (regKey Is Nothing) Then

                ' si tengo habilitado el PDF
                If chbHabPDF.Checked = True Then

                    ' guardo los directorios donde voy a grabar los archivos para el PDF
                    regKey.SetValue(Registro.KeyName.WELBETO_DIR_PROV, txtDirProv.Text)
                    regKey.SetValue(Registro.KeyName.WELBETO_DIR_OFIC, txtDirOfic.Text)
                    regKey.SetValue(Registro.KeyName.PDFCUITIMPO, If(chbPDFCuitImpo.Checked = True, Registro.ValueTRUE, Registro.ValueFALSE))
                    regKey.SetValue(Registro.KeyName.ANSWER_QUESTON, If(chbAnswerQuestion.Checked = True, Registro.ValueTRUE, Registro.ValueFALSE))
                    regKey.SetValue(Registro.KeyName.WELBETO_PDF_HAB, Registro.ValueTRUE)
                    ' TimerPDF lives on the main form; starting or stopping it here applies the
                    ' new setting without a restart.
                    My.Forms.Main.TimerPDF.Start()

                Else ' si está deshabilitado

                    regKey.SetValue(Registro.KeyName.WELBETO_PDF_HAB, Registro.ValueFALSE)
                    My.Forms.Main.TimerPDF.Stop()

                End If

                ' si tengo habilitado el BACKUP
                If chbBackup.Checked = True Then

                    ' An Exit Sub from this point on returns after the PDF settings are already
                    ' written, and without the confirmation message.
                    If Not cboHorario.ValidateCombobox(RequiredValidator1, True) OrElse
                       Not TextboxValidator1.ValidateControl(txtBackups) Then
                        Exit Sub
                    End If

                    ' BACKUP MENSUAL
                    If rbMensual.Checked Then
                        If Not cboDias.ValidateCombobox(RequiredValidator1, True) Then
                            Exit Sub
                        End If
                    End If

                    ' BACKUP SEMANAL
                    If rbSemanal.Checked And cbLU.Checked = False And cbMA.Checked = False And cbMI.Checked = False And cbJU.Checked = False And cbVI.Checked = False And cbSA.Checked = False And cbDO.Checked = False Then
                        TextboxValidator1.ErrorProvider.SetError(cbSA, BACKUP_ERROR_DAYS)
                        Exit Sub
                    Else
                        TextboxValidator1.ErrorProvider.SetError(cbSA, Nothing)
                    End If

                    ' An empty count gets its own message before the general validator runs.
                    If cbEliminar.Checked Then
                        If String.IsNullOrEmpty(txtNumberDelete.Text) Then
                            TextboxValidator1.ErrorProvider.SetError(txtNumberDelete, BACKUP_ERROR_DELETE_EMPTY)
                            Exit Sub
                        Else
                            If Not TextboxValidator1.ValidateControl(txtNumberDelete) Then
                                Exit Sub
                            End If
                            ' The minimum count depends on the mode: daily needs at least 3,
                            ' weekly 21, monthly 90. For example, weekly with "14" gives 14 < 21,
                            ' shows the weekly error and stops.
                            If rbDiaria.Checked = True AndAlso CDbl(txtNumberDelete.Text) < 3 Then
                                TextboxValidator1.ErrorProvider.SetError(txtNumberDelete, BACKUP_DIARIO_ERROR_DELETE_MIN)
                                Exit Sub
                            End If
                            If rbSemanal.Checked = True AndAlso CDbl(txtNumberDelete.Text) < 21 Then
                                TextboxValidator1.ErrorProvider.SetError(txtNumberDelete, BACKUP_SEMANAL_ERROR_DELETE_MIN)
                                Exit Sub
                            End If
                            If rbMensual.Checked = True AndAlso CDbl(txtNumberDelete.Text) < 90 Then
                                TextboxValidator1.ErrorProvider.SetError(txtNumberDelete, BACKUP_MENSUAL_ERROR_DELETE_MIN)
                                Exit Sub
                            End If

                            ' The count's error marker is cleared only after every mode check has
                            ' passed.
                            TextboxValidator1.ErrorProvider.SetError(txtNumberDelete, Nothing)
                        End If
                    End If

                    ' Only the keys for the selected mode are written; daily leaves
                    ' WELBETO_DAYS_BACKUP untouched, and the load code ignores it for that type.
                    If rbDiaria.Checked = True Then
                        regKey.SetValue(Registro.KeyName.INTELSIM_TYPE_BACKUP, TYPE_BACKUP_DIARIO)
                    End If

                    If rbMensual.Checked = True Then
                        ' cboDias was validated above, so a selection exists here.
                        regKey.SetValue(Registro.KeyName.WELBETO_DAYS_BACKUP, cboDias.SelectedItem)
                        regKey.SetValue(Registro.KeyName.INTELSIM_TYPE_BACKUP, TYPE_BACKUP_MENSUAL)
                    End If

                    If rbSemanal.Checked = True Then
                        ' Digits are appended in a fixed order, 1 to 6 then 0, each followed by
                        ' the separator; with cbLU, cbMI and cbDO checked, the result is "1", "3",
                        ' "0", each followed by the separator.
                        Dim dias As String = String.Empty
                        If cbLU.Checked = True Then
                            dias &= "1" & REGISTRY_DAYS_WEEK_BACKUP_SEPARATOR
                        End If

                        If cbMA.Checked = True Then
                            dias &= "2" & REGISTRY_DAYS_WEEK_BACKUP_SEPARATOR
                        End If

                        If cbMI.Checked = True Then
                            dias &= "3" & REGISTRY_DAYS_WEEK_BACKUP_SEPARATOR
                        End If

                        If cbJU.Checked = True Then
                            dias &= "4" & REGISTRY_DAYS_WEEK_BACKUP_SEPARATOR
                        End If

                        If cbVI.Checked = True Then
                            dias &= "5" & REGISTRY_DAYS_WEEK_BACKUP_SEPARATOR
                        End If

                        If cbSA.Checked = True Then
                            dias &= "6" & REGISTRY_DAYS_WEEK_BACKUP_SEPARATOR
                        End If

                        If cbDO.Checked = True Then
                            dias &= "0" & REGISTRY_DAYS_WEEK_BACKUP_SEPARATOR
                        End If

                        ' The weekly check above already rejected a save with no day checked, so
                        ' on this path the list is never empty.
                        If String.IsNullOrEmpty(dias) = False Then
                            regKey.SetValue(Registro.KeyName.WELBETO_DAYS_BACKUP, dias)
                        End If
                        regKey.SetValue(Registro.KeyName.INTELSIM_TYPE_BACKUP, TYPE_BACKUP_SEMANAL)
                    End If

                    ' The count is stored only while deletion is on; turning it off writes just
                    ' the flag and keeps the previous count.
                    If cbEliminar.Checked Then
                        regKey.SetValue(Registro.KeyName.WELBETO_ELIMINAR_OLDERS, Registro.ValueTRUE)
                        regKey.SetValue(Registro.KeyName.ELIMINAR_ARCHIVOS, txtNumberDelete.Text)
                    Else
                        regKey.SetValue(Registro.KeyName.WELBETO_ELIMINAR_OLDERS, Registro.ValueFALSE)
                    End If

                    regKey.SetValue(Registro.KeyName.WELBETO_TIME_BACKUP, cboHorario.SelectedItem)
                    regKey.SetValue(Registro.KeyName.WELBETO_DIR_BACKUPS, txtBackups.Text)
                    regKey.SetValue(Registro.KeyName.WELBETO_TIMER_BACKUP_HAB, Registro.ValueTRUE)

                    ' The enable flag, time and folder are written before TimerBackup starts.
                    My.Forms.Main.TimerBackup.Start()
                Else
                    regKey.SetValue(Registro.KeyName.WELBETO_TIMER_BACKUP_HAB, Registro.ValueFALSE)
                    My.Forms.Main.TimerBackup.Stop()
                End If

                ' Gated by the same flag as the load code, so the key is never written when
                ' prevalidation is unavailable.
                If Params.PrevalidacionDisponible Then
                    If chbPreValidation.Checked Then
                        regKey.SetValue(Registro.KeyName.PREVALIDATION, Registro.ValueTRUE)
                    Else
                        regKey.SetValue(Registro.KeyName.PREVALIDATION, Registro.ValueFALSE)
                    End If
                End If

                If chbAutoLiq.Checked Then
                    regKey.SetValue(Registro.KeyName.AUTO_LIQ, Registro.ValueTRUE)
                Else
                    regKey.SetValue(Registro.KeyName.AUTO_LIQ, Registro.ValueFALSE)
                End If


                ' An invalid importer CUIT does not stop the save; the field is cleared and an
                ' empty value is stored in its place.
                If txtImpoCuit.ValidateTextbox(TextboxValidator1) Then
                    regKey.SetValue(Registro.KeyName.CUIT_IMPORTADOR_DEFAULT, txtImpoCuit.Text)
                Else
                    txtImpoCuit.Clear()
                    regKey.SetValue(Registro.KeyName.CUIT_IMPORTADOR_DEFAULT, String.Empty)
                End If

                ' cierre la clave
                regKey.Close()
            End If

            ' Reached only after the writes finish or the key is missing. WelbeToException
            ' messages are shown as information and any other failure as a critical error.
            ShowMessageInfo(REGISTRATION_LOCAL_DONE)

        Catch ex As WelbeToException
            ShowMessageInfo(ex.Message)
        Catch ex2 As Exception
            ShowCriticalError(ex2)
        End Try

    End Sub

#End Region

#Region "VARIOS TAB"

    ''' <summary>
    ''' Returns the first row's CDDTAGR from GET_CUIT_DESPACHANTE_MOA, or Nothing when the session
    ''' flag is false, the query returns Nothing, or there are no rows. CBool throws when the
    ''' session value is not Boolean text, and the tab handler reports that as a critical error.
    ''' </summary>
    Private Function GetCuitDespachanteMOA() As String
        If CBool(SesionDeUsuario.CuitDespachante(SesionDeUsuario.Dato.MapaSeleccionado)) Then
            Dim mapaSeleccionado As String = SesionDeUsuario.CuitDespachante()
            If mapaSeleccionado IsNot Nothing Then
                ' Single quotes are doubled before the value is formatted into the SQL text; for
                ' example, ab'c becomes ab''c.
                mapaSeleccionado = mapaSeleccionado.Replace("'", "''")
            End If
            Dim resultado As List(Of DraftReader.DDT) = db.QueryDB(Of DraftReader.DDT)(String.Format(GET_CUIT_DESPACHANTE_MOA, mapaSeleccionado))
            If resultado IsNot Nothing AndAlso resultado.Count > 0 Then
                Return resultado(0).CDDTAGR
            End If
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Runs on every switch to tpVarios, so the CUIT and the key list are queried again each time
    ''' the tab is opened.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        Try
            If TabControl1.SelectedTab.Equals(tpVarios) Then

                CuitDespachante = GetCuitDespachanteMOA()
                ' A Nothing CUIT is formatted as empty text in the caption.
                gbMOA.Text = String.Format(ClaveFiscal.Manager.grupoText, CuitDespachante)
                CargarClavesCreadas()
            End If
        Catch ex As WelbeToException
            Me.Cursor = Cursors.Default
            ShowMessageInfo(ex.Message)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ShowCriticalError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Clears the list first, so a service failure leaves it empty. The wait cursor is reset here
    ''' only on success; each caller's Catch restores it after a failure. Each row's text is the
    ''' CUIT that btnDeleteClave_Click later passes to the service.
    ''' </summary>
    Private Sub CargarClavesCreadas()
        lvClaves.Items.Clear()
        Me.Cursor = Cursors.WaitCursor
        Dim service As ClaveFiscalService = New ClaveFiscalService
        Dim claves As List(Of jsonClaveFiscalConsultarTodas) = service.ConsultarTodaslasClaves(CuitDespachante)
        Me.Cursor = Cursors.Default
        For Each claveFiscal As jsonClaveFiscalConsultarTodas In claves
            Dim item = New ListViewItem(claveFiscal.CuitAConectar)
            lvClaves.Items.Add(item)
        Next
    End Sub

    Private Sub btnAgregarClave_Click(sender As Object, e As EventArgs) Handles btnAgregarClave.Click
        Try
            ' The second text box is validated only after the first passes, and the service is
            ' called only after the user confirms.
            If txtCuitAConectar.ValidateTextbox(TextboxValidator1) Then
                If txtCLV.ValidateTextbox(TextboxValidator1) Then

                    If ShowMessageQuestion(MsgClaveFiscal.QuestionConfirmacionGuardarClave) = vbYes Then
                        Me.Cursor = Cursors.WaitCursor
                        Dim service As ClaveFiscalService = New ClaveFiscalService
                        service.GuardarClaveFiscal(CuitDespachante, txtCuitAConectar.Text, txtCLV.Text)
                        Me.Cursor = Cursors.Default
                        txtCuitAConectar.Clear()
                        txtCLV.Clear()
                        ' The inputs are cleared and the list reloaded only after
                        ' GuardarClaveFiscal returns; if it throws, the typed values stay for
                        ' another attempt.
                        CargarClavesCreadas()
                    End If

                End If
            End If
        Catch ex As WelbeToException
            Me.Cursor = Cursors.Default
            ShowMessageInfo(ex.Message)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ShowCriticalError(ex)
        End Try
    End Sub

    Private Sub btnDeleteClave_Click(sender As Object, e As EventArgs) Handles btnDeleteClave.Click
        Try
            ' Nothing happens on an empty list; with items but no selection, the first item is
            ' selected and becomes the one offered for deletion.
            If lvClaves.Items.Count > 0 Then
                If lvClaves.SelectedItems.Count = 0 Then
                    lvClaves.Items(0).Selected = True
                End If

                If ShowMessageQuestion(String.Format(MsgClaveFiscal.QuestionConfirmacionBorrarClave, lvClaves.SelectedItems(0).Text)) = vbYes Then
                    Me.Cursor = Cursors.WaitCursor
                    Dim service As ClaveFiscalService = New ClaveFiscalService
                    ' The selected row's text is the CUIT sent for deletion, and the list is
                    ' reloaded afterward to show the result.
                    service.BorrarClaveFiscal(CuitDespachante, lvClaves.SelectedItems(0).Text)
                    Me.Cursor = Cursors.Default
                    CargarClavesCreadas()
                End If

            End If
        Catch ex As WelbeToException
            Me.Cursor = Cursors.Default
            ShowMessageInfo(ex.Message)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ShowCriticalError(ex)
        End Try
    End Sub
#End Region

End Class
