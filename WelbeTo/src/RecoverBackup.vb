' Restores chosen entries from a compressed backup. On load, the form fills the customs combo from
' the database, extracts the backup into cPath, lists the extracted entries in lvDec and deletes
' the extracted files again. The user moves entries between lvDec and the pending list lvDecAProc
' by double-clicking, editing the fields and pressing Insert; vLastEmbar and vLastAlterEmbar carry
' the two hidden columns between these steps. Restore extracts the archive a second time, because
' loading already deleted the files, then hands the pending rows to nlxml and reports one line per
' result.
Imports System.ComponentModel
Imports System.IO
Imports DraftReader

Public Class RecoverBackup
    Private cFile As String
    Private cPath As String
    Private vLastEmbar As String
    Private vLastAlterEmbar As String
    ''' <summary>
    ''' Holds one column sorter for each of the two list views, for the whole life of the form.
    ''' </summary>
    Private ReadOnly sortColumns As New List(Of ListViewColumnSorter)
    Private mDB As Database

    Public Sub New(ByVal pFile As String, ByVal pPath As String)
        InitializeComponent()
        Me.sortColumns.Add(New ListViewColumnSorter(Me.lvDec))
        Me.sortColumns.Add(New ListViewColumnSorter(Me.lvDecAProc))
        Me.cFile = pFile
        Me.cPath = pPath
        Me.mDB = New Database(AppGlobals.ConectionString, Logging.LogUtils.Logger(GetType(RecoverBackup)))
    End Sub

    ''' <summary>
    ''' Projects each BUR into an anonymous Value/Name pair for bindCombo, which binds to those
    ''' property names. The list is returned typed as Object.
    ''' </summary>
    Private Function fullBUrs(data As List(Of BUR)) As Object
        Dim objects As New List(Of Object)()
        objects.AddRange(data.Select(Function(x) New With {Key .Value = x.CBUR, Key .Name = String.Format(FN_FIELD, x.CBUR, x.LBUR)}))
        Return objects
    End Function

    ''' <summary>
    ''' The display and value members are set before DataSource so the combo binds straight to the
    ''' anonymous type's properties. Setting the index to -1 afterwards clears the first item that
    ''' the binding selects.
    ''' </summary>
    Private Sub bindCombo(control As ComboBox, data As List(Of Object))
        control.BeginUpdate()
        control.DisplayMember = "Name"
        control.ValueMember = "Value"
        control.Enabled = True
        control.DataSource = data
        control.SelectedIndex = -1
        control.EndUpdate()
    End Sub

    Private Sub RecoverBackup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.Activate()

            ' Only BURs returned for the current moment, in ISO form, become choices.
            Dim validBurs = mDB.QueryDB(Of BUR)(String.Format(SQL_SELECT_BUR_OPEN_AFTER_DATE, Now.ToIso))
            Me.bindCombo(cboAduana, Me.fullBUrs(validBurs))
            ' Descomprimimos el fichero
            If Not Me.unzipFile() Then
                Me.Close()
                Return
            End If

            ' Each returned object is read late-bound, so it must expose Name, Aduana, Direcc,
            ' CodPais, NumUM, TipDoc and Identif.
            Me.loadFicheros(WelbeTo_xmlTools.nlxml(Me.cPath))
            Me.removeFilesInPath()
        Catch ex As Exception
            ScreenUtils.ShowMessageError(ex.Message)
            Me.Close()
        End Try
    End Sub

    Private Function unzipFile() As Boolean
        ' cPath is joined directly to the file name, so it has to end with a directory separator.
        Main.GZip.ZipFile = Me.cPath + Me.cFile
        Main.GZip.ClearFiles()
        Main.GZip.UnOption = 0
        Main.GZip.UnWithoutPath = True
        Main.GZip.OverWrite = True
        ' Changes the process's current directory to the extraction folder.
        ChDir(Me.cPath)

        If Not Main.GZip.UnZip() Then
            Return False
        End If

        Return True
    End Function

    Private Sub removeFilesInPath()
        For i As Integer = 0 To Main.GZip.CountFiles() - 1
            ' Only the last segment after a backslash is kept, so a nested entry such as "a\b.xml"
            ' deletes cPath + "b.xml".
            Dim parts() As String = Main.GZip.get_Files(i).Split(New Char() {"\"c})

            File.Delete(Me.cPath + parts(parts.Length - 1))
        Next i
    End Sub

    Private Sub loadFicheros(files As List(Of Object))
        Me.lvDec.Items.Clear()
        ' Rows are sorted by customs office, then direction, then name. Column order is 0 Name, 1
        ' Aduana, 2 Direcc, 3 CodPais, 4 NumUM, 5 TipDoc, 6 Identif.
        For Each l As Object In files.OrderBy(Function(item) item.Aduana).ThenBy(Function(item) item.Direcc).ThenBy(Function(item) item.Name)
            Dim lvi As New ListViewItem(l.Name.ToString())
            lvi.SubItems.Add(l.Aduana)
            lvi.SubItems.Add(l.Direcc)
            lvi.SubItems.Add(l.CodPais)
            lvi.SubItems.Add(l.NumUM)
            lvi.SubItems.Add(l.TipDoc)
            lvi.SubItems.Add(l.Identif)
            Me.lvDec.Items.Add(lvi)
        Next
    End Sub

    Private Sub list_click(ByVal sender As Object, ByVal e As EventArgs) Handles lvDec.DoubleClick
        If Me.lvDec.SelectedItems.Count > 0 Then
            Dim li As ListViewItem = lvDec.SelectedItems(0)
            Me.txtIdentificador.Text = li.SubItems(0).Text
            Me.txtDesp.Text = li.SubItems(2).Text
            Me.vLastEmbar = li.SubItems(3).Text
            Me.vLastAlterEmbar = li.SubItems(4).Text
            ' FindString matches the first combo entry whose display text starts with this text.
            ' With no match it returns -1, which leaves the combo empty.
            Me.cboAduana.SelectedIndex = Me.cboAduana.FindString(li.SubItems(1).Text)
            Me.txtIdent.Text = li.SubItems(6).Text

            ' Eliminamos el item de la lista superior. No nos vale para nada
            Me.lvDec.Items.Remove(li)
        End If
    End Sub

    Private Sub btnInsertar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnInsertar.Click
        Try
            If Not String.IsNullOrEmpty(Me.txtIdentificador.Text) AndAlso
               Me.txtDesp.ValidateTextbox(Me.TextboxValidator1) AndAlso
               Me.cboAduana.ValidateCombobox(Me.RequiredValidator1, True) Then
                ' Builds a pending row in the layout 0 identifier, 1 BUR code, 2 Desp, 3 and 4 the
                ' hidden values, 5 Ident. The two double-click handlers read rows by this layout.
                Dim lvi As New ListViewItem(Me.txtIdentificador.Text)
                lvi.SubItems.Add(Me.cboAduana.SelectedValue.ToString())
                lvi.SubItems.Add(Me.txtDesp.Text)
                lvi.SubItems.Add(Me.vLastEmbar)
                lvi.SubItems.Add(Me.vLastAlterEmbar)
                lvi.SubItems.Add(Me.txtIdent.Text.FiltraCharsSuf(False))
                Me.lvDecAProc.Items.Add(lvi)

                ' Si se ha insertado algo podemos activar el botón de duplicar.
                Me.btnRestore.Enabled = True
                ' The inputs are cleared so the same values cannot be inserted twice by accident.
                Me.txtDesp.Text = vbNullString
                Me.cboAduana.SelectedIndex = -1
                Me.txtIdent.Text = vbNullString
                Me.txtIdentificador.Text = vbNullString
                Me.vLastEmbar = Nothing
                Me.vLastAlterEmbar = Nothing
            End If
        Catch ex As Exception
            ScreenUtils.ShowMessageError(ex.Message)
        End Try
    End Sub

    Private Sub list_dblClick(ByVal sender As Object, ByVal e As EventArgs) Handles lvDecAProc.DoubleClick
        If Me.lvDecAProc.SelectedItems.Count > 0 Then
            Dim li As ListViewItem = lvDecAProc.SelectedItems(0)
            Me.txtIdentificador.Text = li.SubItems(0).Text
            Me.txtDesp.Text = li.SubItems(2).Text
            Me.vLastEmbar = li.SubItems(3).Text
            Me.vLastAlterEmbar = li.SubItems(4).Text
            Me.cboAduana.SelectedIndex = Me.cboAduana.FindString(li.SubItems(1).Text)
            ' Ident is read from column 5 here but from column 6 in lvDec, because the two lists
            ' use different layouts.
            Me.txtIdent.Text = li.SubItems(5).Text

            ' Eliminamos el item de la lista inferior
            Me.lvDecAProc.Items.Remove(li)
        End If
    End Sub

    ''' <summary>
    ''' The checks run in order: at least one pending row, the user's confirmation, then the
    ''' licence. Only after all three does the archive get extracted.
    ''' </summary>
    Private Sub btnDuplicar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRestore.Click
        Try
            If Me.lvDecAProc.Items.Count = 0 Then
                ScreenUtils.ShowMessageError(InteliLang.MsgErrorDupSinFich)
                Return
            End If

            If ScreenUtils.ShowMessageQuestion(InteliLang.MsgWarningDuplicaNotRec) = MsgBoxResult.No Then
                Return
            End If

            If Not Licencia.LicenciaActiva(Licencia.TipoLicencia.WithoutLic) Then
                Return
            End If

            Me.Cursor = Cursors.WaitCursor
            ' Descomprimimos el fichero
            If Not Me.unzipFile() Then
                Me.Close()
                Return
            End If

            ' Each dictionary entry becomes one line of the final message, built from key and
            ' value.
            Dim result As Dictionary(Of String, String) = WelbeTo_xmlTools.nlxml(Me.cPath, Me.lvDecAProc.Items.Cast(Of ListViewItem)().ToList())
            Me.removeFilesInPath()

            Dim sRes As String = Nothing
            For Each kvalue As KeyValuePair(Of String, String) In result
                sRes += String.Format(FN_NEW_DOC_FOR_FILE, kvalue.Key, kvalue.Value, vbNewLine)
            Next
            Me.lvDec.Items.Clear()
            Me.lvDecAProc.Items.Clear()
            Me.btnRestore.Enabled = False
            Me.Cursor = Cursors.Default
            ScreenUtils.ShowMessageInfo(InteliLang.MsgDupOkDoc & sRes)

        Catch iEx As WelbeToException
            ' The cursor is reset in both handlers because the wait cursor set earlier would
            ' otherwise stay after an error.
            Me.Cursor = Cursors.Default
            Me.Activate()
            ScreenUtils.ShowMessageInfo(iEx.Message)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Me.Activate()
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub
End Class
