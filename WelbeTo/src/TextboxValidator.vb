Imports System.ComponentModel
Imports System.Globalization
Imports System.Text.RegularExpressions

''' <summary>
''' Gives text boxes a data type, a range, a regular expression and a required flag, and checks the
''' text against them when the box is left or asked.
''' </summary>
<ProvideProperty("DataType", GetType(Control)), ProvideProperty("RegExErrorMessage", GetType(Control)),
 ProvideProperty("RegularExpression", GetType(Control)), ProvideProperty("MinValue", GetType(Control)),
 ProvideProperty("MaxValue", GetType(Control)), ProvideProperty("Required", GetType(Control)),
 ProvideProperty("DisplayName", GetType(Control)), ProvideProperty("CustomValidationEnabled", GetType(Control))>
Public Class TextboxValidator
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
        Return TypeOf extendee Is TextBoxBase
    End Function

    Private Function Info(ByVal ctrl As Control) As TextboxValidatorProvidedProperties
        If Not AssociatedStateCollection.Contains(ctrl) Then
            AssociatedStateCollection.Add(ctrl, New TextboxValidatorProvidedProperties())
            HookValidating(ctrl)
        End If
        Return CType(AssociatedStateCollection(ctrl), TextboxValidatorProvidedProperties)
    End Function

    Public Function GetDataType(ByVal ctrl As Control) As DataTypeConstants
        Return Info(ctrl).DataType
    End Function
    Public Sub SetDataType(ByVal ctrl As Control, ByVal value As DataTypeConstants)
        Info(ctrl).DataType = value
    End Sub
    Public Function GetRegExErrorMessage(ByVal ctrl As Control) As String
        Return Info(ctrl).RegExErrorMessage
    End Function
    Public Sub SetRegExErrorMessage(ByVal ctrl As Control, ByVal value As String)
        Info(ctrl).RegExErrorMessage = value
    End Sub
    Public Function GetRegularExpression(ByVal ctrl As Control) As String
        Return Info(ctrl).RegularExpression
    End Function
    Public Sub SetRegularExpression(ByVal ctrl As Control, ByVal value As String)
        Info(ctrl).RegularExpression = value
    End Sub
    Public Function GetMinValue(ByVal ctrl As Control) As String
        Return Info(ctrl).MinValue
    End Function
    Public Sub SetMinValue(ByVal ctrl As Control, ByVal value As String)
        Info(ctrl).MinValue = value
    End Sub
    Public Function GetMaxValue(ByVal ctrl As Control) As String
        Return Info(ctrl).MaxValue
    End Function
    Public Sub SetMaxValue(ByVal ctrl As Control, ByVal value As String)
        Info(ctrl).MaxValue = value
    End Sub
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
    ''' Checks in order: required, data type, minimum, maximum, regular expression, then the form's
    ''' own check. An empty box that is not required skips the type and range checks but not the
    ''' regular expression, so callers leave an optional empty box unchecked.
    ''' </summary>
    Public Overrides Function GetErrorMessage(ByVal ctrl As Control) As String
        Dim p As TextboxValidatorProvidedProperties = Info(ctrl)
        Dim name As String = FieldName(ctrl, p.DisplayName)
        Dim text As String = ctrl.Text

        If String.IsNullOrEmpty(text) AndAlso p.Required Then Return ValidatorStrings.RequiredField(name)

        Dim value As IComparable = Nothing
        If p.DataType <> DataTypeConstants.String AndAlso Not String.IsNullOrEmpty(text) Then
            value = Convert(text, p.DataType)
            If value Is Nothing Then
                Select Case p.DataType
                    Case DataTypeConstants.Byte, DataTypeConstants.Int16, DataTypeConstants.Int32, DataTypeConstants.Int64
                        Return ValidatorStrings.IntegerField(name)
                    Case Else
                        Return ValidatorStrings.TypeCastError(name, p.DataType.ToString())
                End Select
            End If
            If Not String.IsNullOrEmpty(p.MinValue) Then
                Dim min As IComparable = Convert(p.MinValue, p.DataType)
                If min IsNot Nothing AndAlso value.CompareTo(min) < 0 Then Return ValidatorStrings.MinValueError(name, p.MinValue)
            End If
            If Not String.IsNullOrEmpty(p.MaxValue) Then
                Dim max As IComparable = Convert(p.MaxValue, p.DataType)
                If max IsNot Nothing AndAlso value.CompareTo(max) > 0 Then Return ValidatorStrings.MaxValueError(name, p.MaxValue)
            End If
        End If

        If Not String.IsNullOrEmpty(p.RegularExpression) AndAlso Not Regex.IsMatch(text, p.RegularExpression) Then
            Return If(String.IsNullOrEmpty(p.RegExErrorMessage), ValidatorStrings.RegexError(name), p.RegExErrorMessage)
        End If

        Return If(p.CustomValidationEnabled, CustomValidate(ctrl), String.Empty)
    End Function

    ''' <summary>
    ''' The text as a value of the type, in the current culture; Nothing when it is not one.
    ''' </summary>
    Private Shared Function Convert(ByVal text As String, ByVal dataType As DataTypeConstants) As IComparable
        Dim c As CultureInfo = CultureInfo.CurrentCulture
        Select Case dataType
            Case DataTypeConstants.Byte
                Dim v As Byte
                If Byte.TryParse(text, NumberStyles.Integer, c, v) Then Return v
            Case DataTypeConstants.Int16
                Dim v As Short
                If Short.TryParse(text, NumberStyles.Integer, c, v) Then Return v
            Case DataTypeConstants.Int32
                Dim v As Integer
                If Integer.TryParse(text, NumberStyles.Integer, c, v) Then Return v
            Case DataTypeConstants.Int64
                Dim v As Long
                If Long.TryParse(text, NumberStyles.Integer, c, v) Then Return v
            Case DataTypeConstants.Single
                Dim v As Single
                If Single.TryParse(text, NumberStyles.Float Or NumberStyles.AllowThousands, c, v) Then Return v
            Case DataTypeConstants.Double
                Dim v As Double
                If Double.TryParse(text, NumberStyles.Float Or NumberStyles.AllowThousands, c, v) Then Return v
            Case DataTypeConstants.Decimal
                Dim v As Decimal
                If Decimal.TryParse(text, NumberStyles.Number, c, v) Then Return v
            Case DataTypeConstants.DateTime
                Dim v As DateTime
                If DateTime.TryParse(text, c, DateTimeStyles.None, v) Then Return v
            Case Else
                Return text
        End Select
        Return Nothing
    End Function

End Class
