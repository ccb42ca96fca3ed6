Imports DraftReader

Partial Public Class IndividualLoad
    Inherits System.Windows.Forms.Form

    Public Sub ChargePesoLv(items As List(Of ListViewItem))
        Dim strError As String = Nothing
        Dim pesoXaplicar As Decimal = txtPeso.Text.StringToNum(4)
        Dim skus = items.Select(Function(e) e.SubItems(5).Text).ToList
        Dim listARTs = db.QueryDB(Of ART)(String.Format(Strings.ART_GetFromSKU1, iddt,
                                                        String.Join(Strings.COMMASQL, skus))).ToList
        Dim listPesoEnvases = listARTs.FindAll(Function(e) e.CARTUNTDCL = Strings.KG)
        Dim totalPesoEnvases = listPesoEnvases.Sum(Function(e) e.QARTUNTDCL).Value
        Dim resta = txtPeso.Text.StringToNum(4) - totalPesoEnvases
        If resta <= 0 Then
            Throw New WelbeToException(Strings.PESO_MENOR)
        Else
            If totalPesoEnvases > 0 Then pesoXaplicar -= totalPesoEnvases
        End If

        Dim dictPeso As New Dictionary(Of String, Decimal?)
        Dim dictUnidades As New Dictionary(Of String, Decimal?)
        For Each articulo As ART In listARTs
            If articulo.CARTUNTDCL = Strings.KG Then
                dictUnidades.Add(articulo.NART, articulo.QARTUNTDCL)
                Continue For
            ElseIf articulo.CARTUNTEST = Strings.KG Then
                dictPeso.Add(articulo.NART, (pesoXaplicar.FormaToNum(2) /
                            listARTs.FindAll(Function(e) e.CARTUNTDCL <> Strings.KG).Sum(Function(e) e.MARTFOB).FormaToNum(2) *
                            articulo.MARTFOB.FormaToNum(2)).FormaToNum(2))
            Else
                dictPeso.Add(articulo.NART, (pesoXaplicar.FormaToNum(4) /
                            listARTs.FindAll(Function(e) e.CARTUNTDCL <> Strings.KG).Sum(Function(e) e.MARTFOB).FormaToNum(4) *
                            articulo.MARTFOB.FormaToNum(4)).FormaToNum(4))
            End If
        Next

        'las unidades de peso se suman para quitarlas del peso a aplicar
        Dim valoresAsignados = dictPeso.Values.Sum
        Dim diferencia = pesoXaplicar.FormaToNum(2) - valoresAsignados
        If diferencia <> 0 AndAlso dictPeso.Count > 0 Then
            Dim linea = dictPeso.FirstOrDefault(Function(e) e.Value = dictPeso.Values.Max)
            dictPeso.Remove(linea.Key)
            Dim ajustado = linea.Value + diferencia
            If ajustado < 0 Then
                ajustado = 0
                strError = listARTs.Find(Function(e) e.NART = linea.Key).NARTEXT
            End If
            dictPeso.Add(linea.Key, ajustado)
        End If

        For Each pair In dictUnidades
            dictPeso.Add(pair.Key, pair.Value)
        Next

        If strError Is Nothing AndAlso (dictPeso.Min(Function(e) e.Value) = 0 OrElse
            dictUnidades.Min(Function(e) e.Value) = 0) Then
            Throw New WelbeToException(Strings.ERROR_PESO_CERO)
        End If

        For Each pair In dictPeso.OrderBy(Function(e) e.Key)
            Dim item As New ListViewItem(listARTs.Find(Function(e) e.NART = pair.Key).NARTEXT)
            item.SubItems.Add(pair.Value)
            item.SubItems.Add(pair.Key)
            item.SubItems.Add(listARTs.Find(Function(e) e.NART = pair.Key).CARTUNTEST)
            item.SubItems.Add(listARTs.Find(Function(e) e.NART = pair.Key).CARTUNDE)
            lvPeso.Items.Add(item)
        Next

        Dim PesoDdtNeto = txtPeso.Text.StringToNum(4)
        Dim Pesos = db.QueryDB(Of ART)(String.Format(Strings.ART_GetPesoNetoFromSKU1, iddt, String.Join(Strings.COMMASQL, skus)))
        Dim pesoBu = Pesos.Sum(Function(e) e.QARTKGRNET).FormaToNum(4) + dictPeso.Sum(Function(e) e.Value).FormaToNum(4)
        lblPesoNeto.Text = PesoDdtNeto
        lblPesoItems.Text = pesoBu
        lblDiferencia.Text = pesoBu - PesoDdtNeto

        If Not strError Is Nothing Then Throw New WelbeToException(Strings.ERROR_PESO0, strError)
    End Sub

    Private Sub txtPeso_Validated(sender As Object, e As EventArgs) Handles txtPeso.Validated
        txtPeso.ConvertToNumIfRequired(TextboxValidator1, 4)
    End Sub

    Private Sub btnActPeso_Click(sender As Object, e As EventArgs) Handles btnActPeso.Click
        Try
            If lvPeso.Items.Count > 0 Then
                If ShowMessageQuestion(Strings.MSG_COMMENT) = MsgBoxResult.No Then Exit Sub
                Dim isAddedCesta = DDTUtils.IsDDTLocked(iddt, False)
                Cursor = Cursors.WaitCursor
                Dim updates As New List(Of String)
                For Each Item In lvPeso.Items
                    If Item.SubItems(3).Text = Strings.KG Then
                        updates.Add(String.Format(Strings.ART_Update_Peso_from_Unit1, iddt, Item.SubItems(2).Text, Item.SubItems(1).Text.Replace(Strings.COMMA, Strings.DOT)))
                        Dim lineas = db.QueryDB(Of SBT)(String.Format(Strings.SBT_GetFromSKU2, iddt, Item.SubItems(2).Text)).ToList
                        If lineas.Count > 0 Then
                            Dim dictPesoFOB As New Dictionary(Of String, Decimal?)
                            For Each lineaSbt As SBT In lineas
                                dictPesoFOB.Add(lineaSbt.ISBT, (Item.SubItems(1).Text.ToString.StringToNum(2) /
                                                lineas.Sum(Function(x) x.MSBTFOB).FormaToNum(2) * lineaSbt.MSBTFOB.FormaToNum(2)).FormaToNum(2))
                            Next
                            Dim pesoNeto = Item.SubItems(1).Text.ToString.StringToNum(2)
                            Dim pesoFOBaplicar = dictPesoFOB.Sum(Function(x) x.Value)
                            Dim diferenciaFOB = pesoNeto - pesoFOBaplicar

                            If diferenciaFOB <> 0 Then
                                Dim linea = dictPesoFOB.FirstOrDefault(Function(x) x.Value = dictPesoFOB.Values.Max)
                                dictPesoFOB.Remove(linea.Key)
                                Dim ajustado = linea.Value + diferenciaFOB
                                If ajustado < 0 Then ajustado = 0
                                dictPesoFOB.Add(linea.Key, ajustado.FormaToNum(2))
                            End If

                            For Each pair In dictPesoFOB
                                updates.Add(String.Format(Strings.SBT_Update_Peso_from_Unit1,
                                                          iddt, Item.SubItems(2).Text, pair.Key, pair.Value.ToString.Replace(Strings.COMMA, Strings.DOT)))
                            Next
                        End If
                    Else
                        updates.Add(String.Format(Strings.ART_Update_Unit_itemisPeso2, iddt, Item.SubItems(2).Text, Item.SubItems(1).Text.Replace(Strings.COMMA, Strings.DOT)))
                    End If
                Next
                If updates.Count > 0 Then db.ModifyInDB(updates)

                CleanScreen()
                Cursor = Cursors.Default
                If isAddedCesta Then DDTUtils.DDTInnerList.SelectDDT(iddt, False)
                Activate()
                ShowMessageInfo(Strings.OK_COMMENTS)

            End If
        Catch ex As WelbeToException
            Cursor = Cursors.Default
            Activate()
            ShowMessageInfo(ex.Message)
        Catch ex As Exception
            Cursor = Cursors.Default
            Activate()
            ShowCriticalError(ex)
        End Try
    End Sub

    Private Sub CleanScreen() Handles btnSelectNoneSuf.Click
        txtPeso.Clear()
        lvPeso.Items.Clear()
        lblPesoNeto.Text = 0
        lblPesoItems.Text = 0
        lblDiferencia.Text = 0
        CleanScreen(Nothing)
    End Sub

End Class
