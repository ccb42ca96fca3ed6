Imports System.ComponentModel

''' <summary>
''' Shared part of the validator extenders (TextboxValidator, RequiredValidator, CustomValidator):
''' the controls each one is associated with, how an error is shown (error icon, back colour,
''' tooltip) and the count and list of the controls that are invalid now.
''' </summary>
Public MustInherit Class ValidatorBase
    Inherits Component

    Protected AssociatedStateCollection As New Hashtable()

    ' Each validator shows its messages on an error provider of its own unless it is given one.
    Private mobjErrorProvider As New ErrorProvider()
    Private mintBlinkRate As Integer = 250
    Private menmBlinkStyle As ErrorBlinkStyle = ErrorBlinkStyle.BlinkIfDifferentError
    Private ReadOnly mobjOriginalBackColors As New Hashtable()
    Private ReadOnly mobjOriginalTooltips As New Hashtable()

    Public Property Enabled As Boolean = True

    <Browsable(False)>
    Public Property IsFormBeingValidated As Boolean

    Public Property InvalidBackColor As Color = Color.Empty

    Public Property TooltipProvider As ToolTip

    <Browsable(False)>
    Public Property CustomValidationHolder As ICustomValidationHolder

    Public Property ErrorProvider As ErrorProvider
        Get
            Return mobjErrorProvider
        End Get
        Set(value As ErrorProvider)
            mobjErrorProvider = value
            ApplyBlink()
        End Set
    End Property

    Public Property BlinkRate As Integer
        Get
            Return mintBlinkRate
        End Get
        Set(value As Integer)
            mintBlinkRate = value
            ApplyBlink()
        End Set
    End Property

    Public Property BlinkStyle As ErrorBlinkStyle
        Get
            Return menmBlinkStyle
        End Get
        Set(value As ErrorBlinkStyle)
            menmBlinkStyle = value
            ApplyBlink()
        End Set
    End Property

    Private Sub ApplyBlink()
        If mobjErrorProvider IsNot Nothing Then
            mobjErrorProvider.BlinkRate = mintBlinkRate
            mobjErrorProvider.BlinkStyle = menmBlinkStyle
        End If
    End Sub

    ''' <summary>
    ''' The message for the control as it stands now; an empty string means valid.
    ''' </summary>
    Public MustOverride Function GetErrorMessage(ByVal ctrl As Control) As String

    ''' <summary>
    ''' Asks the form's holder to check the control; no holder means no error.
    ''' </summary>
    Protected Function CustomValidate(ByVal ctrl As Control) As String
        If CustomValidationHolder Is Nothing Then Return String.Empty
        Return If(CustomValidationHolder.CustomValidate(ctrl), String.Empty)
    End Function

    ''' <summary>
    ''' Shows the control's current message, or clears what an earlier one left.
    ''' </summary>
    Public Overridable Sub ProcessError(ByVal ctrl As Control)
        Dim message As String = GetErrorMessage(ctrl)

        If message.Length > 0 Then
            If Not InvalidBackColor.Equals(Color.Empty) Then
                If Not ctrl.BackColor.Equals(InvalidBackColor) Then mobjOriginalBackColors(ctrl) = ctrl.BackColor
                ctrl.BackColor = InvalidBackColor
            End If
            If TooltipProvider IsNot Nothing Then
                If Not mobjOriginalTooltips.Contains(ctrl) Then mobjOriginalTooltips(ctrl) = TooltipProvider.GetToolTip(ctrl)
                TooltipProvider.SetToolTip(ctrl, message)
            End If
        Else
            If mobjOriginalBackColors.Contains(ctrl) AndAlso ctrl.BackColor.Equals(InvalidBackColor) Then
                ctrl.BackColor = CType(mobjOriginalBackColors(ctrl), Color)
            End If
            If TooltipProvider IsNot Nothing AndAlso mobjOriginalTooltips.Contains(ctrl) Then
                TooltipProvider.SetToolTip(ctrl, CStr(mobjOriginalTooltips(ctrl)))
                mobjOriginalTooltips.Remove(ctrl)
            End If
        End If

        ' Mono's ErrorProvider puts its icon window in the control's parent, which a TabControl refuses:
        ' a tab page gets no icon.
        If ErrorProvider IsNot Nothing AndAlso Not TypeOf ctrl.Parent Is TabControl Then ErrorProvider.SetError(ctrl, message)
    End Sub

    ''' <summary>
    ''' Checks the control now and shows the result; True when it is valid.
    ''' </summary>
    Public Function ValidateControl(ByVal ctrl As Control) As Boolean
        ProcessError(ctrl)
        Return GetErrorMessage(ctrl).Length = 0
    End Function

    ''' <summary>
    ''' The associated controls that are invalid now; none while the validator is disabled.
    ''' </summary>
    Protected Function GetInvalidControls() As List(Of Control)
        Dim result As New List(Of Control)
        If Not Enabled Then Return result
        For Each ctrl As Control In AssociatedStateCollection.Keys
            If GetErrorMessage(ctrl).Length > 0 Then result.Add(ctrl)
        Next
        Return result.OrderBy(Function(c) c.TabIndex).ToList()
    End Function

    <Browsable(False)>
    Public ReadOnly Property InvalidCount() As Integer
        Get
            Return GetInvalidControls().Count
        End Get
    End Property

    <Browsable(False)>
    Default Public ReadOnly Property Item(ByVal index As Integer) As Control
        Get
            Return GetInvalidControls()(index)
        End Get
    End Property

    ''' <summary>
    ''' The name a message gives the control: its DisplayName, else its Name.
    ''' </summary>
    Protected Shared Function FieldName(ByVal ctrl As Control, ByVal displayName As String) As String
        Return If(String.IsNullOrEmpty(displayName), ctrl.Name, displayName)
    End Function

    ''' <summary>
    ''' Hooks the control's Validating once, so leaving it shows its message.
    ''' </summary>
    Protected Sub HookValidating(ByVal ctrl As Control)
        AddHandler ctrl.Validating, Sub(sender As Object, e As CancelEventArgs)
                                        If Enabled AndAlso Not IsFormBeingValidated Then ProcessError(CType(sender, Control))
                                    End Sub
    End Sub

End Class
