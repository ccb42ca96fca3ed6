' Windows form that looks up guarantees for one customs office and declarant, filtered by an
' importer identifier typed by the user. The constructor stores the identifiers and opens the
' database. Load fills the header labels and loads the PTR lookup list. Consultar validates the
' importer box, calls GARService and hands a non-empty result to CargoGarConsultarTodas, which
' relies on that lookup list being loaded.
Imports DraftReader

Public Class GARConsulta

    Private Property cuit As String

    Private Property cuitImporter As String

    Private Property descImporter As String

    Private Property aduana As String

    Private Property lstPTR As List(Of PTR)

    Private ReadOnly ListViewColumnSorter As ListViewColumnSorter

    Private _db As DraftReader.Database

    Public Sub New(pCuit As String, pAduana As String, pCuitImporter As String, pDescImporter As String)

        InitializeComponent()

        ' The sorter is bound to lvGAR only after InitializeComponent has created it.
        ListViewColumnSorter = New ListViewColumnSorter(lvGAR)

        cuit = pCuit
        aduana = pAduana
        cuitImporter = pCuitImporter
        descImporter = pDescImporter

        _db = New DraftReader.Database(AppGlobals.ConectionString, Logging.LogUtils.Logger(GetType(GARConsulta)))

    End Sub

    Private Sub GARConsulta_Load(sender As Object, e As EventArgs) Handles Me.Load

        Try

            Activate()

            lblCuitDesp.Visible = True
            lblCuitDesp.Text = cuit

            lblCodAdu.Visible = True
            lblCodAdu.Text = aduana

            ' The importer description is shown only when an importer identifier was passed in.
            If Not String.IsNullOrEmpty(cuitImporter) Then

                txtImpoCuit.Text = cuitImporter

                txtImpoDesc.Visible = True
                txtImpoDesc.Text = descImporter

            End If

            ' Motive codes are translated through this list when rows are built; if loading fails,
            ' the form closes.
            lstPTR = _db.QueryDB(Of PTR)(My.Resources.SQLQueryPTR)

        Catch ex As Exception
            ScreenUtils.ShowMessageError(ex.Message)
            Close()
        End Try

    End Sub

    ''' <summary>
    ''' The caller must pass a non-empty list, because the header description is read from element
    ''' 0.
    ''' </summary>
    Private Sub CargoGarConsultarTodas(entityGARConsulta As List(Of jsonGarantiasConsultarTodas))

        txtImpoDesc.Visible = True
        txtImpoDesc.Text = entityGARConsulta(0).DescImport

        ' Rows are ordered newest first by the creation date parsed with CDate; a date it cannot
        ' parse throws.
        For Each val As jsonGarantiasConsultarTodas In entityGARConsulta.OrderByDescending(Function(x) CDate(x.FechaCreacionGar))

            Dim i = New ListViewItem(val.IdGarantia)
            i.SubItems.Add(val.Poliza)
            i.SubItems.Add(val.FechaCreacionGar)
            i.SubItems.Add(val.ImporteGar.FormatStringSRVToNumber(2))
            i.SubItems.Add(val.TotalDisp.FormatStringSRVToNumber(2))
            ' Find returns Nothing when no code matches, and ?. then leaves this column blank.
            i.SubItems.Add(lstPTR.Find(Function(p) p.CPTRNAT = val.Motivo)?.LPTRNAT)
            i.SubItems.Add(val.Estado)

            lvGAR.Items.Add(i)

        Next

    End Sub


    Private Sub txtImpoCuit_Validated(sender As Object, e As EventArgs) Handles txtImpoCuit.Validated
        ' Editing the identifier hides the old description until the next query fills it again.
        txtImpoDesc.Visible = False
        txtImpoDesc.Text = Nothing
    End Sub

    Private Sub btnConsultar_Click(sender As Object, e As EventArgs) Handles btnConsultar.Click

        Try
            If txtImpoCuit.ValidateTextbox(TextboxValidator1) Then

                ' Old rows are cleared even when the new query then returns nothing.
                lvGAR.Items.Clear()

                Me.Cursor = Cursors.WaitCursor

                Dim serv As New GARService()

                Dim lstGestionConsulta = serv.ConsultarGarantias(aduana, cuit, txtImpoCuit.Text)

                Me.Cursor = Cursors.Default

                If lstGestionConsulta.Count = 0 Then
                    ScreenUtils.ShowMessageInfo(My.Resources.MensajeDisplayGarConsultarSinInfo)
                    Exit Sub
                End If

                CargoGarConsultarTodas(lstGestionConsulta)

            End If

        Catch errI As WelbeToException
            ' The cursor is reset here because the exception skips the reset after the service
            ' call.
            Me.Cursor = Cursors.Default
            Activate()
            ScreenUtils.ShowMessageInfo(errI.Message)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Activate()
            ScreenUtils.ShowCriticalError(ex)
        End Try


    End Sub


End Class
