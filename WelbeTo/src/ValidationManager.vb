Imports System.ComponentModel

''' <summary>
''' Groups up to three validator extenders and merges their results into one view ordered by tab
''' index. A validator left as Nothing is skipped by every member.
''' </summary>
Public Class ValidationManager
    Inherits Component

#Region " Standard Designer-Generated Code "

    Public Sub New(ByVal Container As IContainer)
        ' MyClass.New runs this class's own parameterless constructor, so InitializeComponent has
        ' run before the instance is added to the container.
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
    End Sub

#End Region

    Private mobjTextboxValidator As TextboxValidator = Nothing
    Private mobjRequiredValidator As RequiredValidator = Nothing
    Private mobjCustomValidator As CustomValidator = Nothing

    'Shared state between validation extenders
    Private mobjCustomValidationHolder As ICustomValidationHolder

    Public Property TextboxValidator() As TextboxValidator
        Get
            Return Me.mobjTextboxValidator
        End Get
        Set(ByVal Value As TextboxValidator)
            Me.mobjTextboxValidator = Value
        End Set
    End Property

    Public Property RequiredValidator() As RequiredValidator
        Get
            Return Me.mobjRequiredValidator
        End Get
        Set(ByVal Value As RequiredValidator)
            Me.mobjRequiredValidator = Value
        End Set
    End Property

    Public Property CustomValidator() As CustomValidator
        Get
            Return Me.mobjCustomValidator
        End Get
        Set(ByVal Value As CustomValidator)
            Me.mobjCustomValidator = Value
        End Set
    End Property


    <Browsable(False)> _
    Public Property CustomValidationHolder() As ICustomValidationHolder
        Get
            Return Me.mobjCustomValidationHolder
        End Get
        Set(ByVal Value As ICustomValidationHolder)
            ' The holder is passed only to the validators assigned at this moment, so set the
            ' three validator properties first; a validator assigned later keeps whatever holder
            ' it had.
            Me.mobjCustomValidationHolder = Value

            If (Not (Me.RequiredValidator Is Nothing)) Then
                Me.RequiredValidator.CustomValidationHolder = Value
            End If

            If (Not (Me.TextboxValidator Is Nothing)) Then
                Me.TextboxValidator.CustomValidationHolder = Value
            End If

            If (Not (Me.CustomValidator Is Nothing)) Then
                Me.CustomValidator.CustomValidationHolder = Value
            End If
        End Set
    End Property


    '----------------------------------------------------------------------------------
    '
    '   sumes up a bunch of invalidcount properties 
    '   from each of the Validators
    '
    <Browsable(False)> _
      Public ReadOnly Property InvalidCount() As Integer
        Get

            ' A missing validator counts as zero; for example, 2 textbox errors, no required
            ' validator and 1 custom error give 3.
            Dim iTextboxInvalid As Integer = 0

            If (Not (Me.TextboxValidator Is Nothing)) Then
                iTextboxInvalid = Me.TextboxValidator.InvalidCount
            End If

            If (Not (Me.RequiredValidator Is Nothing)) Then
                iTextboxInvalid = iTextboxInvalid + Me.RequiredValidator.InvalidCount
            End If

            If (Not (Me.CustomValidator Is Nothing)) Then
                iTextboxInvalid = iTextboxInvalid + Me.CustomValidator.InvalidCount
            End If

            Return iTextboxInvalid

        End Get
    End Property

    ' Loops through the validators to get a list of controls
    ' this entity is responsible for
    ' that are marked as invalid
    ' then returns sorted list
    '   so you can set focus to the fist 
    '   one user has more than one in the list
    <Browsable(False)> _
  Public ReadOnly Property InvalidControls() As ArrayList

        Get

            '
            '   cycle through each of the validators
            '   and add the control for each msg found 
            '   to a sorted array list
            '
            Dim ctrlCur As System.Windows.Forms.Control

            ' hold the results
            Dim sl As New SortedList(Me.InvalidCount)

            ' The SortedList is keyed by TabIndex, so controls come out in tab order.
            ' SortedList.Add throws ArgumentException if two invalid controls share a TabIndex,
            ' including one control flagged by two validators.
            If (Not (Me.TextboxValidator Is Nothing)) Then
                For i As Integer = 0 To Me.TextboxValidator.InvalidCount - 1
                    ctrlCur = Me.TextboxValidator(i)

                    ' use taborder as key
                    '   because if user hits enter button
                    '   default button will ALWAYS be the first alphabetically
                    '
                    sl.Add(ctrlCur.TabIndex, ctrlCur)
                Next
            End If

            If (Not (Me.RequiredValidator Is Nothing)) Then
                For i As Integer = 0 To Me.RequiredValidator.InvalidCount - 1
                    ctrlCur = Me.RequiredValidator(i)
                    sl.Add(ctrlCur.TabIndex, ctrlCur)
                Next
            End If

            If (Not (Me.CustomValidator Is Nothing)) Then
                For i As Integer = 0 To Me.CustomValidator.InvalidCount - 1
                    ctrlCur = Me.CustomValidator(i)
                    sl.Add(ctrlCur.TabIndex, ctrlCur)
                Next
            End If
            '
            '   convert the sorted list to an array list
            '  
            Dim al As New ArrayList()
            ' Values are enumerated in ascending TabIndex order, so index 0 is the invalid control
            ' that comes first in tab order.
            For Each ctrlCur In sl.Values
                al.Add(ctrlCur)
            Next
            Return al


        End Get
    End Property
    ' Loops through the validators to get a list of all
    '  errormessage properties, sorts em
    '  and returns the sorted list 
    <Browsable(False)> _
      Public ReadOnly Property InvalidMessages() As ArrayList
        Get

            '
            '   cycle through each of the validators
            '   and add the message property for each msg found 
            '   to a sorted array list
            '
            Dim msgCur As String
            Dim ctrlCur As System.Windows.Forms.Control

            ' hold the results
            Dim sl As New SortedList(Me.InvalidCount)

            ' This uses the same key as InvalidControls, so message n belongs to control n of that
            ' list, and a duplicate TabIndex throws here as well.
            If (Not (Me.TextboxValidator Is Nothing)) Then
                For i As Integer = 0 To Me.TextboxValidator.InvalidCount - 1
                    ctrlCur = Me.TextboxValidator(i)
                    ' use taborder as key
                    '   because if user hits enter button
                    '   default button will ALWAYS be the first alphabetically
                    '
                    msgCur = Me.TextboxValidator.GetErrorMessage(ctrlCur)
                    sl.Add(ctrlCur.TabIndex, msgCur)
                Next
            End If

            If (Not (Me.RequiredValidator Is Nothing)) Then
                For i As Integer = 0 To Me.RequiredValidator.InvalidCount - 1
                    ctrlCur = Me.RequiredValidator(i)
                    msgCur = Me.RequiredValidator.GetErrorMessage(ctrlCur)
                    sl.Add(ctrlCur.TabIndex, msgCur)
                Next
            End If

            If (Not (Me.CustomValidator Is Nothing)) Then
                For i As Integer = 0 To Me.CustomValidator.InvalidCount - 1
                    ctrlCur = Me.CustomValidator(i)
                    msgCur = Me.CustomValidator.GetErrorMessage(ctrlCur)
                    sl.Add(ctrlCur.TabIndex, msgCur)
                Next
            End If
            '
            '   convert the sorted list to an array list
            '  so you can do whatever fancy stuff you
            '   people normally do to an arraylist
            ' 
            Dim al As New ArrayList()
            For Each msgCur In sl.Values
                al.Add(msgCur)
            Next
            Return al


        End Get
    End Property

    <Browsable(False)> _
     Default Public ReadOnly Property InvalidMessage(ByVal iIndex As Integer) As String
        Get

            ' The whole sorted message list is rebuilt on every call. An index outside 0 to
            ' InvalidCount - 1 throws.
            Return Me.InvalidMessages.Item(iIndex).ToString()

        End Get
    End Property


    ' Loops through the validators to get a list of all
    '  errormessage properties
    '  and returns the string concating the ReturnChar html 
    <Browsable(False)> _
      Public ReadOnly Property ValidationSummary() As String
        Get

            Dim msgCur As String
            Dim strReturn As String = Global.a.hy.gut()

            For Each msgCur In Me.InvalidMessages

                ' Zero-length messages are skipped. The guz separator is added only when strReturn
                ' already has text, and every kept message is prefixed by ira.
                If Len(msgCur) > 0 Then
                    If Len(strReturn) > 0 Then
                        strReturn = strReturn + Global.a.hy.guz()
                    End If

                    strReturn = strReturn + Global.a.hy.ira() + msgCur
                End If

            Next
            Return strReturn


        End Get
    End Property

    '
    ' returns the errormessage for the control
    '   it searches the validators for the control
    '   and returns the 

    Public Function GetErrorMessage(ctrl As Windows.Forms.Control) As String

        Dim strMsg As String
        
        ' The lookup stops at the first validator that can extend the control, so the textbox
        ' validator takes precedence over the required one. A control neither can extend gives
        ' String.Empty.
        If Me.TextboxValidator Is Nothing = False AndAlso Me.TextboxValidator.CanExtend(ctrl) Then
            strMsg = Me.TextboxValidator.GetErrorMessage(ctrl)

        ElseIf Me.RequiredValidator Is Nothing = False AndAlso Me.RequiredValidator.CanExtend(ctrl) Then
            strMsg = Me.RequiredValidator.GetErrorMessage(ctrl)

        Else
            strMsg = String.Empty

        End If

        Return strMsg

    End Function

    '
    '   if you want to set focus to the error control
    '   do 

    Public Sub SetToFirstInvalidControl()

        ' Needs at least one invalid control; with none, index 0 throws
        ' ArgumentOutOfRangeException. Focus goes to the lowest TabIndex.
        DirectCast(Me.InvalidControls(0), Windows.Forms.Control).Focus()

    End Sub


End Class
