#Region "Imports"

Imports DraftReader

#End Region

Partial Public Class IndividualLoad
    Inherits System.Windows.Forms.Form

#Region "Controles"

#End Region

#Region "Atributos privados"

    Private _currentSBTsList As List(Of SBT)
    Private _currentSufix As String = String.Empty
    Private _dbBackup As Database

#End Region

#Region "Eventos Fusionados"

    Private Sub btnActualizar_Click(sender As Object, e As EventArgs) Handles btnActualizar.Click

        Try
            If txtSufijo.ValidateTextbox(TextboxValidator1) Then

                ''Se preparan los datos a actualizar
                Dim selectedArtsList As New List(Of Object)

                For Each nodoSBT As TreeNode In TVItems.Nodes
                    If nodoSBT.Checked Then
                        selectedArtsList.Add(New With {.CARTUNTDCL = nodoSBT.Tag, .NART = Nothing})
                    ElseIf nodoSBT.Nodes.Count > 0 Then
                        For Each nodoArt As TreeNode In nodoSBT.Nodes
                            If nodoArt.Checked Then
                                selectedArtsList.Add(New With {.CARTUNTDCL = nodoSBT.Tag, .NART = nodoArt.Text})
                            End If
                        Next
                    End If
                Next

                If selectedArtsList.Count = 0 Then
                    ScreenUtils.ShowMessageError(My.Resources.iss_Error_NoArtsSelected)
                    Exit Sub
                End If

                If ScreenUtils.ShowMessageQuestion(My.Resources.gssQst_WillModifyDB_Conf) = MsgBoxResult.No Then Exit Sub

                Dim waslocked As Boolean = DDTUtils.IsDDTLocked(iddt, False)
                Me.Cursor = Cursors.WaitCursor

                Dim oLvi As ListViewItem
                If _currentSufix.StartsWith(My.Resources.iss_EtiqSufFaEn) OrElse _currentSufix.StartsWith(My.Resources.iss_EtiqSufGrupo) Then
                    oLvi = New ListViewItem(String.Format(My.Resources.iss_Mensaje_CantonVacio, _currentSufix.Substring(0, 2), txtSufijo.Text.FiltraCharsSuf(False)))
                Else
                    oLvi = New ListViewItem(String.Format(My.Resources.iss_Mensaje_CantonVacio2, _currentSufix.Substring(0, 2), txtSufijo.Text.FiltraCharsSuf(False)))
                End If

                _dbBackup.ModifyInDB(FormatSBTEnvelope(oLvi.Text, selectedArtsList))
                If (cboSBT.Enabled = True) Then
                    _sbts = _dbBackup.QueryDB(Of SBT)(String.Format(My.Resources.iss_sqlSBTsParaModificar, iddt, cboNroItem.SelectedValue))
                    cboSBT_SelectedIndexChanged(Nothing, EventArgs.Empty)
                Else
                    cboNroItem_SelectedIndexChanged(Nothing, EventArgs.Empty)
                End If

                lblSuf.Visible = False
                txtSufijo.Clear()
                txtSufijo.Enabled = False
                btnActualizar.Enabled = False
                Me.Cursor = Cursors.Default

                If waslocked Then DDTUtils.DDTInnerList.SelectDDT(iddt, False)
                Activate()

                ScreenUtils.ShowMessageInfo(My.Resources.iss_Error_SuccesfulSBTModify)

            End If
        Catch icEx As WelbeToException
            Me.Cursor = Cursors.Default
            Activate()
            ScreenUtils.ShowMessageInfo(icEx.Message)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Activate()
            ScreenUtils.ShowCriticalError(ex)
        End Try

    End Sub

    Private Function FormatSBTEnvelope(ByVal etiquetaSuf As String, ByVal listaConjuntos As List(Of Object)) As List(Of String)

        Dim oListaEnSbtEnvelope As List(Of String) = New List(Of String)

        For Each _selectedData In listaConjuntos

            'Si el nart no es nothing es que hay un art y por tanto un sbt a añadir
            If Not String.IsNullOrEmpty(_selectedData.NART) Then

                Dim _disp As SBT = _dbBackup.QueryDB(Of SBT)(String.Format(My.Resources.iss_sqlPedirSBTCERTDespEspecifico, iddt, _selectedData.CARTUNTDCL, _selectedData.NART, _currentSufix)).FirstOrDefault
                If _disp IsNot Nothing Then
                    Dim nuevoCSBTSVL As String = _disp.CSBTSVL.Replace(_currentSufix, etiquetaSuf)
                    oListaEnSbtEnvelope.Add(String.Format(My.Resources.iss_sqlInsertMultipleSBTs_InsertValuesSBTs, nuevoCSBTSVL, _disp.IDDT, _disp.NART, _disp.ISBT))
                    oListaEnSbtEnvelope.Add(String.Format(My.Resources.iss_sqlInsertMultipleSBTs_DeleteDisp, _disp.IDDT, _disp.NART))
                End If

            Else 'Si es una parte completa no hay art

                Dim lista_disp As List(Of SBT) = _dbBackup.QueryDB(Of SBT)(String.Format(My.Resources.iss_sqlPedirSBTsCERTDespParte, iddt, _selectedData.CARTUNTDCL, _currentSufix))

                For Each oSbt As SBT In lista_disp
                    Dim nuevoCSBTSVL As String = oSbt.CSBTSVL.Replace(_currentSufix, etiquetaSuf)
                    oListaEnSbtEnvelope.Add(String.Format(My.Resources.iss_sqlInsertMultipleSBTs_InsertValuesSBTs, nuevoCSBTSVL, oSbt.IDDT, oSbt.NART, oSbt.ISBT))
                    oListaEnSbtEnvelope.Add(String.Format(My.Resources.iss_sqlInsertMultipleSBTs_DeleteDisp, oSbt.IDDT, oSbt.NART))
                Next

            End If
        Next

        Return oListaEnSbtEnvelope

    End Function

    Private Sub TVItems_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TVItems.NodeMouseClick
        Try
            If TVItems.Nodes.Count > 0 Then
                If e.Node.Parent IsNot Nothing Then 'Si tiene padre es un ART
                    ''Si el ART se desmarca se desmarca también el padre
                    If e.Node.Checked = False Then
                        e.Node.Parent.Checked = False
                    Else
                        ''Si todos los hermanos están marcados se marca el padre
                        If e.Node.Parent.Nodes.Cast(Of TreeNode).Where(Function(by) by.Checked = True).Count = e.Node.Parent.Nodes.Count Then
                            e.Node.Parent.Checked = True
                        End If
                    End If
                Else
                    For Each n As TreeNode In e.Node.Nodes
                        n.Checked = e.Node.Checked
                    Next
                End If
            End If
        Catch ex As Exception
            ScreenUtils.ShowCriticalError(ex)
        End Try

    End Sub

    Private Sub txtSufijo_Validated(sender As Object, e As EventArgs) Handles txtSufijo.Validated
        If _currentSufix.StartsWith(My.Resources.iss_EtiqSufFaEn) Then
            txtSufijo.Text = txtSufijo.Text.PadLeft(6, "0"c)
        ElseIf Not _currentSufix.StartsWith(My.Resources.iss_EtiqSufGrupo) AndAlso Not _currentSufix.StartsWith(My.Resources.iss_EtiqSufFaEn) Then
            txtSufijo.Text = txtSufijo.Text.PadLeft(2, "0"c)
        End If

    End Sub

    Private Sub btnSelectAllPeso_Click(sender As Object, e As EventArgs) Handles btnSelectAllPeso.Click

        For Each itm As ListViewItem In lvItemsPeso.Items
            itm.Checked = True
        Next

    End Sub

    Private Sub btnSelectNonePeso_Click(sender As Object, e As EventArgs) Handles btnSelectNonePeso.Click

        For Each itemg As ListViewItem In lvItemsPeso.Items
            itemg.Checked = False
        Next

    End Sub

    Private Sub LoadArtsIntoListview(Optional ardata As List(Of ART) = Nothing)

        lvItemsPeso.Items.Clear()

        If ardata Is Nothing Then
            ardata = _dbBackup.QueryDB(Of ART)(String.Format(My.Resources.iss_sqlCargarARTsCargaDeTrabajo, iddt))
        End If

        Dim oLvi As ListViewItem

        For Each myart As ART In ardata
            oLvi = New ListViewItem(myart.NARTEXT)
            oLvi.SubItems.Add(myart.IESPNCE)
            oLvi.SubItems.Add(myart.QARTKGRNET.Value)
            oLvi.SubItems.Add(myart.CARTUNTDCL)
            oLvi.SubItems.Add(myart.CARTUNTEST)
            oLvi.SubItems.Add(myart.NART)
            lvItemsPeso.Items.Add(oLvi)

        Next

        lblPesoNetoActualMonto.Text = ardata.Sum(Function(by) by.QARTKGRNET).FormaToNum(4)

    End Sub

    Private Sub btnProrratearPeso_Click(sender As Object, e As EventArgs) Handles btnProrratearPeso.Click

        Try

            lvPeso.Items.Clear()
            lblPesoNeto.Text = 0
            lblPesoItems.Text = 0
            lblDiferencia.Text = 0
            btnActPeso.Enabled = False

            Dim selectedItemsGroup As New List(Of ListViewItem)

            selectedItemsGroup = lvItemsPeso.Items.Cast(Of ListViewItem).ToList.FindAll(Function(by) by.Checked = True)

            If selectedItemsGroup.Count = 0 Then
                ScreenUtils.ShowMessageError(My.Resources.iss_Error_NoArtsSelected)
                Exit Sub
            End If

            If selectedItemsGroup.FindAll(Function(adb) adb.SubItems(3).Text = My.Resources.gel_Label_None).Count = selectedItemsGroup.Count Then
                ScreenUtils.ShowMessageError(My.Resources.iss_msgErrorProrratear)
                Exit Sub
            Else
                If selectedItemsGroup.FindAll(Function(adb) adb.SubItems(3).Text = My.Resources.gel_Label_None).Count > 0 Then
                    If ScreenUtils.ShowMessageQuestion(My.Resources.iss_msgErrorProrratear_NoEsTodo) = MsgBoxResult.No Then Exit Sub

                End If
                If selectedItemsGroup.FindAll(Function(esu) esu.SubItems(3).Text = My.Resources.gel_Label_None) _
                   .Count = 0 Then
                    If selectedItemsGroup.FindAll(Function(ajh) ajh.SubItems(4).Text = My.Resources.gel_Label_None) _
                           .Count > 0 Then
                        If ScreenUtils.ShowMessageQuestion(My.Resources.iss_msgErrorProrratear_Cantones_NoEsTodo _
                           ) = MsgBoxResult.No Then Exit Sub
                    End If
                End If
            End If

            If txtPeso.ValidateTextbox(TextboxValidator1) Then

                If ScreenUtils.ShowMessageQuestion(My.Resources.iss_msgPromptProrratearPeso) = MsgBoxResult.No Then Exit Sub
                Me.Cursor = Cursors.WaitCursor

                ChargePesoLv(selectedItemsGroup)
                btnActPeso.Enabled = True
            End If

            Me.Cursor = Cursors.Default

        Catch icEx As WelbeToException
            Me.Cursor = Cursors.Default
            ScreenUtils.ShowMessageInfo(icEx.Message)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ScreenUtils.ShowCriticalError(ex)
        End Try

    End Sub

#End Region

End Class
