' A borderless dialog that lists profile names and returns the chosen one in the public field
' perfil, which the caller reads after the form closes. On load the list view is filled from
' GetAllProfiles. Accepting, double-clicking or creating a new, unused name sets perfil and closes
' the form. The exit button closes it without setting perfil. Dragging the title panel moves the
' window.
Imports System
Imports KIT.Common
Imports System.Drawing
Imports KIT.[Global]
Imports System.Windows.Forms
Imports KitWindowManager.Models
Imports KitWindowManager.Extensions
Imports Microsoft.Win32
Imports System.Drawing.Imaging


Public Class SelectProfile
#Region " Declaraciones "

    'Declaraciones publicas
    Public perfil As String

    'Declaraciones privadas
    Private ReadOnly lvwColumnSorter As ListViewColumnSorter

#End Region

#Region " Constructor "

    ''' <summary>
    ''' Contructor de la clase
    ''' </summary>
    Public Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' The sorter is given the list view it orders; being ReadOnly, it can be assigned only in
        ' this constructor.
        lvwColumnSorter = New ListViewColumnSorter(lvPerfiles)
    End Sub

#End Region

#Region " Init "

    ''' <summary>
    ''' Mover el form
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub SelectProfile_MouseDown(sender As Object, e As MouseEventArgs) Handles PanelTitle.MouseDown
        ' Capture is released before MoveForm gets this form's handle, so a drag begun on the
        ' title panel moves the whole form.
        KitOperations.ValidationManager.ReleaseCapture()
        KitOperations.ValidationManager.MoveForm(Me.Handle)
    End Sub

    ''' <summary>
    ''' Carga el formulario
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub SelectProfile_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            btnNewProfile.Visible = True

            Me.Activate()

            Me.LoadProfiles()

        Catch ex As Exception

            ' Any failure while loading is reported here instead of propagating, and the form
            ' stays open.
            ScreenUtils.ShowCriticalError(ex)
        End Try
    End Sub

    Private Sub LoadProfiles()
        FillProfilesList()
    End Sub

    Private Sub FillProfilesList()
        ' A Nothing result leaves the list empty. Otherwise each profile adds one item whose text
        ' is its ProfileName, and that text is what perfil later receives.
        Dim lista As KitWindowManager.Models.Profiles = KitOperations.ValidationManager.GetAllProfiles()

        ' If profiles list is not empty
        If lista IsNot Nothing Then

            For Each profile As KitWindowManager.Models.Profile In lista.ListOfProfiles

                Dim itemProfile As ListViewItem

                itemProfile = New ListViewItem(profile.ProfileName)

                lvPerfiles.Items.Add(itemProfile)
            Next
        End If
    End Sub

    Private Sub LoadListView()
        ' Carga las cuentas existentes en el registro
        Dim Reg As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(My.Resources.RegSolvelix & Global.WelbeTo.My.Resources.strings.LoadPerfil, False)
        Dim itemProfile As ListViewItem
        If Reg IsNot Nothing Then
            For Each account As String In Reg.GetSubKeyNames()
                itemProfile = New ListViewItem(account.ToString())
                lvPerfiles.Items.Add(itemProfile)
            Next
            Reg.Close()
        End If

    End Sub

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        ' With no selection the click does nothing and the form stays open; only the first
        ' selected item is used.
        If (lvPerfiles.SelectedItems.Count > 0) Then
            perfil = lvPerfiles.SelectedItems(0).Text
            Me.Close()
        End If
    End Sub

    Private Sub LoadAccounts(sender As Object, e As EventArgs) Handles lvPerfiles.DoubleClick
        If (lvPerfiles.SelectedItems.Count > 0) Then
            perfil = lvPerfiles.SelectedItems(0).Text
            Me.Close()
        End If
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub SaveNewProfile(sender As Object, e As EventArgs) Handles btnNewProfile.Click
        Dim frm As New InputBoxForm()
        Do
            frm.ShowDialog(My.Resources.strings.ProfileNew, My.Resources.strings.ProfileNameNew, My.Resources.strings.InputedProfileName, My.Resources.strings.ProfileNameQ, True, DataTypeConstants.String, frm.Result)
            ' The snapshot is rebuilt on each pass, so the duplicate check always sees the current
            ' items.
            Dim Results As List(Of ListViewItem) = lvPerfiles.Items.Cast(Of ListViewItem).ToList()

            ' A name is accepted only when confirmed with OK and no list item has exactly that text.
            If frm.DialogResult = Windows.Forms.DialogResult.OK AndAlso Not Results.Exists(Function(e1) e1.Text = frm.Result) Then
                perfil = frm.Result
                KitOperations.ValidationManager.AddProfileName(perfil)
                Exit Do
            End If

            ' A confirmed duplicate shows an error with the typed name and the prompt reopens; for
            ' example, typing an existing name loops back. Cancelling leaves the loop with perfil
            ' unchanged.
            If frm.DialogResult = Windows.Forms.DialogResult.OK Then
                ScreenUtils.ShowMessageError(String.Format(My.Resources.strings.ProfileExistError, frm.Result))
            Else
                Exit Do
            End If
        Loop


        ' The selector closes after both outcomes, so cancelling the new-name prompt also closes
        ' it.
        Me.Close()
    End Sub
#End Region

End Class
