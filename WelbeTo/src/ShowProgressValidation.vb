' Shows the progress of validating one declaration and lists its validated and invalid documents
' while the validation runs. A timer tick checks whether the validation window still exists. If it
' does, the tick starts a background worker; if not, it cancels the worker and closes the dialog.
' The worker reads the item number currently being processed for the handle and, each time it
' passes the next threshold, reloads both list views on the UI thread. ShowDialog must be used so
' the handle and declaration are set before Load and the first tick read them.
#Region "Imports"

Imports System.ComponentModel
Imports Microsoft.AspNet.SignalR.Client.Transports

#End Region

Public Class ShowProgressValidation
    Inherits CustomDialog

#Region "Constructor"

    Public Sub New()
        InitializeComponent()

        ' Agregar a la lista para que ordene las columnas
        Me.lvSorter.Add(New ListViewColumnSorter(Me.lvDocumentos))
        Me.lvSorter.Add(New ListViewColumnSorter(Me.lvErrors))
    End Sub

#End Region

#Region "Members"

    Private ReadOnly lvSorter As New List(Of ListViewColumnSorter)

#End Region

#Region "Properties"
    ''' <summary>
    ''' Handle de la declaracion que esta siendo validada
    ''' </summary>
    Private Property ValidationHandle() As IntPtr
    Private Property declaracion() As String
    ''' <summary>
    ''' Refresh threshold, starting at 10 and raised by 10 on each refresh. For example, with
    ''' reported item "25": 10&lt;=25 refreshes and sets 20, the next poll refreshes again and sets
    ''' 30, then further polls of "25" do nothing.
    ''' </summary>
    Private Property item() As Integer = 10

#End Region

#Region "Public Methods"

    ''' <summary>
    ''' Muestra el progreso de la validacion de la declaracion
    ''' </summary>
    ''' <param name="iddt"></param>
    ''' <param name="winhndl"></param>
    Public Shadows Function ShowDialog(iddt As String, winhndl As IntPtr)

        Me.ValidationHandle = winhndl
        Me.declaracion = iddt
        ' The handle and declaration are stored before showing, because the Load handler and the
        ' worker both depend on them.
        Return MyBase.ShowDialog(Me.Owner)

    End Function

#End Region

#Region "Private Methods"

    Private Sub ExitProgress(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub hideWindow(sender As Object, e As EventArgs) Handles btnMinimize.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub MoveForm(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PanelTitle.MouseDown
        ' Dragging the title panel moves the form through the WinApi helpers, with mouse capture
        ' released first.
        WinApi.ReleaseCapture()
        WinApi.MoveForm(Me.Handle)
    End Sub

    '''<summary>
    ''' Carga la lista de documentos validados
    '''</summary>
    Private Sub LoadListViewResult()

        If Me.InvokeRequired Then
            ' This runs from the worker's DoWork, so Invoke moves the reload onto the UI thread
            ' and blocks the worker until it finishes.
            Me.Invoke(Sub() LoadListViewResult())
            Exit Sub
        End If

        Dim DocumentosAValidar As List(Of Result) = BridgeValidate.GetResultsCPP()

        ' An empty result set keeps the rows already shown instead of clearing them.
        If DocumentosAValidar.Count > 0 Then

            lvDocumentos.Items.Clear()

            Dim dt As ListViewItem
            For Each res As Result In DocumentosAValidar

                dt = New ListViewItem(res.Causante)
                ' Item is zero-padded to four characters, e.g. "7" becomes "0007"; the invalid
                ' list shows it unpadded.
                dt.SubItems.Add(res.Item.PadLeft(4, "0"c))
                dt.SubItems.Add(res.Numero)
                dt.SubItems.Add(res.Descripcion)
                lvDocumentos.Items.Add(dt)
            Next

            ' Restores a minimized dialog, or otherwise pulls it to the front by toggling TopMost,
            ' so new results are noticed.
            If Me.WindowState = FormWindowState.Minimized Then
                Me.WindowState = FormWindowState.Normal
            Else
                Me.TopMost = True
                Me.Focus()
                Me.BringToFront()
                Me.TopMost = False
            End If
        End If

    End Sub

    Private Sub LoadListViewInvalid()

        If Me.InvokeRequired Then
            Me.Invoke(Sub() LoadListViewInvalid())
            Exit Sub
        End If

        Dim DocumentosInvalidos As List(Of Result) = BridgeValidate.GetInvalidResults(False)

        If DocumentosInvalidos.Count > 0 Then

            lvErrors.Items.Clear()

            Dim dtInvalid As ListViewItem
            For Each res As Result In DocumentosInvalidos

                dtInvalid = New ListViewItem(res.Causante)
                dtInvalid.SubItems.Add(res.Item)
                dtInvalid.SubItems.Add(res.Numero)
                dtInvalid.SubItems.Add(res.Descripcion)
                lvErrors.Items.Add(dtInvalid)
            Next

            If Me.WindowState = FormWindowState.Minimized Then
                Me.WindowState = FormWindowState.Normal
            Else
                Me.TopMost = True
                Me.Focus()
                Me.BringToFront()
                Me.TopMost = False
            End If
        End If
    End Sub

    Private Sub UpdateListViews_Tick(sender As Object, e As EventArgs) Handles UpdateListViews.Tick

        Try

            If KitOperations.ValidationManager.CheckIfTotalValidationWindowExist Then

                ' RunWorkerAsync cannot start while the worker is running, so ticks during a busy
                ' run are skipped.
                If Not Me.BackgroundWorkerUpdate.IsBusy Then
                    Me.BackgroundWorkerUpdate.RunWorkerAsync()
                End If
            Else
                ' Cerrar            
                If Me.BackgroundWorkerUpdate.IsBusy Then
                    Me.BackgroundWorkerUpdate.CancelAsync()
                End If

                Me.Close()

            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub GetProcessItem(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorkerUpdate.DoWork

        Try
            Dim process As String = KitOperations.ValidationManager.GetItemNumberProcessInTotalValidation(ValidationHandle)

            If Not String.IsNullOrEmpty(process) Then

                ' A non-numeric value makes CInt throw; the empty Catch absorbs it and that poll
                ' does nothing.
                If Me.item <= CInt(process) Then
                    Me.item += 10
                    Me.LoadListViewInvalid()
                    Me.LoadListViewResult()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ShowProgressValidation_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The label's designer text is used as a format string, with its placeholder filled by the
        ' declaration id.
        Me.lblFormTitle.Text = String.Format(Me.lblFormTitle.Text, Me.declaracion)

    End Sub

#End Region

End Class
