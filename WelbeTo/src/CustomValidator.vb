' Adds a per-control CustomValidationEnabled setting and shows each control's custom validation
' result through its back colour, its tooltip and an ErrorProvider. AssociateWithControl gives a
' control a CVInstanceInfo entry in AssociatedStateCollection and hooks the control's Validating
' and MouseUp events. Both handlers call ProcessError, which takes the message from
' GetErrorMessage. When the message is empty again, ProcessError restores the colour and tooltip
' saved in the entry. Dispose unhooks every control in the collection.
Imports System.ComponentModel

<ProvideProperty("CustomValidationEnabled", GetType(Control)), ProvideProperty("DisplayName", GetType(Control))> _
Public Class CustomValidator
    Inherits ValidatorBase
    Implements IExtenderProvider

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Runs the parameterless constructor first so that the components container exists, then adds
    ''' itself to the given container, which disposes it along with its other components.
    ''' </summary>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support 
        Container.Add(Me)

    End Sub

    Public Sub New()
        MyBase.New()


        Initialize()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            ' Detaches the Validating and MouseUp handlers from every control that was associated.
            For Each ctrl As Control In AssociatedStateCollection.Keys
                RemoveHandler ctrl.Validating, AddressOf Me.Control_Validating
                RemoveHandler ctrl.MouseUp, AddressOf Me.Control_MouseUp
            Next

            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If

        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> Private Sub Initialize()

        components = New System.ComponentModel.Container

    End Sub

    ''' <summary>
    ''' Listed types get False, so they do not receive the two properties. Any other object, whether
    ''' it is a control or not, gets True.
    ''' </summary>
    Public Function CanExtend(ByVal extendee As Object) As Boolean Implements System.ComponentModel.IExtenderProvider.CanExtend
        If TypeOf extendee Is TextBox Or TypeOf extendee Is ListControl Or TypeOf extendee Is CheckBox _
         Or TypeOf extendee Is Button Or TypeOf extendee Is Panel Or TypeOf extendee Is PictureBox Or TypeOf extendee Is LinkLabel Or _
        TypeOf extendee Is MainMenu Or TypeOf extendee Is TabControl Or TypeOf extendee Is Timer Or TypeOf extendee Is Splitter Or _
        TypeOf extendee Is ContextMenu Or TypeOf extendee Is StatusBar Then
            Return False
        Else
            Return True
        End If

    End Function

    Public Overrides Function GetErrorMessage(ByVal ctrl As Control) As String
        ' Expects ctrl to have an entry already. An empty result means valid: with no
        ' CustomValidationHolder, or with validation switched off for the control, ProcessError
        ' clears the error display.
        Dim info As CVInstanceInfo = CType(AssociatedStateCollection(ctrl), CVInstanceInfo)

        If Not CustomValidationHolder Is Nothing AndAlso info.CustomValidationEnabled Then
            Return CustomValidate(ctrl)
        Else
            Return String.Empty
        End If
    End Function

    Private Function AssociateWithControl(ByVal ctrl As Control) As CVInstanceInfo
        Dim info As CVInstanceInfo
        If AssociatedStateCollection.Contains(ctrl) Then
            info = CType(AssociatedStateCollection(ctrl), CVInstanceInfo)
        Else
            info = New CVInstanceInfo()
            AssociatedStateCollection.Add(ctrl, info)

            info.ControlBackColor = ctrl.BackColor

            AddHandler ctrl.Validating, AddressOf Control_Validating
            AddHandler ctrl.MouseUp, AddressOf Control_MouseUp
        End If

        Return info
    End Function

    Overloads Function GetCustomValidationEnabled(ByVal ctrl As Control) As Boolean
        ' Unassociated controls report True, the same default a new CVInstanceInfo has, so the
        ' value does not change when the control gets its entry.
        If AssociatedStateCollection.Contains(ctrl) Then
            Return CType(AssociatedStateCollection(ctrl), CVInstanceInfo).CustomValidationEnabled
        Else
            Return True
        End If
    End Function

    Overloads Sub SetCustomValidationEnabled(ByVal ctrl As Control, ByVal Value As Boolean)
        ' Setting the value, even to False, associates the control and attaches its event
        ' handlers.
        AssociateWithControl(ctrl).CustomValidationEnabled = Value
    End Sub

    Private Sub Control_Validating(ByVal sender As Object, ByVal e As CancelEventArgs)

        ' Returns without processing while the provider is disabled or IsFormBeingValidated is
        ' set. e.Cancel is never set, so focus can always leave the control.
        If Not Me.Enabled OrElse IsFormBeingValidated Then Return

        Dim ctrlToValidate As Control = CType(sender, Control)

        ProcessError(ctrlToValidate)
    End Sub

    Private Sub Control_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)

        ' Unlike Control_Validating, this runs on every mouse button release without checking
        ' Enabled or IsFormBeingValidated.
        Dim ctrlToValidate As Control = CType(sender, Control)

        ProcessError(ctrlToValidate)
    End Sub

    Overrides Sub ProcessError(ByVal ctrl As Control)
        Dim associatedInfo As CVInstanceInfo = CType(AssociatedStateCollection(ctrl), CVInstanceInfo)

        Dim Message As String = GetErrorMessage(ctrl)

        If Message.Length > 0 Then

            ' Colouring happens only when an InvalidBackColor is set. The current colour is saved
            ' only if it is not already InvalidBackColor, so a second failing check keeps the
            ' colour from before the first one.
            If Not InvalidBackColor.Equals(Color.Empty) Then
                If Not ctrl.BackColor.Equals(InvalidBackColor) Then
                    associatedInfo.ControlBackColor = ctrl.BackColor
                End If

                ctrl.BackColor = InvalidBackColor
            End If

            If Not TooltipProvider Is Nothing Then
                ' A tooltip whose first two characters are "!!" is not saved as OriginalTooltip.
                If Left$(TooltipProvider.GetToolTip(ctrl), 2) <> "!!" Then
                    associatedInfo.OriginalTooltip = TooltipProvider.GetToolTip(ctrl)
                End If
                TooltipProvider.SetToolTip(ctrl, Message)
            End If
        Else

            If ctrl.BackColor.Equals(InvalidBackColor) Then
                ctrl.BackColor = associatedInfo.ControlBackColor
            End If

            If Not TooltipProvider Is Nothing Then
                ' OriginalTooltip is Nothing if no error was ever shown, and setting it clears the
                ' tooltip.
                TooltipProvider.SetToolTip(ctrl, associatedInfo.OriginalTooltip)
            End If
        End If

        If Not ErrorProvider Is Nothing Then
            ' Passing an empty message clears the error icon, so this one call both sets and
            ' clears it.
            ErrorProvider.SetError(ctrl, Message)
        End If
    End Sub

End Class

Friend Class CVInstanceInfo

    Public OriginalTooltip As String

    Public ControlBackColor As Color = SystemColors.Window

    Public CustomValidationEnabled As Boolean = True

End Class
