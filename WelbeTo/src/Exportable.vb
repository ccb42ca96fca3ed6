Imports ADODB
Imports DraftReader
Imports DraftReader.Extensions
Imports WelbeTo.Logging
Imports System.Reflection
Imports System.Text
Imports System.Xml.Serialization

''' <summary>
''' Form that writes one of six CSV reports for a single declaration to the path chosen in txtDir.
''' </summary>
Public Class Exportable

    ''' <summary>
    ''' Declaration id the form was opened for. Every query and title uses it.
    ''' </summary>
    Private _iddt As String

    ''' <summary>
    ''' Lower threshold for VAduanera in GenerateInfImpuestosIntVehiculos. A value strictly above it
    ''' and strictly below billetAciaLimite selects potencia1. No shown code changes it after
    ''' initialization.
    ''' </summary>
    Dim billetAciaAComparar As Decimal = 1451300.18

    ''' <summary>
    ''' Upper threshold for VAduanera. It is the exclusive upper bound of the potencia1 band, and
    ''' any value strictly above it selects potencia2.
    ''' </summary>
    Dim billetAciaLimite As Decimal = 2679323.4

    ''' <summary>
    ''' Rate multiplied into IVA_17_6 when VAduanera lies strictly between the two thresholds. Row
    ''' 16 of the tax report shows it times 100, so it prints as 25.
    ''' </summary>
    Dim potencia1 As Decimal = 0.25

    ''' <summary>
    ''' Rate used when VAduanera is strictly above billetAciaLimite. It replaces potencia1, because
    ''' the second If runs after the first and both compare the same value.
    ''' </summary>
    Dim potencia2 As Decimal = 0.4

    ''' <summary>
    ''' Shared by every report method on this form. Each query string is built with String.Format
    ''' and _iddt, then run through QueryDB or ExecuteAndConvertToCsv.
    ''' </summary>
    Private db As Database

    ''' <summary>
    ''' Only stores the id and creates the database helper, and no query runs here. The report list
    ''' is loaded later, in Form_Load.
    ''' </summary>
    Public Sub New(ByVal pIDDT As String)
        MyBase.New()
        ' This call is Required by the Windows Forms Designer.
        Me.InitializeComponent()

        ' Set before any report can run. Each report formats its queries with it, and
        ' btnModificar_Click compares it with Retirement.GetSelectedDDT before exporting.
        _iddt = pIDDT

        ' One Database per form, built from Constants.PathDB, logging under Exportable.
        db = New Database(AppGlobals.ConectionString, LogUtils.Logger(GetType(Exportable)))

    End Sub

    ''' <summary>
    ''' Loading the report list is the only work done at load time. Queries run only when the export
    ''' button is clicked.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        Try
            ' Any exception thrown while binding the combo lands in the Catch below.
            llenarcombos()
        Catch ex As Exception
            ' Only the exception message is shown. The exception itself is not rethrown.
            ScreenUtils.ShowMessageError(ex.Message)
            ' A failure filling the report list closes the form, since nothing could be chosen.
            Close()
        End Try

    End Sub

    ''' <summary>
    ''' Chooses the destination file only. Nothing is written until btnModificar_Click runs a
    ''' report.
    ''' </summary>
    Private Sub btnSelectExportar_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnSelectExportar.Click

        ' On Cancel, txtDir keeps whatever path it held before.
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then

            ' Every report reads the destination from txtDir.Text when it calls SaveCSV. Changing
            ' this box is enough to redirect the next export.
            txtDir.Text = SaveFileDialog1.FileName

            ' Clearing FileName makes the next dialog open without the previous choice. The chosen
            ' path is kept in txtDir.
            SaveFileDialog1.FileName = EMPTY
        End If

    End Sub

    ''' <summary>
    ''' Binds the six report entries from listIN to cboInforme. DisplayMember and ValueMember take
    ''' property names from Constants, and these must exist on ComboItem for WinForms data binding
    ''' to resolve them.
    ''' </summary>
    Private Sub llenarcombos()

        ' BeginUpdate and EndUpdate bracket the data source and selection changes, so the combo is
        ' not redrawn in between.
        cboInforme.BeginUpdate()

        cboInforme.DisplayMember = Constants.INFO
        cboInforme.ValueMember = Constants.VALUE

        ' Assigning a DataSource makes WinForms select the first item. That is why the selection
        ' is reset right after this.
        cboInforme.DataSource = listIN()

        ' Starts with no report chosen. The click handler refuses to export while SelectedIndex is
        ' -1.
        cboInforme.SelectedIndex = -1

        ' Ends the update block opened by BeginUpdate, so the combo repaints once with no
        ' selection.
        cboInforme.EndUpdate()
    End Sub

    ''' <summary>
    ''' The click handler compares SelectedValue with the first argument of each entry here. Adding
    ''' a report needs a matching branch there.
    ''' </summary>
    Private Function listIN() As Object
        ' The list is returned as Object and assigned directly to DataSource. Entry order here is
        ' the order the user sees.
        Dim informes As List(Of Object) = New List(Of Object)

        ' The second argument of several entries reappears as a file title. Exp_I_Decl is used in
        ' ExportadosRapido, Exp_I_Todo in the full-item branch, Exp_I_Autoliq in
        ' GenerateInfAutoliquidacion, and Exp_I_ResDDT in GenerateInfResumenDeclaracion.
        informes.Add(New ComboItem(Of String, String)(My.Resources.Exp_I_DeclaracionV, My.Resources.Exp_I_Decl))
        informes.Add(New ComboItem(Of String, String)(My.Resources.Exp_I_TODOS, My.Resources.Exp_I_Todo))
        informes.Add(New ComboItem(Of String, String)(My.Resources.Exp_A_AUTOLIQ, My.Resources.Exp_I_Autoliq))
        informes.Add(New ComboItem(Of String, String)(My.Resources.Exp_I_ImpuestosVehiculos, My.Resources.Exp_I_ImporVehic))
        informes.Add(New ComboItem(Of String, String)(My.Resources.Exp_A_RESUMEN_DECLARACION, My.Resources.Exp_I_ResDDT))
        ' The last entry leads to GenerateReportInColumns, which writes SQL results directly
        ' instead of building models.
        informes.Add(New ComboItem(Of String, String)(My.Resources.Exp_I_Columnas, My.Resources.Exp_I_Columnlist))

        ' Six entries, and each has exactly one matching ElseIf in btnModificar_Click.
        Return informes
    End Function

    ''' <summary>
    ''' General report: header data, amounts, then the optional sections, packages and finally all
    ''' items.
    ''' </summary>
    Private Sub ExportadosRapido()

        ' Collects one list per output section. Each list is later handed to ConvertToCSV, or to
        ' MontosStream for the amounts, which turn it into a text block.
        Dim declModel As New DeclarationModel

        ''#1  
        Dim ddtRow As DraftReader.DDT = db.QueryDB(Of DraftReader.DDT)(String.Format(My.Resources.SQL_GetDDT, _iddt)).FirstOrDefault

        ' Both ddtRow and tprRow are dereferenced below without a Nothing check. The declaration
        ' therefore needs a DDT row and a TPR row, or the resulting exception is caught by the
        ' click handler, which closes the form.
        Dim tprRow As DraftReader.TPR = db.QueryDB(Of DraftReader.TPR)(String.Format(My.Resources.SQL_GetTPR, _iddt)).FirstOrDefault

        ' General data comes only from the DDT row. ImportExport merges two DDT columns through
        ' the DDT_ImpExp format.
        Dim declaracionDetail As New DeclarationDetail With {
                .Procedimiento = ddtRow.CDDTPRD,
                .Despachante = ddtRow.CDDTAGR,
                .ImportExport = String.Format(My.Resources.DDT_ImpExp, ddtRow.NDDTIMMIOE, ddtRow.LDDTNOMIOE),
                .ComprVend = ddtRow.LDDTNOMFOD,
                .PaísProcDest = ddtRow.CDDTPAIDST,
                .AduanaDestSal = ddtRow.CDDTBURDST
            }

        ' A single element, so the general block has exactly one data row.
        declModel.DeclarationDetail.Add(declaracionDetail)

        ' Combines currency codes and amounts from DDT with adjustments from TPR. MontosStream
        ' lays these out by the declaration order of DeclarationMonts properties, not by the order
        ' of this initializer.
        Dim montos As New DeclarationMonts() With {
            .FOBTotal = ddtRow.CDDTDEVFOB,
            .MontoFOB = ddtRow.MDDTFOB,
            .FleteTotal = ddtRow.CDDTDEVFLE,
            .MontoFlete = ddtRow.MDDTFLE,
            .SeguroTotal = ddtRow.CDDTDEVASS,
            .MontoSeguro = ddtRow.MDDTASS,
            .FacilidadPago = ddtRow.CDDTFACPAG,
            .AjusteDeducir = tprRow.MTPRAJUDED,
            .AjusteIncluir = tprRow.MTPRAJUINC,
            .CondVenta = ddtRow.CDDTINCOTE
        }

        ' Montos always gets exactly one element, which MontosStream requires because it reads
        ' model(0).
        declModel.Montos.Add(montos)

        ''#3
        Dim listCPL As List(Of DraftReader.CPL) = db.QueryDB(Of DraftReader.CPL)(
                                        String.Format(My.Resources.SQL_GetCPL,
                                        _iddt))

        ' CPL rows become the complementary information section. The same Nothing and Count check
        ' guards the write below, so an empty result leaves the section out entirely.
        If listCPL IsNot Nothing AndAlso listCPL.Count > 0 Then
            For Each cplRow As DraftReader.CPL In listCPL

                ' Only the code and value columns of each CPL row are kept.
                Dim declaracionCPL As New DeclarationCPL With {
                    .Código = cplRow.CCPL,
                    .Valor = cplRow.MCPL
                }

                ' One entry per CPL row, in the order QueryDB returned them.
                declModel.InformacionComplementaria.Add(declaracionCPL)
            Next

        End If

        ' DVD rows supply document references. Only LDVDREFDOC is kept for this declaration-level
        ' section.
        Dim listDVD As List(Of DraftReader.DVD) = db.QueryDB(Of DraftReader.DVD)(
                                    String.Format(My.Resources.SQL_GetDVD,
                                        _iddt))


        ' An empty DVD result leaves Facturas empty, and the matching write below is skipped.
        If listDVD IsNot Nothing AndAlso listDVD.Count > 0 Then
            For Each dvdRow As DraftReader.DVD In listDVD

                Dim declaracionDVD As New DeclarationDVD With {
                    .Referencia = dvdRow.LDVDREFDOC
                }

                declModel.Facturas.Add(declaracionDVD)
            Next
        End If

        ' Only the first CIB row is used. Its presence gates both the IB condition block and the
        ' DIB detail block in the output.
        Dim cibRow As DraftReader.CIB = db.QueryDB(Of DraftReader.CIB)(
                                    String.Format(My.Resources.SQL_GetCIB,
                                        _iddt)).FirstOrDefault()

        ' When no CIB row exists, declModel.IB stays empty, and the write step below never touches
        ' it.
        If cibRow IsNot Nothing Then
            Dim declaracionIB As New DeclarationIB() With {
                    .CondFrenteIB = cibRow.CCIBEXENTO,
                    .InsConvenio = cibRow.CCIBINSCON,
                    .Sede = cibRow.CCIBNUMINS
                }
            declModel.IB.Add(declaracionIB)
        End If

        ' DIB rows are read even when cibRow is Nothing. They are written only inside the cibRow
        ' block, so without a CIB row they never reach the file.
        Dim listDib As List(Of DraftReader.DIB) = db.QueryDB(Of DraftReader.DIB)(
                                String.Format(My.Resources.SQL_GetDIB,
                                    _iddt))

        If listDib IsNot Nothing AndAlso listDib.Count > 0 Then
            For Each itemDib As DraftReader.DIB In listDib

                ' Each DIB row gives a jurisdiction code and its distribution coefficient.
                Dim declaracionDetailIB As New DeclarationDetailIB() With {
                        .CodJurisdiccion = itemDib.CDIBJURIS,
                        .CoeficDistribucion = itemDib.QDIBCOEFIC
                    }
                declModel.DetailIB.Add(declaracionDetailIB)
            Next
        End If
        ' The transport block comes entirely from DDT fields. It is always written, unlike the
        ' package detail that follows it.
        Dim declaracionBul As New DeclarationBUL() With {
                    .Vía = ddtRow.CDDTMDETRN,
                    .NombreTransporte = ddtRow.NDDTIMMTRN,
                    .Bandera = ddtRow.CDDTPAYTRN,
                    .VencEmbarque = ddtRow.DDDTVENEMB,
                    .FechaArribo = ddtRow.DDDTARVTRN,
                    .AgenteTransporte = ddtRow.CDDTTRANSP
                }

        ' One element, so the packages block has a single header row before any BUL detail.
        declModel.Bultos.Add(declaracionBul)

        ' BUL rows are the per-package detail: available and dispatched quantities and gross
        ' weight.
        Dim listBul As List(Of DraftReader.BUL) = db.QueryDB(Of DraftReader.BUL)(
                        String.Format(My.Resources.SQL_GetBUL,
                            _iddt))

        If listBul IsNot Nothing AndAlso listBul.Count > 0 Then
            For Each itemBul As DraftReader.BUL In listBul

                ' Properties are filled straight from each BUL row, with no conversion.
                declModel.DetailBultos.Add(
                    New DeclarationDetailBUL With {
                        .Código = itemBul.CBULNATEMB,
                        .Tipo = itemBul.CBULEXT,
                        .Disponible = itemBul.QBULDSO,
                        .ADespachar = itemBul.QBULDSP,
                        .Peso = itemBul.QBULUMMBRT
                    }
                )

            Next
        End If

        ' A single ExportToCsv instance both converts every section and saves the final text.
        Dim cte = New ExportToCsv

        ' The whole report is built as one String through repeated concatenation and saved in one
        ' call.
        Dim buffer As String


        '/* titulos del archivo */
        buffer = String.Format(My.Resources.Exp_Titulo_Cont, My.Resources.Exp_I_Decl, DateTime.Today.ToShortDateString)
        ' Title line with today's short date, then the declaration line, then four line breaks
        ' before the first section.
        buffer &= Environment.NewLine
        buffer &= String.Format(My.Resources.Exp_Titulo_DDT, _iddt)
        buffer &= Environment.NewLine
        buffer &= Environment.NewLine
        buffer &= Environment.NewLine
        buffer &= Environment.NewLine

        ' The general block always comes first and always has one row.
        buffer &= cte.ConvertToCSV(My.Resources.Exp_Lbl_Generales, declModel.DeclarationDetail)
        buffer &= Environment.NewLine
        buffer &= Environment.NewLine

        ' MontosStream already ends with two line breaks. Adding two more here leaves four breaks
        ' after the amounts block.
        buffer &= MontosStream(declModel.Montos)
        buffer &= Environment.NewLine
        buffer &= Environment.NewLine

        ' Optional sections are written only when their source rows exist, each followed by two
        ' line breaks.
        If listCPL IsNot Nothing AndAlso listCPL.Count > 0 Then
            ' Sections are written in this order: complementary information, references, IB, then
            ' packages.
            buffer &= cte.ConvertToCSV(My.Resources.Exp_Lbl_InfoComplem, declModel.InformacionComplementaria)
            buffer &= Environment.NewLine
            buffer &= Environment.NewLine
        End If

        If listDVD IsNot Nothing AndAlso listDVD.Count > 0 Then
            ' Written under the Exp_Lbl_DDT_Refs title from the Facturas list filled earlier.
            buffer &= cte.ConvertToCSV(My.Resources.Exp_Lbl_DDT_Refs, declModel.Facturas)
            buffer &= Environment.NewLine
            buffer &= Environment.NewLine
        End If

        If cibRow IsNot Nothing Then
            ' The IB block is written only when cibRow exists. With a CIB row but no DIB rows, the
            ' IB block is followed directly by the two breaks below.
            buffer &= cte.ConvertToCSV(My.Resources.Exp_Lbl_Cond_Ib, declModel.IB)
            ' DIB detail depends on both conditions. It needs a CIB row and at least one DIB row.
            If listDib IsNot Nothing AndAlso listDib.Count > 0 Then
                buffer &= Environment.NewLine
                ' Written with no title of its own, directly after the IB condition block.
                buffer &= cte.ConvertToCSV(Nothing, declModel.DetailIB)
            End If
            buffer &= Environment.NewLine
            buffer &= Environment.NewLine
        End If

        ' The packages header is written unconditionally. Its trailing breaks come only from the
        ' BUL branch and from the two lines after it.
        buffer &= cte.ConvertToCSV(My.Resources.Exp_Lbl_Bultos, declModel.Bultos)
        If listBul IsNot Nothing AndAlso listBul.Count > 0 Then
            ' One break joins the untitled detail to the packages header, so together they read as
            ' one block.
            buffer &= Environment.NewLine
            buffer &= cte.ConvertToCSV(Nothing, declModel.DetailBultos)
            buffer &= Environment.NewLine
            buffer &= Environment.NewLine
        End If

        ' These two breaks are always added. With BUL rows the gap before the items is four
        ' breaks; without them it is two.
        buffer &= Environment.NewLine
        buffer &= Environment.NewLine


        ' Items follow the general sections. The full-item report writes the same items with only
        ' the title block.
        buffer &= GetItems()


        ' SaveCSV is reached only after every query has run, so an exception earlier ends this
        ' method without writing.
        cte.SaveCSV(txtDir.Text, buffer)

    End Sub

    ''' <summary>
    ''' Item sections shared by the general and full-item reports. Returns Nothing when the
    ''' declaration has no articles, and appending Nothing with &amp; adds an empty string, so
    ''' callers need no check.
    ''' </summary>
    Private Function GetItems() As String
        ' Stays Nothing unless the declaration has at least one article, since the only assignment
        ' is inside that branch.
        Dim buffer As String = Nothing

        ' Filled with one DetailItemsModel per subitem, or one per article that has no subitem.
        Dim listItems As New List(Of DetailItemsModel)


        ''#Articulos
        Dim listArt As List(Of DraftReader.ART) = db.QueryDB(Of DraftReader.ART)(
                                    String.Format(My.Resources.SQL_GetART,
                                        _iddt))

        ''#SubItems

        Dim listSbt As List(Of DraftReader.SBT) = db.QueryDB(Of DraftReader.SBT)(
                            String.Format(My.Resources.SQL_GetSBT,
                                _iddt))

        ' These four lists are assigned only inside the article branch and read only there.
        Dim listCpl As List(Of DraftReader.CPL)
        Dim listDvd As List(Of DraftReader.DVD)

        Dim listSrg As List(Of DraftReader.SRG)
        Dim listDcn As List(Of DraftReader.DCN)

        ' Everything else in this method depends on articles. The CPL, DVD, SRG and DCN queries
        ' all receive the distinct NART values joined with DRF_Conc as their second format
        ' argument.
        If listArt IsNot Nothing AndAlso listArt.Count > 0 Then

            ''#4
            listCpl = db.QueryDB(Of DraftReader.CPL)(String.Format(My.Resources.SQL_GetCPL_In,
                                                                             _iddt, String.Join(My.Resources.DRF_Conc, listArt.Select(Function(e) e.NART).Distinct())))
            ''#5
            listDvd = db.QueryDB(Of DraftReader.DVD)(String.Format(My.Resources.SQL_GetDVD_In,
                                                                             _iddt, String.Join(My.Resources.DRF_Conc, listArt.Select(Function(e) e.NART).Distinct())))
            ''#6
            listSrg = db.QueryDB(Of DraftReader.SRG)(String.Format(My.Resources.SQL_GetSrg_In,
                                                                             _iddt, String.Join(My.Resources.DRF_Conc, listArt.Select(Function(e) e.NART).Distinct())))
            ''#7
            listDcn = db.QueryDB(Of DraftReader.DCN)(String.Format(My.Resources.SQL_GetDCN_In,
                                                                             _iddt, String.Join(My.Resources.DRF_Conc, listArt.Select(Function(e) e.NART.TrimStart("0"c)).Distinct())))


            ' One row per subitem. An article without SBT rows still gets a single row built from
            ' its own values.
            For Each artRow In listArt

                ' Selects this article's subitems by matching NART. listSbt is used without a
                ' Nothing check, so the SBT query must return a list, even an empty one.
                Dim listSbtA As List(Of DraftReader.SBT) = listSbt.FindAll(Function(e) e.NART = artRow.NART)

                ' The branch depends only on whether any subitem matched. For example, article
                ' 0003 with no SBT row goes to the Else and becomes one row.
                If listSbtA.Count > 0 Then

                    ' Each matching subitem becomes its own row, labelled with the article's
                    ' NARTEXT and the subitem's ISBT.
                    For Each sbtRow As DraftReader.SBT In listSbtA

                        ' When ISBT equals DRF_SbtSinSbt, amounts and quantities come from the
                        ' article row instead of the subitem. Weight and adjustments are filled
                        ' only for DRF_SbtSinSbt or DRF_SbtSinSbtA and left Nothing on other
                        ' subitem rows.
                        listItems.Add(New DetailItemsModel With {
                                       .Declaración = artRow.IDDT,
                                       .Item = artRow.NARTEXT,
                                       .SubItem = sbtRow.ISBT,
                                       .Posición = artRow.IESPNCE,
                                       .FOBEnDivisa = If(sbtRow.ISBT.Equals(My.Resources.DRF_SbtSinSbt), artRow.MARTFOB, sbtRow.MSBTFOB),
                                       .FOBUnitario = If(sbtRow.ISBT.Equals(My.Resources.DRF_SbtSinSbt), artRow.MARTUNITAR, sbtRow.MSBTUNITAR),
                                       .UnidadDeclarada = artRow.CARTUNTDCL,
                                       .CantidadDeclarada = If(sbtRow.ISBT.Equals(My.Resources.DRF_SbtSinSbt), artRow.QARTUNTDCL, sbtRow.QSBTUNTDCL),
                                       .CantidadEstadistica = If(sbtRow.ISBT.Equals(My.Resources.DRF_SbtSinSbt), artRow.QARTUNTEST, sbtRow.QSBTUNTEST),
                                       .TotalKilo = If(sbtRow.ISBT.Equals(My.Resources.DRF_SbtSinSbt) Or sbtRow.ISBT.Equals(My.Resources.DRF_SbtSinSbtA), artRow.QARTKGRNET,
                                                        Nothing),
                                       .AjusteDeducir = If(sbtRow.ISBT.Equals(My.Resources.DRF_SbtSinSbt) Or sbtRow.ISBT.Equals(My.Resources.DRF_SbtSinSbtA), artRow.MARTAJUDED,
                                                        Nothing),
                                       .AjusteIncluir = If(sbtRow.ISBT.Equals(My.Resources.DRF_SbtSinSbt) Or sbtRow.ISBT.Equals(My.Resources.DRF_SbtSinSbtA), artRow.MARTAJUINC,
                                                        Nothing),
                                       .EstMercaderia = artRow.CARTUSO,
                                       .OrigenPaisProv = artRow.CARTPAYORI,
                                       .PaísProcDestino = artRow.CARTPAYPRC,
                                       .SufijosDeValor = sbtRow.CSBTSVL
                                  })
                    Next
                Else

                    ' Without subitems, SubItem and SufijosDeValor are left unset, while every
                    ' amount, weight and adjustment comes from the article.
                    listItems.Add(New DetailItemsModel With {
                                       .Declaración = artRow.IDDT,
                                       .Item = artRow.NARTEXT,
                                       .Posición = artRow.IESPNCE,
                                       .FOBEnDivisa = artRow.MARTFOB,
                                       .FOBUnitario = artRow.MARTUNITAR,
                                       .UnidadDeclarada = artRow.CARTUNTDCL,
                                       .CantidadDeclarada = artRow.QARTUNTDCL,
                                       .CantidadEstadistica = artRow.QARTUNTEST,
                                       .TotalKilo = artRow.QARTKGRNET,
                                       .AjusteDeducir = artRow.MARTAJUDED,
                                       .AjusteIncluir = artRow.MARTAJUINC,
                                       .EstMercaderia = artRow.CARTUSO,
                                       .OrigenPaisProv = artRow.CARTPAYORI,
                                       .PaísProcDestino = artRow.CARTPAYPRC
                                  })

                End If
            Next

            ' Item-level references get an item label. A DVD row whose NART equals DRF_SbtSinSbt
            ' keeps that marker as its label; any other row takes the NARTEXT of the article with
            ' the same NART.
            Dim listItemDVD As New List(Of ItemDVD)

            If listDvd IsNot Nothing AndAlso listDvd.Count > 0 Then

                For Each dvdRow In listDvd
                    ' listArt.Find looks up the first article with the same NART for the label.
                    listItemDVD.Add(New ItemDVD With {
                                    .NroItem = If(dvdRow.NART = My.Resources.DRF_SbtSinSbt, My.Resources.DRF_SbtSinSbt, listArt.Find(Function(e) e.NART = dvdRow.NART).NARTEXT),
                                    .Código = dvdRow.CDVDDOC,
                                    .Referencia = dvdRow.LDVDREFDOC
                                })
                Next
            End If

            ' Complementary data per item. The NART of each CPL row is translated to the article's
            ' NARTEXT.
            Dim listItemCPL As New List(Of ItemCPL)

            If listCpl IsNot Nothing AndAlso listCpl.Count > 0 Then
                For Each cplRow In listCpl
                    ' The lookup is by NART, so every CPL row must belong to an article in listArt
                    ' for the label to resolve.
                    listItemCPL.Add(New ItemCPL With {
                                    .NroItem = listArt.Find(Function(e) e.NART = cplRow.NART).NARTEXT,
                                    .Código = cplRow.CCPL,
                                    .Valor = cplRow.MCPL
                                })
                Next
            End If

            ' SRG rows feed the ItemVEN section. Only the item label and the CSRG code are
            ' written.
            Dim listItemVen As New List(Of ItemVEN)

            If listSrg IsNot Nothing AndAlso listSrg.Count > 0 Then
                For Each srgRow In listSrg
                    listItemVen.Add(New ItemVEN With {
                                    .NroItem = listArt.Find(Function(e) e.NART = srgRow.NART).NARTEXT,
                                    .Código = srgRow.CSRG
                                })
                Next
            End If

            ' DCN rows list the earlier declarations an item draws from, with item, subitem,
            ' position and quantity.
            Dim listItemDcn As New List(Of ItemDCN)

            If listDcn IsNot Nothing AndAlso listDcn.Count > 0 Then
                For Each dcnRow In listDcn
                    ' NDCNART is padded with zeros to four characters to match NART, undoing the
                    ' TrimStart used in the DCN query. For example, 7 becomes 0007 and matches
                    ' article 0007.
                    listItemDcn.Add(New ItemDCN With {
                                    .NroItem = listArt.Find(Function(e) e.NART = dcnRow.NDCNART.ToString().PadLeft(4, "0"c)).NARTEXT,
                                    .Declaración = dcnRow.IDCNAPU,
                                    .Item = dcnRow.NDCNARTAPU,
                                    .SubItem = dcnRow.NDCNSBTAPU,
                                    .Posición = dcnRow.IDCNESPNCE,
                                    .Cantidad = dcnRow.QDCNAPU,
                                    .CertProcProdu = dcnRow.CDCNEXPAPU,
                                    .NroOrden = dcnRow.NDCNORDEN,
                                    .FactPonderación = dcnRow.CDCNRESOL
                                })
                Next
            End If

            ' A separate ExportToCsv instance from the one in ExportadosRapido. This method
            ' returns text only and does not save.
            Dim cte = New ExportToCsv


            ' This assigns rather than appends, replacing the Nothing buffer. The items block is
            ' always present once articles exist.
            buffer = cte.ConvertToCSV(My.Resources.Exp_Lbl_Items, listItems)
            buffer &= Environment.NewLine
            buffer &= Environment.NewLine

            ' The New lists above are never Nothing, so each section here depends only on its
            ' count.
            If listItemDVD IsNot Nothing AndAlso listItemDVD.Count > 0 Then
                buffer &= cte.ConvertToCSV(My.Resources.Exp_Lbl_ItemsRefs, listItemDVD)
                buffer &= Environment.NewLine
                buffer &= Environment.NewLine
            End If

            If listItemCPL IsNot Nothing AndAlso listItemCPL.Count > 0 Then
                buffer &= cte.ConvertToCSV(My.Resources.Exp_Lbl_ItemsCpl, listItemCPL)
                buffer &= Environment.NewLine
                buffer &= Environment.NewLine
            End If

            If listItemVen IsNot Nothing AndAlso listItemVen.Count > 0 Then
                buffer &= cte.ConvertToCSV(My.Resources.Exp_Lbl_ItemsVen, listItemVen)
                buffer &= Environment.NewLine
                buffer &= Environment.NewLine
            End If

            If listItemDcn IsNot Nothing AndAlso listItemDcn.Count > 0 Then
                buffer &= cte.ConvertToCSV(My.Resources.Exp_Lbl_ItemsDCN, listItemDcn)
                buffer &= Environment.NewLine
                buffer &= Environment.NewLine
            End If
        End If

        ' Returns the blocks in this order: items, references, complementary data, SRG, then DCN,
        ' each followed by two breaks.
        Return buffer
    End Function

    ''' <summary>
    ''' Reads only the first model and relies on GetProperties listing the properties in declaration
    ''' order. The first six are printed as three rows, each pairing property i with property i+3
    ''' under the name of i; the rest go one per row. An empty list, or fewer than six properties,
    ''' throws.
    ''' </summary>
    Private Function MontosStream(ByVal model As List(Of DeclarationMonts))

        ' Reads the properties of the runtime type of the first element. The ToList copy is what
        ' RemoveRange later trims; the type is untouched.
        Dim propiedades As List(Of PropertyInfo) = model(0).[GetType]().GetProperties().ToList()

        Dim cte = New ExportToCsv

        Dim contenido As String
        ' Opens with the amounts label, then three paired rows. With first properties A to F, the
        ' rows show A with the values of A and D, B with B and E, and C with C and F.
        contenido = My.Resources.Exp_Lbl_Montos
        ' Exp_Fmt_1Col receives the name of property i, its value and the value of property i+3.
        ' ?.ToString turns a missing value into Nothing before escaping.
        contenido &= (Environment.NewLine &
                        String.Format(My.Resources.Exp_Fmt_1Col, propiedades(0).Name, cte.EscapeCSVSpecialChars(propiedades(0).GetValue(model(0), BindingFlags.GetProperty, Nothing, Nothing, Nothing)?.ToString), cte.EscapeCSVSpecialChars(propiedades(3).GetValue(model(0), BindingFlags.GetProperty, Nothing, Nothing, Nothing)?.ToString)))
        contenido &= (Environment.NewLine &
                        String.Format(My.Resources.Exp_Fmt_1Col, propiedades(1).Name, cte.EscapeCSVSpecialChars(propiedades(1).GetValue(model(0), BindingFlags.GetProperty, Nothing, Nothing, Nothing)?.ToString), cte.EscapeCSVSpecialChars(propiedades(4).GetValue(model(0), BindingFlags.GetProperty, Nothing, Nothing, Nothing)?.ToString)))
        contenido &= (Environment.NewLine &
                        String.Format(My.Resources.Exp_Fmt_1Col, propiedades(2).Name, cte.EscapeCSVSpecialChars(propiedades(2).GetValue(model(0), BindingFlags.GetProperty, Nothing, Nothing, Nothing)?.ToString), cte.EscapeCSVSpecialChars(propiedades(5).GetValue(model(0), BindingFlags.GetProperty, Nothing, Nothing, Nothing)?.ToString)))
        ' One break closes the paired block before the single-value rows.
        contenido &= Environment.NewLine


        ' Drops the six paired properties already written, so the loop prints only the remaining
        ' ones.
        propiedades.RemoveRange(0, 6)

        ' Each remaining property is printed through Exp_Titulo_Cont, the same format used for
        ' file titles, filled with the property name and its escaped value.
        For Each item As PropertyInfo In propiedades
            contenido &= String.Format(
                                        My.Resources.Exp_Titulo_Cont,
                                        item.Name,
                                        cte.EscapeCSVSpecialChars(item.GetValue(model(0), BindingFlags.GetProperty, Nothing, Nothing, Nothing)?.ToString))

            '///line break entre parametros
            contenido &= Environment.NewLine
        Next

        ' Two trailing breaks. The caller then adds two more.
        contenido &= Environment.NewLine
        contenido &= Environment.NewLine

        ' Declared without an As clause, so the function returns Object. The caller's &= turns the
        ' result back into text.
        MontosStream = contenido

    End Function

    ''' <summary>
    ''' Checks run in a fixed order: a report is chosen, a path is given, PreguntaAut allows ROLAE,
    ''' and the selected declaration matches _iddt. Only after all four does the cursor change and a
    ''' report run.
    ''' </summary>
    Private Sub btnModificar_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnModificar.Click

        Try

            ' -1 is the state set by llenarcombos and after each successful export.
            If cboInforme.SelectedIndex = -1 Then
                ScreenUtils.ShowMessageInfo(My.Resources.Mg_Exp)
                Exit Sub
            End If

            ' Only an empty path is refused here. Whether the path is usable is found out when
            ' SaveCSV runs.
            If txtDir.Text = EMPTY Then
                ScreenUtils.ShowMessageInfo(My.Resources.Mg_Exp_Path)
                Exit Sub
            End If

            ' When PreguntaAut returns False, this handler exits without a message of its own.
            If Not PreguntaAut(ROLAE) Then
                Exit Sub
            End If

            ' The form exports _iddt. If Retirement.GetSelectedDDT now returns another
            ' declaration, the export is refused with Mg_Exp_DDT.
            Dim iddt = Retirement.GetSelectedDDT()

            ' The comparison is an ordinal String.Equals, so ids that differ only in case or
            ' padding are treated as different declarations.
            If Not _iddt.Equals(iddt) Then
                ScreenUtils.ShowMessageError(String.Format(My.Resources.Mg_Exp_DDT, _iddt))
                Exit Sub
            End If

            ' Set only after validation, so the early Exit Sub paths never leave a wait cursor
            ' behind.
            Cursor = Cursors.WaitCursor

            ' SelectedValue is the first ComboItem argument from listIN. Each comparison below is
            ' against that same resource string.
            Dim indexCbo = cboInforme.SelectedValue

            ' The branch order differs from the list order, but each listIN value maps to exactly
            ' one branch.
            If indexCbo = My.Resources.Exp_I_ImpuestosVehiculos Then

                GenerateInfImpuestosIntVehiculos()

            ElseIf indexCbo = My.Resources.Exp_I_DeclaracionV Then

                ExportadosRapido()

            ElseIf indexCbo = My.Resources.Exp_I_TODOS Then

                ' The full-item report builds the same title block as ExportadosRapido, with
                ' Exp_I_Todo as its title, and skips all general sections.
                Dim cte = New ExportToCsv

                Dim buffer = String.Format(My.Resources.Exp_Titulo_Cont, My.Resources.Exp_I_Todo, DateTime.Today.ToShortDateString())
                buffer &= Environment.NewLine
                buffer &= String.Format(My.Resources.Exp_Titulo_DDT, _iddt)
                buffer &= Environment.NewLine
                buffer &= Environment.NewLine
                buffer &= Environment.NewLine
                buffer &= Environment.NewLine


                ' With no articles, GetItems returns Nothing and the file holds only the title
                ' lines.
                buffer &= GetItems()

                ' Saved here directly, since this branch has no method of its own.
                cte.SaveCSV(txtDir.Text, buffer)

            ElseIf indexCbo = My.Resources.Exp_A_AUTOLIQ Then

                GenerateInfAutoliquidacion()

            ElseIf indexCbo = My.Resources.Exp_A_RESUMEN_DECLARACION Then

                GenerateInfResumenDeclaracion()

            ElseIf indexCbo = My.Resources.Exp_I_Columnas Then

                GenerateReportInColumns()

            End If

            ' On success the path and selection are cleared, so the next export needs a new choice
            ' of both.
            Cursor = Cursors.Default

            ' Clearing the path and selection makes the next click ask for both again.
            txtDir.Text = EMPTY
            cboInforme.SelectedIndex = -1

            ' Reached only when the chosen report returned without throwing.
            ScreenUtils.ShowMessageInfo(My.Resources.Mg_Exp_Finish)

        Catch ex As Exception
            ' Any failure in a report resets the cursor, shows the message and closes the form.
            Cursor = Cursors.Default
            ' Messages from ApplicationException, such as Mg_Exp_A from the tax report, reach the
            ' user through this line.
            ScreenUtils.ShowMessageError(ex.Message)

            ' The form closes after any error, so a retry means opening the form again.
            Close()
        End Try
    End Sub

    ''' <summary>
    ''' Raw column dump. Each section is a titled block of rows from ExecuteAndConvertToCsv, joined
    ''' by line breaks.
    ''' </summary>
    Public Sub GenerateReportInColumns()

        ' Builds the whole column report in memory. Nothing is written until the final SaveCSV.
        Dim declarations As New StringBuilder

        ' The first line carries today's short date; the second carries the declaration id.
        declarations.AppendLine(String.Format(My.Resources.Exp_S_Cols, DateTime.Today.ToShortDateString))
        declarations.AppendLine(String.Format(My.Resources.Exp_S_Cols_No, $"{_iddt}"))

        ' AppendLine of NewLine writes two breaks, leaving a blank line between sections.
        declarations.AppendLine(System.Environment.NewLine)

        ' Each section starts with its title line, then the CSV lines returned by
        ' ExecuteAndConvertToCsv joined with NewLine.
        declarations.AppendLine(My.Resources.Exp_S_Ln_BasicDecl)

        ' SQL_Tk returns a sequence value. If it is empty, SQL_Tk_N is used; otherwise SQL_Tk_Y
        ' receives it as the third format argument. SQL_Tk_Art below works the same way.
        Dim secuencia As String = db.QueryDB(Of String)(
                                            String.Format(
                                                    My.Resources.SQL_Tk,
                                                    _iddt)).FirstOrDefault

        ' IsNullOrEmpty covers both no row at all, where FirstOrDefault yields Nothing, and a row
        ' holding an empty value.
        If String.IsNullOrEmpty(secuencia) Then

            ' SQL_Tk_N takes the current time from ToIso as argument 0 and the id as argument 1.
            declarations.AppendLine(
                                    String.Join(Environment.NewLine,
                                                db.ExecuteAndConvertToCsv(
                                                    String.Format(
                                                        My.Resources.SQL_Tk_N,
                                                ToIso(Now), $"{_iddt}"))))
        Else
            ' SQL_Tk_Y takes the same first two arguments as SQL_Tk_N, plus the sequence.
            declarations.AppendLine(
                                    String.Join(Environment.NewLine,
                                                db.ExecuteAndConvertToCsv(
                                                    String.Format(
                                                        My.Resources.SQL_Tk_Y,
                                                ToIso(Now), $"{_iddt}", secuencia))))
        End If

        ' The same NewLine spacer separates every pair of sections.
        declarations.AppendLine(System.Environment.NewLine)

        declarations.AppendLine(My.Resources.Exp_S_Ln_DDT)

        ' The DDT columns query receives only the id, with no timestamp argument.
        declarations.AppendLine(String.Join(Environment.NewLine,
                    db.ExecuteAndConvertToCsv(
                        String.Format(
                                My.Resources.SQL_GetDDT_Col,
                                $"{_iddt}")
            )))

        declarations.AppendLine(System.Environment.NewLine)

        declarations.AppendLine(My.Resources.Exp_S_Ln_Art)

        ' A second sequence lookup, independent of the first, chooses between the two article
        ' queries.
        Dim secuenciaArt As String = db.QueryDB(Of String)(
                                                String.Format(
                                                    My.Resources.SQL_Tk_Art,
                                                    _iddt)).FirstOrDefault

        ' SQL_Gen_ArtCol runs when no article sequence is found, SQL_GetArt_Col when one is.
        If String.IsNullOrEmpty(secuenciaArt) Then
            declarations.AppendLine(
                                    String.Join(
                                        Environment.NewLine,
                                        db.ExecuteAndConvertToCsv(
                                            String.Format(
                                                My.Resources.SQL_Gen_ArtCol,
                                                ToIso(Now),
                                                $"{_iddt}"))))
        Else

            declarations.AppendLine(
                                    String.Join(
                                        Environment.NewLine,
                                        db.ExecuteAndConvertToCsv(
                                            String.Format(
                                                My.Resources.SQL_GetArt_Col,
                                                ToIso(Now),
                                                $"{_iddt}",
                                                secuenciaArt))))
        End If

        declarations.AppendLine(System.Environment.NewLine)

        declarations.AppendLine(My.Resources.Exp_S_Ln_Sbt)

        ' Subitems have no sequence check and always use SQL_GetSbt_Col with a timestamp and the
        ' id.
        declarations.AppendLine(
                                    String.Join(
                                        Environment.NewLine,
                                        db.ExecuteAndConvertToCsv(
                                            String.Format(
                                                My.Resources.SQL_GetSbt_Col,
                                                ToIso(Now),
                                                $"{_iddt}"))))

        declarations.AppendLine(System.Environment.NewLine)

        declarations.AppendLine(My.Resources.Exp_S_Ln_Obs)

        ' The observation, SRG and DCN sections pass only the id. The condition, payment and
        ' additional sections also pass the ToIso(Now) timestamp.
        declarations.AppendLine(
                                    String.Join(
                                        Environment.NewLine,
                                        db.ExecuteAndConvertToCsv(
                                            String.Format(
                                                My.Resources.SQL_GetObs_Col,
                                                $"{_iddt}"))))

        declarations.AppendLine(System.Environment.NewLine)

        declarations.AppendLine(My.Resources.Exp_S_Ln_Srg)
        ' SRG rows in raw column form. The ItemVEN section of GetItems draws on this same data
        ' with labels.
        declarations.AppendLine(
                                    String.Join(
                                        Environment.NewLine,
                                        db.ExecuteAndConvertToCsv(
                                            String.Format(
                                                My.Resources.SQL_GetSRG_Col,
                                                $"{_iddt}"))))

        declarations.AppendLine(System.Environment.NewLine)
        declarations.AppendLine(My.Resources.Exp_S_Ln_Dcn)

        ' DCN rows as returned, without the NDCNART padding GetItems applies.
        declarations.AppendLine(
                                    String.Join(
                                        Environment.NewLine,
                                        db.ExecuteAndConvertToCsv(
                                            String.Format(
                                                My.Resources.SQL_GetDCN_Col,
                                                $"{_iddt}"))))

        declarations.AppendLine(System.Environment.NewLine)
        declarations.AppendLine(My.Resources.Exp_S_Ln_Cond)

        ' Now is read again for each section that takes a timestamp, so two sections can receive
        ' different values.
        declarations.AppendLine(
                                    String.Join(
                                        Environment.NewLine,
                                        db.ExecuteAndConvertToCsv(
                                            String.Format(
                                                My.Resources.SQL_GetConds_Col,
                                                ToIso(Now),
                                                $"{_iddt}"))))

        declarations.AppendLine(System.Environment.NewLine)
        declarations.AppendLine(My.Resources.Exp_S_Ln_Pagos)

        ' Payment rows, formatted with the timestamp and the id like the section above.
        declarations.AppendLine(
                                    String.Join(
                                        Environment.NewLine,
                                        db.ExecuteAndConvertToCsv(
                                            String.Format(
                                                My.Resources.SQL_GetPagos_Col,
                                                ToIso(Now),
                                                $"{_iddt}"))))

        declarations.AppendLine(System.Environment.NewLine)
        declarations.AppendLine(My.Resources.Exp_S_Ln_Adic)

        ' Additional data is the last section, and nothing follows it in the text.
        declarations.AppendLine(
                                    String.Join(
                                        Environment.NewLine,
                                        db.ExecuteAndConvertToCsv(
                                            String.Format(
                                                My.Resources.SQL_GetAdic_Col,
                                                ToIso(Now),
                                                $"{_iddt}"))))

        ' A failing query anywhere above throws before this point, so no partial file is written.
        Dim cte = New ExportToCsv

        ' The whole text is saved in one call through the string overload of SaveCSV.
        cte.SaveCSV(txtDir.Text, declarations.ToString)
    End Sub

    ''' <summary>
    ''' Self-assessment report: reads the declaration's articles, then the LQA rows for those
    ''' article numbers, and writes one row per LQA row under the title lines.
    ''' </summary>
    Public Sub GenerateInfAutoliquidacion()

        ' Ends up with at least one element in either branch below.
        Dim listAutoliquidacion As New List(Of AutoLiquidacionModel)

        ''#Articulos
        Dim listArt As List(Of DraftReader.ART) = db.QueryDB(Of DraftReader.ART)(
                                    String.Format(My.Resources.SQL_GetART,
                                        _iddt))


        ' The IN list is built from the declaration's article numbers.
        Dim listAutoliq As List(Of DraftReader.LQA) = db.QueryDB(Of DraftReader.LQA)(
                        String.Format(My.Resources.SQL_GetItemAutoliq,
                            _iddt, String.Join(My.Resources.DRF_Conc, listArt?.Select(Function(e) e.NART))))
        ''/* verifico si el ddt tiene autoliquidacion */'''''
        If listAutoliq IsNot Nothing AndAlso listAutoliq.Count > 0 Then

            ' Rows are written in the order QueryDB returns them.
            For Each item As DraftReader.LQA In listAutoliq
                ' Item holds the raw NART, unlike GetItems, which labels items with NARTEXT.
                ' Motivo is blanked when it equals Exp_IVA_17_6 and copied as is otherwise.
                listAutoliquidacion.Add(New AutoLiquidacionModel With {
                    .Item = item.NART,
                    .Concepto = item.CLQATAX,
                    .BaseImponible = item.MLQABAS,
                    .Motivo = If(My.Resources.Exp_IVA_17_6.Equals(item.CLQAMOTGAR), EMPTY, item.CLQAMOTGAR),
                    .Obligacion = item.CLQATYP,
                    .Porcentaje = item.QLQACOEFIC
                    })
            Next

        Else
            ' With no self-assessment rows, a single blank row is still written, so the list
            ' passed to ConvertToCSV is never empty.
            listAutoliquidacion.Add(New AutoLiquidacionModel With {
                    .Item = EMPTY,
                    .Concepto = EMPTY,
                    .BaseImponible = Nothing,
                    .Motivo = EMPTY,
                    .Obligacion = EMPTY,
                    .Porcentaje = Nothing
                    })
        End If

        ' The title block here ends with three line breaks, one fewer than the other reports.
        Dim cte = New ExportToCsv

        ' Title line built from Exp_I_Autoliq and today's short date.
        Dim buffer = String.Format(My.Resources.Exp_Titulo_Cont, My.Resources.Exp_I_Autoliq, DateTime.Today.ToShortDateString())
        buffer &= Environment.NewLine
        buffer &= String.Format(My.Resources.Exp_Titulo_DDT, _iddt)
        buffer &= Environment.NewLine
        buffer &= Environment.NewLine
        buffer &= Environment.NewLine

        ' An EMPTY title is passed, so the rows follow the title lines without a section label of
        ' their own.
        buffer &= cte.ConvertToCSV(EMPTY, listAutoliquidacion)

        ' Saved with the string overload, like most reports on this form.
        cte.SaveCSV(txtDir.Text, buffer)
    End Sub

    ''' <summary>
    ''' Builds rows that set a header value (Caratula) beside a sum over items (SumaItems) and their
    ''' difference. The file header gives the id, agent, importer, final destination and item count.
    ''' </summary>
    Public Sub GenerateInfResumenDeclaracion()
        ' One row per compared figure, or a single blank row when there is no RSM data.
        Dim listResumen As New List(Of ResumenDeclaracionModel)

        ''#Articulos
        Dim listArt As List(Of DraftReader.ART) = db.QueryDB(Of DraftReader.ART)(
                                    String.Format(My.Resources.SQL_GetART,
                                        _iddt))
        ' listArt must not be Nothing. Its count goes into the header as the number of items.
        Dim cantitem As Integer = listArt.Count

        ''/* 1 */
        Dim ddtRow As DraftReader.DDT = db.QueryDB(Of DraftReader.DDT)(
                                    String.Format(My.Resources.SQL_GetDDTB,
                                        _iddt)).FirstOrDefault()
        ''/* 2 */
        Dim resm As RSM = db.QueryDB(Of RSM)(
                                    String.Format(My.Resources.SQL_GetRSM,
                                        _iddt)).FirstOrDefault()

        ' Every header and item total below comes from this one RSM row.
        If resm IsNot Nothing Then
            ' The currency row shows only the header value, with no item sum or difference.
            listResumen.Add(New ResumenDeclaracionModel() With {.Dato = My.Resources.Exp_R_DIV, .Caratula = resm.CDDTDEVFOB, .SumaItems = Nothing, .Diferencia = Nothing})
            ' Diferencia is the header FOB minus the sum over items, both passed through
            ' FormaToNum with 2.
            listResumen.Add(New ResumenDeclaracionModel() With {.Dato = My.Resources.Exp_R_Fob, .Caratula = CStr(StringToNum(resm.MDDTFOB.ToString(), 2)) _
                                    , .SumaItems = FormaToNum(resm.MARTFOB, 2), .Diferencia = FormaToNum(resm.MDDTFOB, 2) - FormaToNum(resm.MARTFOB, 2)})
            ' Adjustments to include: for example, a header of 120 and an item sum of 100 give a
            ' Diferencia of 20.
            listResumen.Add(New ResumenDeclaracionModel() With {.Dato = My.Resources.Exp_R_Ajustes_Int, .Caratula = CStr(StringToNum(resm.MTPRAJUINC.ToString(), 2)) _
                                    , .SumaItems = FormaToNum(resm.MARTAJUINC, 2), .Diferencia = FormaToNum(resm.MTPRAJUINC, 2) - FormaToNum(resm.MARTAJUINC, 2)})
            ''/* ajustes a deducir */
            listResumen.Add(New ResumenDeclaracionModel() With {.Dato = My.Resources.Exp_R_Ajustes_Ded, .Caratula = CStr(StringToNum(resm.MTPRAJUDED.ToString(), 2)) _
                                    , .SumaItems = FormaToNum(resm.MARTAJUDED, 2), .Diferencia = FormaToNum(resm.MTPRAJUDED, 2) - FormaToNum(resm.MARTAJUDED, 2)})
            ' The gross weight row carries only the header value. Its total is reused in the net
            ' weight difference below.
            listResumen.Add(New ResumenDeclaracionModel() With {.Dato = My.Resources.Exp_R_Brutos, .Caratula = CStr(StringToNum(resm.QBULUMMBRT.ToString(), 2)) _
                                    , .SumaItems = Nothing, .Diferencia = Nothing})
            ' Net weight row: the difference is item net weight minus header gross weight. For
            ' example, 950 net and 1000 gross give -50.
            listResumen.Add(New ResumenDeclaracionModel() With {.Dato = My.Resources.DDT_Netos, .Caratula = EMPTY _
                                    , .SumaItems = FormaToNum(resm.QARTKGRNET, 2), .Diferencia = FormaToNum(resm.QARTKGRNET, 2) - FormaToNum(resm.QBULUMMBRT, 2)})
            ' Declared units appear only as a sum over items.
            listResumen.Add(New ResumenDeclaracionModel() With {.Dato = My.Resources.DDT_UC, .Caratula = EMPTY _
                                    , .SumaItems = FormaToNum(resm.QARTUNTDCL, 2), .Diferencia = Nothing})
        Else
            ' Without an RSM row, a single blank row is still written.
            listResumen.Add(New ResumenDeclaracionModel() With {.Dato = EMPTY, .Caratula = EMPTY, .SumaItems = Nothing, .Diferencia = Nothing})
        End If

        ' This overload takes the model list, a title built by GenerateTitle, and four header
        ' lines: the id, the agent with the importer name, the final destination, and the article
        ' count from listArt.
        Dim cte = New ExportToCsv
        ' ddtRow is read here even when resm is Nothing, so the DDT row must exist.
        cte.SaveCSV(txtDir.Text, listResumen, cte.GenerateTitle(My.Resources.Exp_I_ResDDT), New String() {My.Resources.Exp_R_DDT & _iddt _
                                                                                                        , My.Resources.Exp_R_GLB & ddtRow.CDDTAGR & My.Resources.Exp_R_GlbP & ddtRow.LDDTNOMIOE _
                                                                                                        , My.Resources.Exp_R_DestinoFinal & ddtRow.LDDTNOMFOD _
                                                                                                        , My.Resources.Exp_R_Items & cantitem})
    End Sub

    ''' <summary>
    ''' Internal-tax estimate for the filtered positions: one column per subitem, one row per
    ''' computed value.
    ''' </summary>
    Public Sub GenerateInfImpuestosIntVehiculos()
        ' Position prefixes. The same list filters the articles again in the loop below, so both
        ' checks depend on it.
        Dim fltr As String() = {My.Resources.DRF_Flt_Agr, My.Resources.DRF_Flt_Asc, My.Resources.DRF_Flt_Atv, My.Resources.DRF_Flt_Atvh, My.Resources.DRF_Flt_Atvm, My.Resources.DRF_Flt_Atvr, My.Resources.DRF_Flt_Atvs, My.Resources.DRF_Flt_Bic, My.Resources.DRF_Flt_DSH, My.Resources.DRF_Flt_Mdti}

        ''/* articulos del ddt(con filtro)-posiciones que empiezan con ciertas con filtro */
        Dim listArt As List(Of DraftReader.ART) = db.QueryDB(Of DraftReader.ART)(
                                    String.Format(My.Resources.SQL_GetTp,
                                        _iddt))

        ' Stops the report with ApplicationException when no article position starts with a prefix
        ' in fltr. The click handler shows the message and closes the form.
        If Not listArt.Exists(Function(e) fltr.Any(Function(f) e.IESPNCE.StartsWith(f))) Then
            ' Raised before the subitem, DDT or rate lookups run, so a declaration with no
            ' matching positions makes no further queries.
            Throw New ApplicationException(My.Resources.Mg_Exp_A)
        End If

        ''#Subitems 
        Dim listSbt As List(Of DraftReader.SBT) = db.QueryDB(Of DraftReader.SBT)(
                                                            String.Format(My.Resources.SQL_GetSBT, _iddt))

        ''#DDT 
        Dim ddtRow As DraftReader.DDT = db.QueryDB(Of DraftReader.DDT)(
                                                String.Format(My.Resources.SQL_GetDDT,
                                                   _iddt)).FirstOrDefault()

        ''#Cotizaciones
        Dim cotImp As Decimal = 1
        ' Each rate stays 1 when the declaration leaves the matching currency blank. Those amounts
        ' are then only divided by cotImp.
        Dim cotFob As Decimal = 1
        ' Freight amounts use this rate, and insurance uses the next one. Each is applied as a
        ' ratio to cotImp.
        Dim cotFlete As Decimal = 1
        ' Stays 1 when CDDTDEVASS is empty, so insurance is then only divided by cotImp.
        Dim cotSeguro As Decimal = 1

        ' One service instance serves the reference rate lookup and up to three currency lookups.
        Dim Sevice As New CotizationService

        '* cotizacion declaracion
        cotImp = Sevice.ConsultarCotizacion(My.Resources.Exp_Cot_USD).CotizacionImpo

        ''#79
        '* cotizaciones de cada item
        If Not String.IsNullOrEmpty(ddtRow.CDDTDEVFOB) Then
            ' The FOB currency code comes from the DDT row. ddtRow is dereferenced here without a
            ' Nothing check, so the DDT row must exist.
            cotFob = Sevice.ConsultarCotizacion(ddtRow.CDDTDEVFOB).CotizacionImpo
        End If
        ''#80
        If Not String.IsNullOrEmpty(ddtRow.CDDTDEVFLE) Then
            cotFlete = Sevice.ConsultarCotizacion(ddtRow.CDDTDEVFLE).CotizacionImpo
        End If
        ''#81
        If Not String.IsNullOrEmpty(ddtRow.CDDTDEVASS) Then
            cotSeguro = Sevice.ConsultarCotizacion(ddtRow.CDDTDEVASS).CotizacionImpo
        End If

        ''/* trabajo el archivo */

        Dim buffer As New StringBuilder
        ' The title uses Exp_G_Titulo. The id line reuses Exp_S_Cols_No from the column report.
        buffer.AppendLine(String.Format(My.Resources.Exp_G_Titulo, DateTime.Today.ToShortDateString))
        buffer.AppendLine(String.Format(My.Resources.Exp_S_Cols_No, $"{_iddt}"))

        ''/* imprimo la cotizacion de la divisa del dia o seleccionada */
        buffer.AppendLine(System.Environment.NewLine)
        ' Prints today's date with the reference rate used for every conversion below.
        buffer.AppendLine(String.Format(My.Resources.Exp_G_Div, DateTime.Today.ToShortDateString, cotImp))


        ' A blank gap separates the rate line from the report rows.
        buffer.AppendLine(System.Environment.NewLine)

        ''/* creo el diccionario que utilizare despues */

        Dim dicReporte As New Dictionary(Of Integer, String)

        ''/* filtrado de item */
        For Each artRow In listArt.FindAll(Function(e) fltr.Any(Function(f) e.IESPNCE.StartsWith(f)))
            ''/* filtrado de subitem */ 
            Dim listSbtA As List(Of DraftReader.SBT) = listSbt.FindAll(Function(e) e.NART = artRow.NART)
            ' Only subitem rows produce a column. An article with no SBT rows is left out of this
            ' report, unlike GetItems, which falls back to the article's own values.
            For Each sbtRow As DraftReader.SBT In listSbtA

                ' Per-subitem values, declared inside the loop so each column starts from fresh
                ' variables.
                Dim itemg As String
                ' Nullable because FormaToNum results are assigned to it. It is printed in row 3
                ' through FormaToNum again.
                Dim fobEnDivisa As Decimal?
                Dim fobUnitario As Decimal?
                Dim FobPorUnidad As Decimal

                Dim VImportable As Decimal
                Dim DerEstadisticoMayorA0 As Decimal
                Dim DerEstadisticoIgualA0 As Decimal

                Dim AjusteIncluir As Decimal
                Dim AjusteIncluirUnitario As Decimal

                Dim AjusteDeducir As Decimal
                Dim AjusteDeducirUnitario As Decimal

                Dim Flete As Decimal
                Dim FleteUnitario As Decimal

                Dim Seguro As Decimal
                Dim SeguroUnitario As Decimal

                ' DRF_SbtSinSbt marks a subitem row that stands for the whole article. Calling
                ' Equals on the resource means a Nothing ISBT takes the Else branch rather than
                ' throwing.
                If My.Resources.DRF_SbtSinSbt.Equals(sbtRow.ISBT) Then

                    ' The marker itself becomes the column's subitem label in row 1.
                    itemg = My.Resources.DRF_SbtSinSbt
                    ''/* calculos para item sin subitem */
                    fobEnDivisa = FormaToNum(artRow.MARTFOB, 2) * (cotFob / cotImp)

                    ' Despite its name, this holds the article's declared quantity, and every unit
                    ' amount in this branch divides by it.
                    fobUnitario = FormaToNum(artRow.QARTUNTDCL, 2)

                    ' This divides by the declared quantity. A quantity of zero throws
                    ' DivideByZeroException, which the click handler turns into an error message
                    ' before closing the form.
                    FobPorUnidad = fobEnDivisa / fobUnitario

                    ' Converting by cotFob/cotImp moves the amount into the reference currency.
                    ' For example, 500 at cotFob 2 and cotImp 4 gives 250.
                    AjusteIncluir = FormaToNum(artRow.MARTAJUINC, 2) * (cotFob / cotImp)
                    ' Adjustment per declared unit, on the same basis as FobPorUnidad.
                    AjusteIncluirUnitario = AjusteIncluir / fobUnitario

                    AjusteDeducir = FormaToNum(artRow.MARTAJUDED, 2) * (cotFob / cotImp)
                    ' Deductions use the FOB rate ratio, like the inclusions above.
                    AjusteDeducirUnitario = AjusteDeducir / fobUnitario

                    ' Freight converts with its own rate, cotFlete, not cotFob.
                    Flete = FormaToNum(artRow.MARTFLE, 2) * (cotFlete / cotImp)
                    FleteUnitario = Flete / fobUnitario

                    ' Insurance converts with cotSeguro in the same way.
                    Seguro = FormaToNum(artRow.MARTASS, 2) * (cotSeguro / cotImp)
                    SeguroUnitario = Seguro / fobUnitario

                Else

                    ' The subitem id labels this column in row 1.
                    itemg = sbtRow.ISBT
                    ''/* calculo para item con subitem */

                    fobEnDivisa = FormaToNum(sbtRow.MSBTFOB, 2) * (cotFob / cotImp)
                    ' The subitem's declared quantity is the divisor for every per-unit value in
                    ' this branch.
                    fobUnitario = FormaToNum(sbtRow.QSBTUNTDCL, 2)

                    ' Subitem FOB per declared unit. For example, 400 converted at ratio 1 over a
                    ' quantity of 2 gives 200.
                    FobPorUnidad = fobEnDivisa / fobUnitario

                    ' For a subitem, AjusteIncluir is not an amount. It is the item's adjustment
                    ' per unit of item FOB after currency conversion, and the next two lines
                    ' multiply it by the subitem FOB per declared unit. Example: item adjustment
                    ' 100, item FOB 1000, rate ratio 1, subitem FOB 400, quantity 2. That gives
                    ' 100/1000 = 0.1, times 400/2 = 200, so 20 per unit. An item FOB of zero makes
                    ' this division throw.
                    AjusteIncluir = FormaToNum(artRow.MARTAJUINC, 2) * ((cotFob / cotImp) / FormaToNum(artRow.MARTFOB, 2))
                    ' AjusteIncluirUnitario briefly holds the subitem FOB, and the next line must
                    ' read it before overwriting it. Deductions, freight and insurance below use
                    ' the same pattern.
                    AjusteIncluirUnitario = FormaToNum(sbtRow.MSBTFOB, 2)
                    AjusteIncluirUnitario = AjusteIncluir * (AjusteIncluirUnitario / fobUnitario)
                    ' Same proportional split as the inclusions. The item deduction per unit of
                    ' item FOB is scaled by the subitem FOB per declared unit.
                    AjusteDeducir = FormaToNum(artRow.MARTAJUDED, 2) * ((cotFob / cotImp) / FormaToNum(artRow.MARTFOB, 2))
                    AjusteDeducirUnitario = FormaToNum(sbtRow.MSBTFOB, 2)
                    AjusteDeducirUnitario = AjusteDeducir * (AjusteDeducirUnitario / fobUnitario)

                    ' Freight is split the same way but converted with cotFlete. For example,
                    ' freight 50, item FOB 1000, ratio 1, subitem FOB 400 and quantity 2 give 0.05
                    ' × 200 = 10 per unit.
                    Flete = FormaToNum(artRow.MARTFLE, 2) * ((cotFlete / cotImp) / FormaToNum(artRow.MARTFOB, 2))
                    FleteUnitario = FormaToNum(sbtRow.MSBTFOB, 2)
                    FleteUnitario = Flete * (FleteUnitario / fobUnitario)

                    ' Insurance follows the same split, converted with cotSeguro.
                    Seguro = FormaToNum(artRow.MARTASS, 2) * ((cotSeguro / cotImp) / FormaToNum(artRow.MARTFOB, 2))
                    SeguroUnitario = FormaToNum(sbtRow.MSBTFOB, 2)
                    SeguroUnitario = Seguro * (SeguroUnitario / fobUnitario)

                End If

                ' The article's NARTEXT labels the column in row 0.
                Dim desc = artRow.NARTEXT

                ' The position code labels the column in row 2. It is the same field fltr matched
                ' against.
                Dim calzada = artRow.IESPNCE
                '/*  VEHICULOS  */

                VImportable = FobPorUnidad + AjusteIncluirUnitario - AjusteDeducirUnitario + FleteUnitario + SeguroUnitario
                ' Example: VImportable 1500 gives 525 here and 45 on the next line, so
                ' VAduaneraIMesp is 2070. With cotImp 1000, VAduanera is 2070000.
                DerEstadisticoMayorA0 = VImportable * (0.35)
                DerEstadisticoIgualA0 = VImportable * 0.03

                ' Per-unit customs value in the reference currency: the importable value plus both
                ' duties computed above.
                Dim VAduaneraIMesp As Decimal = VImportable + DerEstadisticoMayorA0 + DerEstadisticoIgualA0
                ' Only this value, after multiplying by cotImp, is compared with the thresholds.
                ' The per-unit amounts above stay relative to the rate in cotImp.
                Dim VAduanera As Decimal = VAduaneraIMesp * cotImp

                ' Continuing the example: 2070 * 1.3 = 2691. At 0.25, ImpInternosProporc is
                ' 672.75, and with a declared quantity of 2, ImpInternos is 1345.5.
                Dim IVA_17_6 As Decimal = VAduaneraIMesp * 1.3
                ' Stays 0 unless one of the two threshold conditions below holds.
                Dim porcentajeIVA As Decimal = 0
                ' VAduanera is compared with both thresholds using strict inequalities. Above
                ' billetAciaAComparar and below billetAciaLimite gives potencia1. Above
                ' billetAciaLimite gives potencia2. Anything else leaves 0, so a value exactly
                ' equal to either threshold gets 0. Example: 2070000 gives 0.25 and 3000000 gives
                ' 0.4.
                If VAduanera > billetAciaAComparar AndAlso VAduanera < billetAciaLimite Then
                    ' Lower band.
                    porcentajeIVA = potencia1
                End If
                If VAduanera > billetAciaLimite Then
                    ' Upper band. It applies only strictly above the limit.
                    porcentajeIVA = potencia2
                End If

                ' Per-unit internal tax: IVA_17_6 times the chosen rate. It is 0 whenever
                ' porcentajeIVA stayed 0.
                Dim ImpInternosProporc As Decimal = IVA_17_6 * porcentajeIVA

                ' fobUnitario holds the declared quantity (QARTUNTDCL or QSBTUNTDCL), not a price,
                ' so this scales the per-unit tax back to the whole line.
                Dim ImpInternos As Decimal = ImpInternosProporc * fobUnitario

                '' la clave es un detalle de items( nombre - cialss - posicion - vimportable  )
                If Not dicReporte.ContainsKey(0) Then
                    ' Rows are keyed 0 to 20. The first subitem creates each row with its label,
                    ' and every later subitem appends DRF_Sep and its value, so column k of each
                    ' row belongs to the k-th subitem processed.
                    dicReporte.Add(0, My.Resources.Exp_N_Item & desc)
                Else
                    ' For example, two subitems from articles labelled 1 and 2 leave row 0 as
                    ' Exp_N_Item, then 1, DRF_Sep, 2.
                    dicReporte(0) = dicReporte(0) & My.Resources.DRF_Sep & desc
                End If

                ''#82
                If Not dicReporte.ContainsKey(1) Then
                    ' + and & behave the same here, since both operands are strings.
                    dicReporte.Add(1, My.Resources.Exp_N_Sbt + itemg)
                Else
                    dicReporte(1) = dicReporte(1) & My.Resources.DRF_Sep & itemg
                End If

                If Not dicReporte.ContainsKey(2) Then
                    dicReporte.Add(2, My.Resources.Exp_N_Pos + calzada)
                Else
                    dicReporte(2) = dicReporte(2) & My.Resources.DRF_Sep & calzada
                End If

                ''#17
                If Not dicReporte.ContainsKey(3) Then
                    ' Amounts are printed through FormaToNum with 2, like every computed value
                    ' below except the percentage in row 16.
                    dicReporte.Add(3, My.Resources.Exp_Lbl_VoFob & FormaToNum(fobEnDivisa, 2))
                Else
                    dicReporte(3) = dicReporte(3) & My.Resources.DRF_Sep & FormaToNum(fobEnDivisa, 2)
                End If

                If Not dicReporte.ContainsKey(4) Then
                    ' Row 4 shows the declared quantity, the divisor used for each unit amount.
                    dicReporte.Add(4, My.Resources.Exp_Lbl_UC & FormaToNum(fobUnitario, 2))
                Else
                    dicReporte(4) = dicReporte(4) & My.Resources.DRF_Sep & FormaToNum(fobUnitario, 2)
                End If

                If Not dicReporte.ContainsKey(5) Then
                    ' FOB per declared unit in the reference currency.
                    dicReporte.Add(5, My.Resources.Exp_Lbl_FobUnit & FormaToNum(FobPorUnidad, 2))
                Else
                    dicReporte(5) = dicReporte(5) & My.Resources.DRF_Sep & FormaToNum(FobPorUnidad, 2)
                End If

                If Not dicReporte.ContainsKey(6) Then
                    ' Row 6 shows inclusions per unit, and row 7 shows deductions per unit.
                    dicReporte.Add(6, My.Resources.Exp_Lbl_ItemsAdd & FormaToNum(AjusteIncluirUnitario, 2))
                Else
                    dicReporte(6) = dicReporte(6) & My.Resources.DRF_Sep & FormaToNum(AjusteIncluirUnitario, 2)
                End If

                If Not dicReporte.ContainsKey(7) Then
                    dicReporte.Add(7, My.Resources.Exp_Lbl_ItemsDed & FormaToNum(AjusteDeducirUnitario, 2))
                Else
                    dicReporte(7) = dicReporte(7) & My.Resources.DRF_Sep & FormaToNum(AjusteDeducirUnitario, 2)
                End If

                If Not dicReporte.ContainsKey(8) Then
                    ' Row 8 holds freight per unit, and row 9 holds insurance per unit.
                    dicReporte.Add(8, My.Resources.Exp_Lbl_Flete & FormaToNum(FleteUnitario, 2))
                Else
                    dicReporte(8) = dicReporte(8) & My.Resources.DRF_Sep & FormaToNum(FleteUnitario, 2)
                End If

                If Not dicReporte.ContainsKey(9) Then
                    dicReporte.Add(9, My.Resources.Exp_Lbl_Seg & FormaToNum(SeguroUnitario, 2))
                Else
                    dicReporte(9) = dicReporte(9) & My.Resources.DRF_Sep & FormaToNum(SeguroUnitario, 2)
                End If

                If Not dicReporte.ContainsKey(10) Then
                    ' Row 10 shows the importable value, the sum of rows 5, 6, 8 and 9 minus row
                    ' 7.
                    dicReporte.Add(10, My.Resources.Exp_Lbl_Imp_V & FormaToNum(VImportable, 2))
                Else
                    dicReporte(10) = dicReporte(10) & My.Resources.DRF_Sep & FormaToNum(VImportable, 2)
                End If

                ''#83
                If Not dicReporte.ContainsKey(11) Then
                    ' Spacer row. Appending only the separator keeps it as wide as the other rows.
                    dicReporte.Add(11, EMPTY)
                Else
                    ' A separator with no value keeps this spacer row as wide as the data rows.
                    dicReporte(11) = dicReporte(11) & My.Resources.DRF_Sep
                End If

                If Not dicReporte.ContainsKey(12) Then
                    ' Rows 12 and 13 show the two duties derived from VImportable.
                    dicReporte.Add(12, My.Resources.Exp_Lbl_DerStat & FormaToNum(DerEstadisticoMayorA0, 2))
                Else
                    dicReporte(12) = dicReporte(12) & My.Resources.DRF_Sep & FormaToNum(DerEstadisticoMayorA0, 2)
                End If

                If Not dicReporte.ContainsKey(13) Then
                    dicReporte.Add(13, My.Resources.Exp_Lbl_Other_E & FormaToNum(DerEstadisticoIgualA0, 2))
                Else
                    dicReporte(13) = dicReporte(13) & My.Resources.DRF_Sep & FormaToNum(DerEstadisticoIgualA0, 2)
                End If

                If Not dicReporte.ContainsKey(14) Then
                    ' Row 14 shows VAduaneraIMesp, the per-unit value before conversion by cotImp.
                    dicReporte.Add(14, My.Resources.Exp_Lbl_DerServ & FormaToNum(VAduaneraIMesp, 2))
                Else
                    dicReporte(14) = dicReporte(14) & My.Resources.DRF_Sep & FormaToNum(VAduaneraIMesp, 2)
                End If

                If Not dicReporte.ContainsKey(15) Then
                    ' Row 15 shows the converted value that was compared with the thresholds.
                    dicReporte.Add(15, My.Resources.Exp_Lbl_VAdu8 & FormaToNum(VAduanera, 2))
                Else
                    dicReporte(15) = dicReporte(15) & My.Resources.DRF_Sep & FormaToNum(VAduanera, 2)
                End If

                If Not dicReporte.ContainsKey(16) Then
                    ' The percentage is shown as porcentajeIVA * 100, so 0.25 prints 25, followed
                    ' by PR_L_4.
                    dicReporte.Add(16, My.Resources.Exp_Lbl_PorcIVA & porcentajeIVA * 100 & My.Resources.PR_L_4)
                Else
                    ' The value is printed as porcentajeIVA * 100 without FormaToNum, in the same
                    ' form as the first column.
                    dicReporte(16) = dicReporte(16) & My.Resources.DRF_Sep & porcentajeIVA * 100 & My.Resources.PR_L_4
                End If

                If Not dicReporte.ContainsKey(17) Then
                    ' Second spacer row, kept aligned the same way as key 11.
                    dicReporte.Add(17, EMPTY)
                Else
                    ' Second spacer row, widened by one separator per column like row 11.
                    dicReporte(17) = dicReporte(17) & My.Resources.DRF_Sep
                End If

                '' IVA_17_6
                If Not dicReporte.ContainsKey(18) Then
                    ' Row 18 shows IVA_17_6, the base multiplied by the rate.
                    dicReporte.Add(18, My.Resources.Exp_Lbl_Iva176 & FormaToNum(IVA_17_6, 2))
                Else
                    dicReporte(18) = dicReporte(18) & My.Resources.DRF_Sep & FormaToNum(IVA_17_6, 2)
                End If

                If Not dicReporte.ContainsKey(19) Then
                    ' Row 19 shows the per-unit internal tax; row 20 shows it scaled by the
                    ' declared quantity.
                    dicReporte.Add(19, My.Resources.Exp_Lbl_Imp_I & FormaToNum(ImpInternosProporc, 2))
                Else
                    dicReporte(19) = dicReporte(19) & My.Resources.DRF_Sep & FormaToNum(ImpInternosProporc, 2)
                End If

                If Not dicReporte.ContainsKey(20) Then
                    dicReporte.Add(20, My.Resources.Exp_Lbl_Imp_Tot & FormaToNum(ImpInternos, 2))
                Else
                    dicReporte(20) = dicReporte(20) & My.Resources.DRF_Sep & FormaToNum(ImpInternos, 2)
                End If
            Next
        Next

        ' Rows are written in the Dictionary's enumeration order. When no subitem belongs to a
        ' filtered article, the Dictionary is empty and only the header lines and Exp_S_Ln_Info
        ' reach the file.
        For Each pItem In dicReporte
            buffer.AppendLine(pItem.Value)
        Next

        ' The closing line follows the last data row.
        buffer.AppendLine(My.Resources.Exp_S_Ln_Info)

        Dim cte = New ExportToCsv
        ' Saved only after every subitem has been processed. A division by zero anywhere above
        ' leaves no file.
        cte.SaveCSV(txtDir.Text, buffer.ToString())
    End Sub

End Class
