' A modal dialog that asks for one text value. The overloaded ShowDialog stores the caption, field
' name, regex, error text, required flag, data type and starting value before showing the form.
' The Load handler then passes them to TextboxValidator1 and the text box. The accept button
' copies the text into Result only after validation passes.
Imports FontAwesome.Sharp

Public Class InputBoxForm

    Private Property Title As String

    Private Property Field As String

    Private Property Regex As String

    Private Property RegexErr As String

    Private Property Required As Boolean

    Private Property Tipo As DataTypeConstants

    Public Property Result As String

    ''' <summary>
    ''' Pressing the mouse on the title panel releases mouse capture and passes the form handle to
    ''' MoveForm.
    ''' </summary>
    Private Sub Mymethod(sender As Object, e As MouseEventArgs) Handles PanelTitle.MouseDown
        ReleaseCapture()
        MoveForm(Me.Handle)
    End Sub

    Public Overloads Function ShowDialog(pTitle As String, pField As String, pRegex As String, pRegexErr As String, pRequired As Boolean, pType As DataTypeConstants, Optional value As String = Nothing)

        Me.Title = pTitle
        Me.Field = pField
        Me.RegexErr = pRegexErr
        Me.Regex = pRegex
        Me.Required = pRequired
        Me.Tipo = pType
        ' Result also holds the starting text that Load puts into txtInput, so a cancelled dialog
        ' leaves it unchanged.
        Me.Result = value

        Return MyBase.ShowDialog(Owner)

    End Function

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        Try

            ' If validation fails, nothing is assigned and the dialog stays open.
            If (txtInput.ValidateTextbox(Me.TextboxValidator1)) Then
                Result = txtInput.Text
                Me.DialogResult = DialogResult.OK
                Me.Close()
            End If

        Catch ex As Exception
            ScreenUtils.ShowMessageError(ex.Message)
        End Try
    End Sub

    Private Sub FormInputBox_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            Me.lblFormTitle.Text = Me.Title
            Me.TextboxValidator1.SetDisplayName(Me.txtInput, Me.Field)
            Me.TextboxValidator1.SetRegExErrorMessage(Me.txtInput, Me.RegexErr)
            Me.TextboxValidator1.SetRegularExpression(Me.txtInput, Me.Regex)
            Me.TextboxValidator1.SetRequired(Me.txtInput, Me.Required)
            Me.TextboxValidator1.SetDataType(Me.txtInput, Me.Tipo)
            Me.txtInput.Text = Me.Result
            Me.TopMost = True
            Activate()
        Catch ex As Exception
            ScreenUtils.ShowMessageError(ex.Message)
            Close()
        End Try
    End Sub

End Class
