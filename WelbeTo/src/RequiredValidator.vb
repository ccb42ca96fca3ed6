Imports System.ComponentModel

''' <summary>
''' Marks controls as required: a text must be written, a list item chosen, a box checked.
''' </summary>
<ProvideProperty("Required", GetType(Control)), ProvideProperty("DisplayName", GetType(Control)),
 ProvideProperty("CustomValidationEnabled", GetType(Control))>
Public Class RequiredValidator
    Inherits ValidatorBase
    Implements IExtenderProvider

    Public Sub New(ByVal Container As IContainer)
        MyClass.New()
        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()
    End Sub

    Public Function CanExtend(ByVal extendee As Object) As Boolean Implements IExtenderProvider.CanExtend
        Return TypeOf extendee Is Control AndAlso Not TypeOf extendee Is Form
    End Function

    Private Function Info(ByVal ctrl As Control) As ValidatorProvidedProperties
        If Not AssociatedStateCollection.Contains(ctrl) Then
            AssociatedStateCollection.Add(ctrl, New ValidatorProvidedProperties())
            HookValidating(ctrl)
        End If
        Return CType(AssociatedStateCollection(ctrl), ValidatorProvidedProperties)
    End Function

    Public Function GetRequired(ByVal ctrl As Control) As Boolean
        Return Info(ctrl).Required
    End Function
    Public Sub SetRequired(ByVal ctrl As Control, ByVal value As Boolean)
        Info(ctrl).Required = value
    End Sub
    Public Function GetDisplayName(ByVal ctrl As Control) As String
        Return Info(ctrl).DisplayName
    End Function
    Public Sub SetDisplayName(ByVal ctrl As Control, ByVal value As String)
        Info(ctrl).DisplayName = value
    End Sub
    Public Function GetCustomValidationEnabled(ByVal ctrl As Control) As Boolean
        Return Info(ctrl).CustomValidationEnabled
    End Function
    Public Sub SetCustomValidationEnabled(ByVal ctrl As Control, ByVal value As Boolean)
        Info(ctrl).CustomValidationEnabled = value
    End Sub

    ''' <summary>
    ''' A required list needs a chosen (or, with check boxes, a checked) item; a required check box
    ''' must be checked; any other required control needs text. Then the form's own check runs.
    ''' </summary>
    Public Overrides Function GetErrorMessage(ByVal ctrl As Control) As String
        Dim p As ValidatorProvidedProperties = Info(ctrl)
        Dim name As String = FieldName(ctrl, p.DisplayName)

        If p.Required Then
            If TypeOf ctrl Is ListView Then
                Dim lv As ListView = CType(ctrl, ListView)
                If If(lv.CheckBoxes, lv.CheckedItems.Count, lv.SelectedItems.Count) = 0 Then Return ValidatorStrings.RequiredListItem(name)
            ElseIf TypeOf ctrl Is ListControl Then
                If CType(ctrl, ListControl).SelectedIndex < 0 AndAlso String.IsNullOrEmpty(ctrl.Text) Then Return ValidatorStrings.RequiredListItem(name)
            ElseIf TypeOf ctrl Is CheckBox Then
                If Not CType(ctrl, CheckBox).Checked Then Return ValidatorStrings.RequiredField(name)
            ElseIf String.IsNullOrEmpty(ctrl.Text) Then
                Return ValidatorStrings.RequiredField(name)
            End If
        End If

        Return If(p.CustomValidationEnabled, CustomValidate(ctrl), String.Empty)
    End Function

End Class
