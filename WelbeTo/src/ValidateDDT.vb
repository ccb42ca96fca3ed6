''' <summary>
''' Shows the declarations found for the two values given to the constructor, lets the user attach a
''' profile to rows and starts validation of the rows that have one. Load runs the query and passes
''' the result to ViewReport.CheckIfValid before filling the list view. The double-click, menu and
''' profiles button write into column 6, and only on rows that carry the invalid-state or no-items
''' markers. The validate button reads column 6 from every row, merges the values into the stored
''' profile list and can show pre-validation errors for confirmation. Only after that confirmation
''' does it save the profiles and call Main.threadValidateAllDDT.
''' </summary>
Public Class ValidateDDT

    ''' <summary>
    ''' Maps the IDDT text in column 1 to the profile in column 6; Add throws on a duplicate IDDT,
    ''' which the catch in btnValidar_Click reports.
    ''' </summary>
    Private DDTSelected As New Dictionary(Of String, String)
    ''' <summary>
    ''' Holds an entry only for IDDTs whose error list has at least one item.
    ''' </summary>
    Private DDTWithErrors As New Dictionary(Of String, List(Of String))
    Private CDDTAGR As String
    Private CDDTBUR As String
    Private ReadOnly lvwColumnSorter As ListViewColumnSorter
    Private _db As DraftReader.Database

    Public Sub New(pCDDTAGR As String, pCDDTBUR As String)
        InitializeComponent()
        ' Must follow InitializeComponent, because lvDeclaration exists only after it runs.
        lvwColumnSorter = New ListViewColumnSorter(lvDeclaration)
        CDDTAGR = pCDDTAGR
        CDDTBUR = pCDDTBUR
        _db = New DraftReader.Database(AppGlobals.ConectionString, WelbeTo.Logging.LogUtils.Logger(GetType(ValidateDDT)))
    End Sub

    ''' <summary>
    ''' Doubles single quotes so a value can be formatted into SQL text, and turns Nothing into an
    ''' empty string; for example, O'Brien becomes O''Brien.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        Return If(value, "").Replace("'", "''")
    End Function

    Private Sub ValidateDDT_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Try
            btnPerfiles.Visible = False
            Activate()
            ' Label308 is the query template, filled with the two escaped constructor values.
            Dim ddts As List(Of DraftReader.UserDDTs) = _db.QueryDB(Of DraftReader.UserDDTs)(String.Format(Label308, SqlText(CDDTAGR), SqlText(CDDTBUR)))
            ViewReport.CheckIfValid(ddts)
            ' With no rows the list stays empty and btnValidar keeps its designer state.
            If ddts.Count > 0 Then
                loadListView(ddts)
                btnValidar.Enabled = True
            End If
        Catch ex As Exception
            ScreenUtils.ShowCriticalError(ex)
            ' Any load failure shows the error and closes the form.
            Close()
        End Try
    End Sub

    Private Sub loadListView(ByVal pDDT As List(Of DraftReader.UserDDTs))
        Dim lviItem As ListViewItem
        For Each itemReport As DraftReader.UserDDTs In pDDT
            ' Columns are 0 IEXT, 1 IDDT, 2 and 3 names, 4 status, 5 ITEMS and 6 profile; column 6
            ' starts as Label20, and validation treats any non-empty text there as an assigned
            ' profile.
            lviItem = New ListViewItem(itemReport.IEXT)
            lviItem.SubItems.Add(itemReport.IDDT)
            lviItem.SubItems.Add(itemReport.LDDTNOMIOE)
            lviItem.SubItems.Add(itemReport.LDDTNOMFOD)
            lviItem.SubItems.Add(itemReport.CDDTSTUSGG)
            lviItem.SubItems.Add(itemReport.ITEMS)
            lviItem.SubItems.Add(Label20)
            lvDeclaration.Items.Add(lviItem)
        Next
    End Sub

    Private Sub lvDeclaration_DoubleClick(sender As Object, e As System.EventArgs) Handles lvDeclaration.DoubleClick
        Dim selectedPerfil As String
        If lvDeclaration.SelectedItems.Count > 0 Then
            Dim formSelectProfile As New SelectProfile
            formSelectProfile.ShowDialog()
            selectedPerfil = formSelectProfile.perfil
            ' Closing the dialog without a choice leaves an empty profile, so no row changes.
            If Not String.IsNullOrEmpty(selectedPerfil) Then
                For Each lvDeclarationItem As Object In lvDeclaration.SelectedItems
                    ' A selected row is updated only when column 4 or 5 holds the invalid-state
                    ' marker, or column 5 holds the no-items marker; other selected rows keep
                    ' their text.
                    If My.Resources.DeclaracionEstadoInvalido.Equals(lvDeclarationItem.SubItems(4).Text) OrElse My.Resources.DeclaracionEstadoInvalido.Equals(lvDeclarationItem.SubItems(5).Text) OrElse My.Resources.DeclaracionSinItems.Equals(lvDeclarationItem.SubItems(5).Text) Then
                        lvDeclarationItem.SubItems(6).Text = selectedPerfil
                    End If
                Next
            End If
        End If
    End Sub

    Private Sub SeleccionarPerfilToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SeleccionarPerfilToolStripMenuItem.Click
        ' Reuses the double-click logic on the current selection.
        lvDeclaration_DoubleClick(sender, e)
    End Sub

    Private Sub BorrarPerilSeleccionadoToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BorrarPerilSeleccionadoToolStripMenuItem.Click
        If lvDeclaration.SelectedItems.Count > 0 Then
            For Each lvDeclarationItem As Object In lvDeclaration.SelectedItems
                ' Clears the profile on every selected row regardless of its state, so validation
                ' skips that row.
                lvDeclarationItem.SubItems(6).Text = Nothing
            Next
        End If
    End Sub

    Private Sub btnValidar_Click(sender As System.Object, e As System.EventArgs) Handles btnValidar.Click
        Try
            If lvDeclaration.Items.Count > 0 Then
                ' Yields Nothing when the setting is absent, which turns off the error check
                ' below.
                Dim tipoUsuario As String = RegistryConfig.GetValue(RegistryConfig.RegistrySection.General, Seleccionar_tipo_usuario, Nothing)
                Me.DDTSelected.Clear()
                Me.DDTWithErrors.Clear()
                ' Loaded once and changed in memory; it is written back only after the user
                ' confirms.
                Dim dataPerfil As List(Of Perfil.DataPerfil) = Perfil.LoadPerfs
                For i As Integer = 0 To lvDeclaration.Items.Count - 1
                    If Not String.IsNullOrEmpty(lvDeclaration.Items(i).SubItems(6).Text) Then
                        DDTSelected.Add(lvDeclaration.Items(i).SubItems(1).Text, lvDeclaration.Items(i).SubItems(6).Text)
                        Dim rowIddt As String = lvDeclaration.Items(i).SubItems(1).Text
                        ' The lambda captures rowIddt, a fresh local on each pass.
                        Dim storedPerfil As Perfil.DataPerfil = dataPerfil.Find(Function(d) d.IDDT = rowIddt)
                        If storedPerfil IsNot Nothing Then
                            storedPerfil.RoboPeril = lvDeclaration.Items(i).SubItems(6).Text
                        Else
                            dataPerfil.Add(New Perfil.DataPerfil With {.IDDT = rowIddt, .RoboPeril = lvDeclaration.Items(i).SubItems(6).Text})
                        End If
                        ' Errors are collected only when ModActivo is set and the stored user type
                        ' equals ModasActiva.
                        If ModActivo AndAlso tipoUsuario IsNot Nothing AndAlso tipoUsuario = ModasActiva Then
                            Dim result As List(Of String) = DDT_WithErrors(lvDeclaration.Items(i).SubItems(1).Text)
                            If result.Count > 0 Then
                                DDTWithErrors.Add(lvDeclaration.Items(i).SubItems(1).Text, result)
                            End If
                        End If
                    End If
                Next
                ' With no profiled row the user is informed and nothing is saved or started.
                If DDTSelected.Count = 0 Then
                    ScreenUtils.ShowMessageInfo(msg_6)
                    Exit Sub
                End If

                If DDTWithErrors.Count > 0 Then
                    Dim frm As New ShowErrorsPreValidation
                    frm.ShowDialog(DDTWithErrors)
                    ' Any result other than OK from the error dialog aborts before profiles are
                    ' saved.
                    If Not frm.DialogResult.Equals(DialogResult.OK) Then
                        Exit Sub
                    End If
                End If
                ' Profiles are saved before the validation thread starts.
                Perfil.Save(dataPerfil)
                If DDTSelected.Count > 0 Then
                    ' Records usage, with the count of selected declarations formatted into
                    ' Label127.
                    InfoService.RegistrarUso(Uso_Functions.VALIDAR_DECLARACIONES, String.Format(Label127, DDTSelected.Count))
                    My.Forms.Main.threadValidateAllDDT(DDTSelected)
                End If
            End If
        Catch ex As Exception
            AppGlobals.SaveSettings(False, Nothing)
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub

    Private Sub btnPerfiles_Click(sender As System.Object, e As System.EventArgs) Handles btnPerfiles.Click
        Try
            Dim dataPerfil As List(Of Perfil.DataPerfil) = Perfil.LoadPerfs
            If dataPerfil.Count > 0 Then
                ' Eligible rows take their stored profile by IDDT; a row with no stored entry gets
                ' Nothing through ?. and so is skipped at validation.
                For Each item As ListViewItem In lvDeclaration.Items
                    'WELBETOVP-1488: Creation of profiles for declarations with wrong AR states too
                    If My.Resources.DeclaracionEstadoInvalido.Equals(item.SubItems(4).Text) OrElse My.Resources.DeclaracionEstadoInvalido.Equals(item.SubItems(5).Text) OrElse My.Resources.DeclaracionSinItems.Equals(item.SubItems(5).Text) Then
                        'We need to check if the DDT is in dataPerfil list
                        item.SubItems(6).Text = dataPerfil.Find(Function(d) d.IDDT = item.SubItems(1).Text)?.RoboPeril
                    End If
                Next
                ScreenUtils.ShowMessageInfo(msg_25)
            Else
                ' Shown when no profiles are stored; the list is left untouched.
                ScreenUtils.ShowMessageInfo(Label309)
            End If
        Catch ex As Exception
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub

End Class
