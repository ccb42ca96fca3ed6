Imports DraftReader

Public Class Passage
    ''' <summary>
    ''' Built once against lvDeclaraciones in the constructor and kept for the life of the form.
    ''' </summary>
    Private ReadOnly lvwColumnSorter As ListViewColumnSorter
    ''' <summary>
    ''' Read from the database on load, then passed in ISO form as the date filter for the product
    ''' id and STA lookups when a copy is accepted.
    ''' </summary>
    Private Property OperationDate As Date
    ''' <summary>
    ''' Fixed at construction together with bur; both filter the list query and the lookup of the
    ''' selected declaration.
    ''' </summary>
    Private Property cuit As String
    Private Property bur As String
    Private dbEngine As DraftReader.Database

    Public Sub New(pCUIT As String, pBUR As String)
        InitializeComponent()
        ' Must follow InitializeComponent, because lvDeclaraciones only exists once the designer
        ' code has run.
        Me.lvwColumnSorter = New ListViewColumnSorter(Me.lvDeclaraciones)
        Me.cuit = pCUIT
        Me.bur = pBUR
        Me.dbEngine = New DraftReader.Database(AppGlobals.ConectionString, Logging.LogUtils.Logger(GetType(Passage)))
    End Sub


    ''' <summary>
    ''' The operation date is read before the list is filled; any failure here shows the message and
    ''' closes the form, so it never stays open half loaded.
    ''' </summary>
    Private Sub Passage_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.Activate()
            Me.OperationDate = Me.dbEngine.GetOperationDate
            Me.lvDeclaraciones_DoubleClick()
        Catch ex As Exception
            ShowMessageError(ex.Message)
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' This parameterless overload hides the label, combo and button, clears the combo selection
    ''' and refills the list from the database. It runs on load and again after a successful copy,
    ''' so the new declaration appears and the old selection can't be resubmitted.
    ''' </summary>
    Private Sub lvDeclaraciones_DoubleClick()
        Me.lvDeclaraciones.Items.Clear()

        Me.lblIddtNum.Visible = False
        Me.lblIddtNum.Text = StringResources.Passage_lvDeclaraciones_DoubleClick
        Me.cboDest.Visible = False
        Me.cboDest.SelectedIndex = -1
        Me.btnAceptar.Visible = False


        ' String.Format puts cuit into {0} and bur into {1} of the query text.
        Dim DDTs As List(Of DraftReader.DDT) = Me.dbEngine.QueryDB(Of DraftReader.DDT)(String.Format(My.Queries.DDT_AllForBUR_And_TRans_FROM_DDT, cuit, bur))

        Dim Item As ListViewItem
        For Each DDT As DraftReader.DDT In DDTs
            ' Column 0 holds IDDT and column 3 holds ISTA; the label reads column 0 and
            ' lblDest_DoubleClick reads the status from column 3.
            Item = New ListViewItem(DDT.IDDT)
            Item.SubItems.Add(DDT.NDDTIMMIOE)
            Item.SubItems.Add(DDT.LDDTNOMFOD)
            Item.SubItems.Add(DDT.ISTA)
            Me.lvDeclaraciones.Items.Add(Item)
        Next
    End Sub

    Private Sub lvDeclaraciones_DoubleClick(sender As Object, e As EventArgs) Handles lvDeclaraciones.DoubleClick
        ' A double-click with no selected row does nothing, so the destination controls stay
        ' hidden.
        If Me.lvDeclaraciones.SelectedItems.Count > 0 Then
            Me.lblIddtNum.Visible = True
            Me.cboDest.Visible = True
            Me.btnAceptar.Visible = True
            Me.lblIddtNum.Text = Me.lvDeclaraciones.SelectedItems(0).SubItems(0).Text
            Me.lblDest_DoubleClick()
        End If

    End Sub


    ''' <summary>
    ''' Fills cboDest with the destination statuses offered for the selected row's status text,
    ''' which must be at least three characters long because both prefixes are cut before any case
    ''' is tested; for a status beginning "XYZ", iCode is "XY" and iCodeExtra is "XYZ".
    ''' </summary>
    Private Sub lblDest_DoubleClick()
        Dim DataSource As New List(Of Object)

        Dim iCode As String = Me.lvDeclaraciones.SelectedItems(0).SubItems(3).Text.Substring(0, 2)
        Dim iCodeExtra As String = Me.lvDeclaraciones.SelectedItems(0).SubItems(3).Text.Substring(0, 3)
        ' The first Case whose Contains test succeeds wins, so the order matters when one status
        ' name appears inside another. The first three cases build on the two-character prefix and
        ' the last three on the three-character one; each offers two of the other statuses, and
        ' any text that matches no case gets IsFinal and ArrivalPresentedExtra.
        Select Case True

            Case Me.lvDeclaraciones.SelectedItems(0).SubItems(3).Text.Contains(StatusNames.ArrivalPresented)
                DataSource.Add(New Tupla(Of String, String)(iCode & StatusNames.ArrivalProcessed, iCode & StatusNames.ArrivalProcessed))
                DataSource.Add(New Tupla(Of String, String)(iCode & StatusNames.UnloadingProcessed, iCode & StatusNames.UnloadingProcessed))
            Case Me.lvDeclaraciones.SelectedItems(0).SubItems(3).Text.Contains(StatusNames.ArrivalProcessed)
                DataSource.Add(New Tupla(Of String, String)(iCode & StatusNames.ArrivalPresented, iCode & StatusNames.ArrivalPresented))
                DataSource.Add(New Tupla(Of String, String)(iCode & StatusNames.UnloadingProcessed, iCode & StatusNames.UnloadingProcessed))
            Case Me.lvDeclaraciones.SelectedItems(0).SubItems(3).Text.Contains(StatusNames.UnloadingProcessed)
                DataSource.Add(New Tupla(Of String, String)(iCode & StatusNames.ArrivalPresented, iCode & StatusNames.ArrivalPresented))
                DataSource.Add(New Tupla(Of String, String)(iCode & StatusNames.ArrivalProcessed, iCode & StatusNames.ArrivalProcessed))
            Case Me.lvDeclaraciones.SelectedItems(0).SubItems(3).Text.Contains(StatusNames.IsFinal)
                DataSource.Add(New Tupla(Of String, String)(iCodeExtra & StatusNames.ArrivalPresentedExtra, iCodeExtra & StatusNames.ArrivalPresentedExtra))
                DataSource.Add(New Tupla(Of String, String)(iCodeExtra & StatusNames.UnloadingProcessedExtra, iCodeExtra & StatusNames.UnloadingProcessedExtra))
            Case Me.lvDeclaraciones.SelectedItems(0).SubItems(3).Text.Contains(StatusNames.ArrivalPresentedExtra)
                DataSource.Add(New Tupla(Of String, String)(iCodeExtra & StatusNames.IsFinal, iCodeExtra & StatusNames.IsFinal))
                DataSource.Add(New Tupla(Of String, String)(iCodeExtra & StatusNames.UnloadingProcessedExtra, iCodeExtra & StatusNames.UnloadingProcessedExtra))
            Case Else
                DataSource.Add(New Tupla(Of String, String)(iCodeExtra & StatusNames.IsFinal, iCodeExtra & StatusNames.IsFinal))
                DataSource.Add(New Tupla(Of String, String)(iCodeExtra & StatusNames.ArrivalPresentedExtra, iCodeExtra & StatusNames.ArrivalPresentedExtra))
        End Select


        ' Both tuple items hold the same string, so the text shown and SelectedValue are
        ' identical; index 0 leaves a destination always preselected.
        Me.cboDest.DisplayMember = "Item1"
        Me.cboDest.ValueMember = "Item2"
        Me.cboDest.DataSource = DataSource
        Me.cboDest.SelectedIndex = 0
    End Sub


    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        Try
            ' Both controls are visible only after a row was double-clicked, so a click before
            ' that does nothing.
            If Me.lblIddtNum.Visible AndAlso Me.cboDest.Visible Then
                Select Case ShowMessageQuestion(String.Format(StringResources.Passage_btnAceptar_ConfirmMessageBody, Me.lblIddtNum.Text, Me.cboDest.SelectedValue))
                    Case MsgBoxResult.Yes

                        ' When web client mode is off, confirming has no effect.
                        If Settings.IsWebClientModeOn Then

                            Me.Cursor = Cursors.WaitCursor

                            ' Re-reads the declaration from the database using cuit, bur and the
                            ' shown id; when it no longer exists, only the cursor is reset.
                            Dim DDT As DraftReader.DDT = Me.dbEngine.QueryDB(Of DraftReader.DDT)(String.Format(My.Queries.DDT_For_BUR_CUIT_IDDT, cuit, bur, Me.lblIddtNum.Text)).FirstOrDefault

                            If Not DDT Is Nothing Then
                                ' Every occurrence of the current status code in the id is
                                ' replaced by the destination: IDDT "A1XY0000" with ISTA "XY" and
                                ' destination "ZW" gives "A1ZW0000".
                                Dim DDTNUMNEW As String = DDT.IDDT.Replace(DDT.ISTA, Me.cboDest.SelectedValue)
                                ' If no row matches, reading CDDTPRD on Nothing raises an
                                ' exception that the outer Catch reports as a critical error,
                                ' before anything is written.
                                Dim ProducId As String = Me.dbEngine.QueryDB(Of DraftReader.GEN)(String.Format(My.Queries.GENS_ProducIds_CODDSTDDT, OperationDate.ToIso, Me.cboDest.SelectedValue)).FirstOrDefault.CDDTPRD

                                ' Every statement is collected first and sent in a single
                                ' ModifyInDB call; the insert takes six characters from index 9 of
                                ' the new number, so that number needs at least 15 characters.
                                Dim Querys As New List(Of String)
                                'INSERTO EL NUEVO DDT
                                Querys.Add(String.Format(My.Queries.DDT_InsertDDT, DDTNUMNEW, Me.cboDest.SelectedValue, DDTNUMNEW.Substring(9, 6), ProducId, DDT.IDDT))
                                'COPIO LOS MOVIMIENTOS
                                Querys.Add(String.Format(My.Queries.COPY_MOVIMIENTOS_DDT, DDTNUMNEW, DDT.IDDT))
                                'COPIO LAS LINEAS_DDT
                                Querys.Add(String.Format(My.Queries.COPY_LINEAS_DDT, DDTNUMNEW, DDT.IDDT))
                                'COPIO LOS ENVASES
                                Querys.Add(String.Format(My.Queries.COPY_ENVASES_DDT, DDTNUMNEW, DDT.IDDT))
                                'COPIO LAS T2
                                Querys.Add(String.Format(My.Queries.COPY_T2S_DDT, DDTNUMNEW, DDT.IDDT))
                                'COPIO LAS T1
                                Querys.Add(String.Format(My.Queries.COPY_T1S_DDT, DDTNUMNEW, DDT.IDDT))
                                'COPIO LOS SellosToDDT
                                Querys.Add(String.Format(My.Queries.SellosToDDT_Copy, DDTNUMNEW, DDT.IDDT))

                                'COPIO Las notas de Pesaje
                                Dim ISTACANDSOFromGEN As String = Me.dbEngine.QueryDB(Of DraftReader.STA)(String.Format(My.Queries.STAs_Id_CSTACANDSO_For_Date_ISTA, OperationDate.ToIso, DDT.ISTA)).FirstOrDefault.CSTACANDSO
                                ' The STA code comes from the old ISTA. The COPY_ZONES query gets
                                ' only the old id, while UPDATE_ZONES gets both the new and the
                                ' old number.
                                If ClientCode.Uruguay.Equals(ISTACANDSOFromGEN) Then
                                    Querys.Add(String.Format(My.Queries.STAs_IN_Pesaje_COPY_ZONES, DDT.IDDT))
                                Else
                                    Querys.Add(String.Format(My.Queries.STAs_IN_Pesaje_UPDATE_ZONES, DDTNUMNEW, DDT.IDDT))
                                End If


                                ' Reloading the list right after the write hides the destination
                                ' controls again.
                                Me.dbEngine.ModifyInDB(Querys)
                                Me.lvDeclaraciones_DoubleClick()
                                Me.Cursor = Cursors.Default
                                ShowMessageInfo(String.Format(StringResources.Passage_btnAceptar_GetDeclaracionFull, DDTNUMNEW))
                            Else
                                Me.Cursor = Cursors.Default
                            End If

                        End If

                    ' Answering No leaves everything unchanged.
                    Case MsgBoxResult.No
                End Select
            End If
        Catch ex As WelbeToException
            ' The cursor is restored in both handlers because the wait cursor may already be set
            ' when the failure happens; WelbeToException is shown as information, and any other
            ' exception as a critical error.
            Me.Cursor = Cursors.Default
            Me.Activate()
            ShowMessageInfo(ex.Message)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Me.Activate()
            ShowCriticalError(ex)
        End Try

    End Sub

End Class
