Imports ADODB
Imports DraftReader
Partial Public Class IndividualLoad
    Inherits System.Windows.Forms.Form

    Private czq As Database 'Objeto BD

    Private Sub SelectAllFob(sender As Object, e As EventArgs) Handles btnSelectAllFOB.Click
        'Seleccionar todos los items con valores de Costo FOB
        For Each item As ListViewItem In lvItemsFOB.Items
            item.Checked = True
        Next
    End Sub

    Private Sub SelectNoneFob(sender As Object, e As EventArgs) Handles btnSelectNoneFob.Click
        'De-Seleccionar todos los items que tienen valor Costo FOB
        For Each item As ListViewItem In lvItemsFOB.Items
            item.Checked = False
        Next
    End Sub

    Private Sub LoadFobItems(Optional articles As List(Of ART) = Nothing)
        'Cargar listview con items de documento que tienen valores de Costo FOB
        lvItemsFOB.Items.Clear()

        If articles Is Nothing Then articles = czq.QueryDB(Of ART)(String.Format(My.Resources.SqlSelectArticulosByDDTIdWithFOBs, iddt))

        'Obtener el encabezado
        Dim header As DDT = czq.QueryDB(Of DDT)(String.Format(My.Resources.SqlSelectDDTById, iddt)).FirstOrDefault

        lblDivisa.Text = header.CDDTDEVFOB
        lblMDDTFOB.Text = header.MDDTFOB.Value

        Dim item As ListViewItem
        For Each article As ART In articles
            item = New ListViewItem(article.NARTEXT)
            item.SubItems.Add(article.MARTFOB.Value)
            item.SubItems.Add(article.NART)
            lvItemsFOB.Items.Add(item)
        Next
    End Sub

    Private Sub ProrateFob(sender As Object, e As EventArgs) Handles btnProrratearFob.Click
        Try
            lvFob.Items.Clear()
            lblFobAju.Text = 0
            btnActualizarFOB.Enabled = False

            'Recuperar items seleccionados
            Dim allItems = lvItemsFOB.Items.Cast(Of ListViewItem)().ToList()
            Dim selectedItems As List(Of ListViewItem) = New List(Of ListViewItem)()
            selectedItems = allItems.FindAll(Function(listItem) listItem.Checked)

            If selectedItems.Count = 0 Then
                ScreenUtils.ShowMessageError(My.Resources.Msg3110)
                Return
            End If

            If (Not String.IsNullOrEmpty(txtMontoFobInc.Text) AndAlso txtMontoFobInc.ValidateTextbox(TextboxValidator1)) _
                OrElse (Not String.IsNullOrEmpty(txtMontoFobDed.Text) AndAlso txtMontoFobDed.ValidateTextbox(TextboxValidator1)) Then

                If Not String.IsNullOrEmpty(txtMontoFobDed.Text) AndAlso txtMontoFobDed.Text.StringToNum(2) > lblMDDTFOB.Text.StringToNum(2) Then
                    ScreenUtils.ShowMessageError(My.Resources.Msg3125)
                    Return
                End If

                If ScreenUtils.ShowMessageQuestion(My.Resources.Msg3111) = MsgBoxResult.No Then
                    Return
                End If

                Cursor = Cursors.WaitCursor

                CalculateFobProration(selectedItems)

                btnActualizarFOB.Enabled = True
            End If

            Cursor = Cursors.Default
        Catch ex As WelbeToException
            Cursor = Cursors.Default
            ScreenUtils.ShowMessageInfo(ex.Message)
        Catch ex As Exception
            Cursor = Cursors.Default
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub

    Private Sub CalculateFobProration(selectedItems As List(Of ListViewItem))
        Dim errorItem As String = Nothing 'Error
        Dim amount As Decimal 'Monto a sumar/restar
        Dim finalTotal As Decimal 'Monto final
        If String.IsNullOrEmpty(txtMontoFobInc.Text) Then
            amount = txtMontoFobDed.Text.StringToNum(2)
            finalTotal = lblMDDTFOB.Text.StringToNum(2) - amount
        Else
            amount = txtMontoFobInc.Text.StringToNum(2)
            finalTotal = lblMDDTFOB.Text.StringToNum(2) + amount
        End If

        'Determinar las cuentas que se van a prorratear
        Dim selectedKeys = selectedItems.Select(Function(selectedItem) selectedItem.SubItems(2).Text).ToList()

        Dim articles As List(Of ART) = czq.QueryDB(Of ART)(String.Format(My.Resources.SqlSelectArticulosByDDTIdWithFOBs, iddt)).ToList

        Dim result As Dictionary(Of String, Decimal?) 'Guardar el resultado
        result = New Dictionary(Of String, Decimal?)()

        If selectedKeys.Count = 1 Then
            'Si solo selecciono una cuenta, colocarle todo el peso del ajuste
            Dim article = articles.Find(Function(candidate) candidate.NART = selectedKeys(0))
            Dim total As Decimal 'Total
            If String.IsNullOrEmpty(txtMontoFobInc.Text) Then
                total = article.MARTFOB - amount
            Else
                total = article.MARTFOB + amount
            End If
            If total < 0 Then Throw New WelbeToException(My.Resources.Msg3029)
            result.Add(article.NART, total)
        Else
            'Prorratear entre las cuentas seleccionadas en base al peso que tienen en el documento
            For Each article As ART In articles.FindAll(Function(candidate) selectedKeys.Contains(candidate.NART))
                result.Add(article.NART, (finalTotal / lblMDDTFOB.Text.StringToNum(2) * article.MARTFOB).FormaToNum(2))
            Next
        End If

        'Agregar al diccionario los objetos que no se van a ajustar
        For Each article As ART In articles.FindAll(Function(candidate) Not selectedKeys.Contains(candidate.NART))
            result.Add(article.NART, article.MARTFOB)
        Next

        'Validar que el total ahora sea el correcto
        Dim difference = finalTotal - result.Sum(Function(entry) entry.Value)
        If difference <> 0 Then
            'Ajustan en item que tenga el monto mas alto
            Dim maxEntry = result.FirstOrDefault(Function(entry) entry.Value = result.Max(Function(other) other.Value))
            result.Remove(maxEntry.Key) 'Remover el seleccionado
            Dim newTotal = maxEntry.Value + difference 'Calcular el nuevo total
            If newTotal < 0 Then
                newTotal = 0
                errorItem = articles.Find(Function(candidate) candidate.NART = maxEntry.Key).NARTEXT
            End If
            result.Add(maxEntry.Key, newTotal) 'Lo vuelve a agregar
        End If

        If errorItem IsNot Nothing Then Throw New WelbeToException(My.Resources.Msg3029)

        'Modificar el listview
        Dim listItem As ListViewItem
        For Each adjusted In result.OrderBy(Function(kv) kv.Key)
            'adjusted.Key : NART
            'adjusted.Value : MARTFOB
            listItem = New ListViewItem(articles.Find(Function(candidate) candidate.NART = adjusted.Key).NARTEXT)
            listItem.SubItems.Add(articles.Find(Function(candidate) candidate.NART = adjusted.Key).MARTFOB)
            listItem.SubItems.Add(adjusted.Value)
            listItem.SubItems.Add(adjusted.Key)
            lvFob.Items.Add(listItem)
        Next

        lblFobAju.Text = finalTotal
    End Sub

    Private Sub UpdateFob(sender As Object, e As EventArgs) Handles btnActualizarFOB.Click
        Try
            If lvFob.Items.Count > 0 Then

                If ScreenUtils.ShowMessageQuestion(My.Resources.Msg3112) = MsgBoxResult.No Then
                    Return
                End If

                Dim doesWork As Boolean = DDTUtils.IsDDTLocked(iddt, False)

                Cursor = Cursors.WaitCursor 'Cambiar el cursor del form
                Dim statements As New List(Of String)
                For Each item In lvFob.Items 'Por cada articulo
                    'Actualizar el costo FOB del articulo
                    statements.Add(String.Format(My.Resources.SqlUpdateMARTFOB, iddt, item.SubItems(3).Text, item.SubItems(2).Text.Replace(Constants.DecimalSeparatorInvariant, Constants.DecimalSeparatorCurrent)))
                    'Leer registros de explosiones para el articulo que se esta revisando
                    Dim components As List(Of SBT) = czq.QueryDB(Of SBT)(String.Format(My.Resources.SqlSelectSBTByDDT, iddt, item.SubItems(3).Text)).ToList()
                    If components.Count > 0 Then
                        'Si el articulo tiene componentes, determinar como ajustar el costo FOB de los hijos
                        Dim componentFobs As New Dictionary(Of String, Decimal?)
                        For Each component As SBT In components 'Por cada componente, determinar el costo fob de cada uno
                            componentFobs.Add(component.ISBT, ((item.SubItems(2).Text.ToString.StringToNum(2) / item.SubItems(1).Text.ToString.StringToNum(2)) * component.MSBTFOB.FormaToNum(2)).FormaToNum(2))
                        Next
                        Dim itemFob As Decimal = item.SubItems(2).Text.ToString.StringToNum(2) 'Valor total que se debe ajustar contra los hijos desde la explosion

                        Dim adjustment As Decimal? = itemFob - componentFobs.Sum(Function(entry) entry.Value) 'Ajuste para cuadrar los montos

                        If adjustment <> 0 Then
                            'Si lo total esta sobrado en la explosion, ajustarlo contra la explosion individual que tenga el monto mas grande.
                            Dim maxEntry = componentFobs.FirstOrDefault(Function(entry) entry.Value = componentFobs.Max(Function(other) other.Value))
                            componentFobs.Remove(maxEntry.Key) 'Sacar de la posicion seleccionada
                            adjustment = maxEntry.Value + adjustment
                            If adjustment < 0 Then Throw New WelbeToException(My.Resources.Msg3127_2)
                            componentFobs.Add(maxEntry.Key, adjustment.FormaToNum(2)) 'Volverlo a agregar con su nuevo valor
                        End If

                        'Actualizar los componentes
                        For Each componentFob In componentFobs
                            Dim component = components.Find(Function(candidate) candidate.ISBT = componentFob.Key)
                            Dim quantity As Decimal? = component?.QSBTUNTDCL
                            Dim unitFob As Decimal? = If(Not quantity.HasValue OrElse quantity.Value = 0, 0, componentFob.Value / quantity)
                            statements.Add(String.Format(My.Resources.SqlUpdateFobBySBT, Me.iddt, item.SubItems(3).Text, componentFob.Key, componentFob.Value.ToString.Replace(Constants.DecimalSeparatorInvariant, Constants.DecimalSeparatorCurrent), unitFob.ToString.Replace(Constants.DecimalSeparatorInvariant, Constants.DecimalSeparatorCurrent)))
                        Next
                    End If
                Next

                'Actualizar la cabecera del ddt
                statements.Add(String.Format(My.Resources.SqlUpdateMDDTFOB, Me.iddt, lblFobAju.Text.Replace(Constants.DecimalSeparatorInvariant, Constants.DecimalSeparatorCurrent)))

                If statements.Count > 0 Then czq.ModifyInDB(statements)

                ResetFob()

                Cursor = Cursors.Default 'Regresar el cursor a la normalidad

                If doesWork Then
                    DDTUtils.DDTInnerList.SelectDDT(iddt, False)
                End If

                Activate()

                ScreenUtils.ShowMessageInfo(My.Resources.Msg3113)

            End If
        Catch ex As WelbeToException
            Cursor = Cursors.Default 'Regresar el cursor a la normalidad
            Activate()
            ScreenUtils.ShowMessageInfo(ex.Message)
        Catch ex As Exception
            Cursor = Cursors.Default 'Regresar el cursor a la normalidad
            Activate()
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub

    Private Sub ResetFob()
        'Limpia todos los campos
        txtMontoFobInc.Clear()
        txtMontoFobDed.Clear()
        lvFob.Items.Clear()
        lblFobAju.Text = 0
        txtFilter.Clear()

        'Recargar objetos
        LoadFobItems(Nothing)
    End Sub

End Class
