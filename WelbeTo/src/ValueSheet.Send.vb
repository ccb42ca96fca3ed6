' Checks a value sheet's concept totals against the amounts to accrue for its sale condition,
' transmits checked sheets through ValueSheetService, passes one checked sheet's id to the first
' tab, and opens an error dialog for a double-clicked sheet. ValidateErrors takes its totals
' either from the lvConcepto rows or from the concepts of every entry in lstFDVResponse. It
' compares them with class fields such as Total13a, Total19a, Total19c, TotalAjusteIncluir,
' TotalAjusteDeducir and CondicionVTA, which are set elsewhere in the form. All findings go onto
' RequiredValidator1's ErrorProvider against lvConcepto. SendToAFIP filters the checked lvHDV
' rows, asks for confirmation and credentials, sends the joined names, then refreshes the list.
Imports DraftReader
Imports WelbeTo.AFIPWSWrapper
Imports Newtonsoft.Json
Imports System.Net.Http
Imports System.Net.Http.Formatting
Imports System.Text

Partial Public Class ValueSheet
    Inherits System.Windows.Forms.Form

#Region "Form Methods"

    ''' <summary>
    ''' Also runs as the rb8aNo.CheckedChanged handler, where the Boolean result is discarded. It
    ''' returns True only when no total mismatch was found and every response carries at least one
    ''' concept.
    ''' </summary>
    Private Function ValidateErrors() As Boolean Handles rb8aNo.CheckedChanged
        Dim IsValid As Boolean = True
        ' Concept codes whose amounts are summed together and compared with TotalAjusteIncluir
        ' once the 13a group already matches.
        Dim ConceptosDesagrir As String() =
        {ResourcesConst.COD_CONCEPTO_FACTURADO_DE_REC_DET, ResourcesConst.COD_CONCEPTO_VALOR_PACTADO_DE_KITS_PROP,
        ResourcesConst.COD_CONCEPTO_VALOR_PACTADO_COMISION_OP_PROP, ResourcesConst.COD_CONCEPTO_FACTURADODECARGOS,
        ResourcesConst.COD_CONCEPTO_FACTURADO_SRV_PORTABILIDAD, ResourcesConst.COD_CONCEPTO_FACTURADO_DE_SRV_TECNICOS_,
        ResourcesConst.COD_CONCEPTO_VALOR_DE_EQUIPO, ResourcesConst.COD_CONCEPTO_VALOR_DE_LOS_ACCESORIOS,
        ResourcesConst.COD_CONCEPTO_VALOR_FLETE, ResourcesConst.COD_CONCEPTO_VALOR_LICENCIA, ResourcesConst.COD_CONCEPTO_FACTURADO_RENTING
        }

        ' Adjustment concept codes whose sum must equal TotalAjusteDeducir.
        Dim ConceptosAjustesIncluir As String() = {ResourcesConst.COD_CONCEPTO_AJUSTES_DEDUCIDO_OPER,
        ResourcesConst.COD_CONCEPTO_GARANTIAS_O_RECUPEROS_DE_EQUIPOS}

        ' Decimal accumulators. Each is filled by one branch below and stays 0 when nothing
        ' matches.
        Dim TotalConceptosDesagrir, TotalConceptosAjustesIncluir, TotalDesagrupar13, TotalDesagrupar13e, TotalDesagrupar19b, TotalDesagrupar19d, TotalDesagrupar19bd, TotalDesagrupar19c As Decimal

        ' With exactly one response, totals come from the list view. Amounts are read from column
        ' index 2 and parsed with StringToNum(2). The two code-list sums count a row only if it is
        ' checked or has no Tag. The group sums leave row selection entirely to the Find...C
        ' predicates.
        If lstFDVResponse.Count = 1 Then
            Dim lst = lvConcepto.Items.Cast(Of ListViewItem).ToList
            TotalConceptosDesagrir = lst.FindAll(Function(e) (e.Checked OrElse IsNothing(e.Tag)) AndAlso ConceptosDesagrir.Contains(e.SubItems(0).Text)).Sum(Function(e) e.SubItems(2).Text.StringToNum(2))
            TotalConceptosAjustesIncluir = lst.FindAll(Function(e) (e.Checked OrElse IsNothing(e.Tag)) AndAlso ConceptosAjustesIncluir.Contains(e.SubItems(0).Text)).Sum(Function(e) e.SubItems(2).Text.StringToNum(2))
            TotalDesagrupar13 = lst.FindAll(AddressOf Find13aC).Sum(Function(e) e.SubItems(2).Text.StringToNum(2))
            TotalDesagrupar13e = lst.FindAll(AddressOf Find13eC).Sum(Function(e) e.SubItems(2).Text.StringToNum(2))
            TotalDesagrupar19b = lst.FindAll(AddressOf Find19bC).Sum(Function(e) e.SubItems(2).Text.StringToNum(2))
            TotalDesagrupar19d = lst.FindAll(AddressOf Find19dC).Sum(Function(e) e.SubItems(2).Text.StringToNum(2))
            TotalDesagrupar19c = lst.FindAll(AddressOf Find19cC).Sum(Function(e) e.SubItems(2).Text.StringToNum(2))
            TotalDesagrupar19bd = lst.FindAll(AddressOf Find19bCd).Sum(Function(e) e.SubItems(2).Text.StringToNum(2))
        Else
            ' Otherwise every concept of every response is flattened into a TableFDVConceptos
            ' paired with its response, skipping responses whose Conceptos is Nothing. An empty
            ' lstFDVResponse also lands here and yields all-zero totals.
            Dim Errores As New List(Of TableFDVConceptos)

            lstFDVResponse.ForEach(Sub(e) If e.Conceptos IsNot Nothing Then Errores.AddRange((From s In e.Conceptos Select New TableFDVConceptos(e, s)).ToList))

            TotalConceptosDesagrir = Errores.FindAll(Function(e) ConceptosDesagrir.Contains(e.Concepto)).Sum(Function(e) e.Importe.FormaToNum(2))
            TotalConceptosAjustesIncluir = Errores.FindAll(Function(e) ConceptosAjustesIncluir.Contains(e.Concepto)).Sum(Function(e) e.Importe.FormaToNum(2))
            TotalDesagrupar13 = Errores.FindAll(AddressOf Find13aIntelisis).Sum(Function(e) e.Importe.FormaToNum(2))
            TotalDesagrupar13e = Errores.FindAll(AddressOf Find13eIntelisis).Sum(Function(e) e.Importe.FormaToNum(2))
            TotalDesagrupar19b = Errores.FindAll(AddressOf Find19bIntelisis).Sum(Function(e) e.Importe.FormaToNum(2))
            TotalDesagrupar19d = Errores.FindAll(AddressOf Find19dIntelisis).Sum(Function(e) e.Importe.FormaToNum(2))
            TotalDesagrupar19c = Errores.FindAll(AddressOf Find19cIntelisis).Sum(Function(e) e.Importe.FormaToNum(2))
            TotalDesagrupar19bd = Errores.FindAll(AddressOf Find19bdIntelisis).Sum(Function(e) e.Importe.FormaToNum(2))
        End If

        Dim msg As New System.Text.StringBuilder
        Dim ApplyError13 As Boolean = True

        ' This check is independent of the sale-condition rules, so it can add a message alongside
        ' any of them.
        If TotalConceptosAjustesIncluir <> TotalAjusteDeducir Then
            msg.AppendLine(String.Format(Resources.ITEM_ERROR_TOTAL_DE_AJUSTE_NO_DEDUCIO_DE_LA_CONDICION_DE_VTA_SEA, FormatStringSRVToNumber(TotalConceptosAjustesIncluir.ToString, 2)))
        End If

        'reglas para validar la condicion de vta 
        If (ResourcesConst.COD_COND_VTA_19b.Equals(CondicionVTA) OrElse
           ResourcesConst.COD_COND_VTA_19b_13a_13eSIqFlete.Equals(CondicionVTA)) AndAlso TotalAjusteIncluir = 0 Then
            ' For the 19b conditions with no included adjustment, 13a and 13e together must cover
            ' Total13a. Example: 600 + 400 against 1000 passes, while 600 + 300 reports a
            ' difference of 100.
            If TotalDesagrupar13 + TotalDesagrupar13e <> Total13a Then
                msg.AppendLine(String.Format(Resources.ITEM_ERROR_TOTAL_DE_CONCEPTOS_13a_ES_MENOR_AL_MONTOA_DEVENGAR_HAY_Q_CALCULAR_DIFERENCIA_EN_CU_DEBE,
                                    FormatStringSRVToNumber(TotalDesagrupar13.ToString, 2), FormatStringSRVToNumber(TotalDesagrupar13e.ToString, 2),
                                    FormatStringSRVToNumber(Total13a.ToString, 2), FormatStringSRVToNumber((Total13a - TotalDesagrupar13 - TotalDesagrupar13e).ToString, 2)))
            End If
        ElseIf TotalDesagrupar13 <> Total13a Then
            'se verifica la condicion de vta se la regla de cv 13a_19b_AJ_INC
            If ResourcesConst.COD_COND_VTA_19b_13a_13eSIqFlete.Equals(CondicionVTA) AndAlso TotalDesagrupar13 + TotalDesagrupar19b + TotalDesagrupar19bd <> Total13a + TotalAjusteIncluir Then
                ' The message carries each group total, the expected amount and the missing
                ' remainder Total13a + TotalAjusteIncluir - 13a - 19b - 19bd.
                msg.AppendLine(String.Format(Resources.ITEM_ERROR_TOTAL_DE_CONCEPTOS_QUE_DESAGRUPARON_13a_SI_19b_SI_13eS_FLETE_Sq_19bd_NO_TOTALIZA_MONTO_A_DEVENGAR,
                                             FormatStringSRVToNumber(TotalDesagrupar13.ToString, 2), FormatStringSRVToNumber(TotalDesagrupar19b.ToString, 2),
                                             FormatStringSRVToNumber(TotalDesagrupar19bd.ToString, 2), FormatStringSRVToNumber(Total13a.ToString, 2),
                                             FormatStringSRVToNumber(TotalAjusteIncluir.ToString, 2), FormatStringSRVToNumber((Total13a + TotalAjusteIncluir - TotalDesagrupar13 - TotalDesagrupar19b - TotalDesagrupar19bd).ToString, 2)))
            End If
            ' For every condition other than 19b_13a_13e, a 13a mismatch is reported unless the
            ' 19d exception below applies.
            If Not ResourcesConst.COD_COND_VTA_19b_13a_13eSIqFlete.Equals(CondicionVTA) Then
                'se verifica la condicion de vta se la regla de cv 19a o 19d 
                If ResourcesConst.COD_COND_VTA_19d.Equals(CondicionVTA) AndAlso TotalDesagrupar19d = 0 AndAlso
                    TotalDesagrupar13 = Total13a + Total19a Then
                    ' Under condition 19d with no 19d concepts, the 19a amount may have been
                    ' grouped into 13a. Example: Total13a 800, Total19a 200, 13a sum 1000 raises
                    ' no error, and clearing the flag also suppresses the 19d check further down.
                    ApplyError13 = False
                Else
                    msg.AppendLine(String.Format(Resources.ITEM_ERROR_TOTAL_DE_CONCEPTOS_13a_ES_DISTINTO_TOTAL_A_DEVENGAR_13a,
                                                 FormatStringSRVToNumber(TotalDesagrupar13.ToString, 2), FormatStringSRVToNumber(Total13a.ToString, 2),
                                                 FormatStringSRVToNumber((Total13a - TotalDesagrupar13).ToString, 2)))
                End If
            End If
        ElseIf TotalConceptosDesagrir <> TotalAjusteIncluir Then
            ' Reached only when the 13a group matches Total13a; the listed concepts must then add
            ' up to the included adjustment.
            msg.AppendLine(String.Format(Resources.ITEM_ERROR_TOTAL_DE_CONCEPTOS_QUE_DESAGRUPARON_13a_ES_IGUAL_A_TOTAL_A_DEVENGAR,
                                            FormatStringSRVToNumber(TotalConceptosDesagrir.ToString, 2)))
        End If

        ' The 19d group must equal Total19a except in the 19d exception case flagged above.
        If TotalDesagrupar19d <> Total19a Then
            If ApplyError13 Then
                msg.AppendLine(String.Format(Resources.ITEM_ERROR_TOTAL_DE_CONCEPTOS_19d_ES_DISTINTO_TOTAL_A_DEVENGAR_19a,
                                            FormatStringSRVToNumber(TotalDesagrupar19d.ToString, 2), FormatStringSRVToNumber(Total19a.ToString, 2),
                                            FormatStringSRVToNumber((Total19a - TotalDesagrupar19d).ToString, 2)))
            End If
        End If

        ' Checked regardless of the sale condition.
        If TotalDesagrupar19c <> Total19c Then
            msg.AppendLine(String.Format(Resources.ITEM_ERROR_TOTAL_DE_CONCEPTOS_19c_ES_DISTINTO_TOTAL_A_DEVENGAR_19c,
                                           FormatStringSRVToNumber(TotalDesagrupar19c.ToString, 2), FormatStringSRVToNumber(Total19c.ToString, 2),
                                           FormatStringSRVToNumber((Total19c - TotalDesagrupar19c).ToString, 2)))
        End If
        ' All messages are shown as a single error text on lvConcepto, one per line.
        If msg.Length > 0 Then
            RequiredValidator1.ErrorProvider.SetError(lvConcepto, msg.ToString)
            IsValid = False
        End If

        If IsValid Then
            'se valida que por lo menos un ajuste a facturar por Cada Ajuste Deducir en la condicion de vta este cargado
            If lstFDVResponse.Exists(Function(e) e.Conceptos Is Nothing OrElse e.Conceptos.Count = 0) Then
                ' Evaluated only after the totals pass. A response with no concepts, or with
                ' Nothing, fails the form with this message instead.
                RequiredValidator1.ErrorProvider.SetError(lvConcepto, Resources.POR_LO_MENOS_DEBE_HABER_UN_AJUSTE_A_FACTUAR)
                IsValid = False
            End If
        End If

        If IsValid Then
            ' Clears any earlier error so the list view no longer shows one.
            RequiredValidator1.ErrorProvider.SetError(lvConcepto, Nothing)
        End If

        Return IsValid
    End Function

    Private Sub SendToAFIP(sender As Object, e As EventArgs) Handles btnSendAfip.Click
        Try
            ' Only checked rows of lvHDV take part; selection alone is not enough.
            Dim itm = lvHDV.Items.Cast(Of ListViewItem).ToList.FindAll(Function(item) item.Checked)

            ' A single checked row matching Find19bCd blocks the whole transmission, before any
            ' other filtering.
            If itm.FindAll(AddressOf Find19bCd).Count > 0 Then
                ScreenUtils.ShowMessageError(Resources.LA_FDV_NO_ES_VALIDA_PARA_SER_TRANSMITIDA_ENCONTRARE_CONCEPTOS_19b_C_QUANTITY_IGUAL_A_0_Y_SEGUNDA_VARIABLE_G_DISTINTO_DE_VACIO)
                Exit Sub
            End If

            ' The list is narrowed to rows accepted by FindHDV; if none remain, nothing is sent.
            itm = itm.FindAll(AddressOf FindHDV)
            If itm.Count = 0 Then
                ScreenUtils.ShowMessageError(Resources.DEBE_HABER_AL_MENOS_UNA_HOJA_DEL_FACTURA_DE_APS_SELECCIONADAS_PARA_TRANSMITIR)
                Exit Sub
            End If

            If ScreenUtils.ShowMessageQuestion(Resources.DESEA_CONTINUAR_CON_LA_TRANSMISION_DE_LAS_X_FACTURAS_SELECCIONADAS_EN_EL_AFIP) = MsgBoxResult.No Then Exit Sub

            Dim serviceV = New ValueSheetService
            Me.Cursor = Cursors.WaitCursor
            ' Active sessions are fetched under a wait cursor before the login dialog, which
            ' receives them.
            Dim lstSession = serviceV.GetSessionActivesForKitID
            Me.Cursor = Cursors.Default
            Dim frmData = New AFIPLogin
            frmData.ShowDialog(lstSession, False)
            ' A user name is always required. A token is required only when there are no active
            ' sessions.
            If String.IsNullOrEmpty(frmData.User) OrElse (lstSession.Length = 0 AndAlso String.IsNullOrEmpty(frmData.Token)) Then
                ScreenUtils.ShowMessageInfo(Resources.NECESITAS_UN_USUARIO_SISTEMA_PARA_PODER_REALIZAR_LA_CONSULTA)
                Exit Sub
            End If
            ' The service receives the selected rows' texts as one string joined by the SEP_COMA
            ' resource.
            Dim filesName = String.Join(Resources.SEP_COMA, itm.Select(Function(item) item.Text).ToList)
            Me.Cursor = Cursors.WaitCursor
            serviceV.EnviarAFIPHojaValor(frmData.User, frmData.Clave, frmData.Token, filesName)

            ' The list is reloaded before the completion message so it reflects the new state.
            RefreshSend(Nothing, EventArgs.Empty)

            Me.Cursor = Cursors.Default
            ScreenUtils.ShowMessageInfo(Resources.EL_PROCESO_DE_TRANSMISION_HA_FINALIZADO_ENCONTRARA_LA_PRE_FACTURA_EN_EL_MODULO_DE_SEGUIMIENTO)
        Catch expInE As WelbeToException
            Me.Cursor = Cursors.Default
            ScreenUtils.ShowMessageInfo(expInE.Message)
        Catch exp As Exception
            Me.Cursor = Cursors.Default
            ScreenUtils.ShowCriticalError(exp)
        End Try
    End Sub

    Private Sub GoToIdDT(sender As Object, e As EventArgs) Handles btnContinue.Click
        Try
            Dim lst = New List(Of ListViewItem)
            Dim itm = lvHDV.Items.Cast(Of ListViewItem).ToList
            lst = itm.FindAll(Function(item) item.Checked)
            ' Zero checked rows and more than one checked row both produce the same message;
            ' exactly one is needed.
            If lst.Count = 0 OrElse lst.Count > 1 Then
                ScreenUtils.ShowMessageError(Resources.DEBE_HABER_AL_MENOS_UNA_HOJA_DEL_FACTURA_DE_APS_SELECCIONADAS_PARA_CARGAR_ID)
                Exit Sub
            End If

            ' The single checked row must also satisfy FindHDV.
            lst = lst.FindAll(AddressOf FindHDV)
            If lst.Count = 0 Then
                ScreenUtils.ShowMessageError(Resources.DEBE_HABER_AL_MENOS_UNA_HOJA_DEL_GASTOS_DIRECTOS_SELECCIONADAS_PARA_CARGAR_ID)
                Exit Sub
            End If

            ' The row's first column is copied into txtIDDT. The form then switches to the first
            ' tab and runs the checkbox handler as if a checkbox had changed.
            txtIDDT.Text = lst(0).SubItems(0).Text
            TabControl.SelectedTab = TabControl.TabPages(0)
            CheckBoxes_CheckStateChanged(Nothing, EventArgs.Empty)
        Catch expInE As WelbeToException
            Me.Cursor = Cursors.Default
            ScreenUtils.ShowMessageInfo(expInE.Message)
        Catch exp As Exception
            Me.Cursor = Cursors.Default
            ScreenUtils.ShowMessageError(exp.Message)
        End Try
    End Sub

    Private Sub ShowErrorsFDV(sender As Object, e As EventArgs) Handles lvHDV.DoubleClick
        ' Only the first selected row is used, and only when its column index 3 holds the FDT or
        ' FVA code.
        If lvHDV.SelectedItems.Count > 0 Then
            If ResourcesConst.COD_HDV_FDT.Equals(lvHDV.SelectedItems.Item(0).SubItems(3).Text) OrElse ResourcesConst.COD_HDV_FVA.Equals(lvHDV.SelectedItems(0).SubItems(3).Text) Then

                Dim frm = New ShowFDVErrors
                ' The row's Tag is handed to the dialog as its data.
                frm.ShowDialog(lvHDV.SelectedItems(0).Tag)
            End If
        End If
    End Sub

#End Region

End Class
