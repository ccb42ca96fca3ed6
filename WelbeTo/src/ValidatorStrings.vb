''' <summary>
''' Builds validation messages by inserting a field name, and for some members a type name or a
''' limit, into format strings kept in the project resources. Every member is a shared read-only
''' property that takes arguments, so callers write ValidatorStrings.RequiredField(name) without
''' creating an instance.
''' </summary>
Public Class ValidatorStrings

    Public Shared ReadOnly Property RequiredField(field As String) As String
        Get
            ' String.Format throws a FormatException if the resource text uses a placeholder index
            ' beyond the arguments supplied, here anything above 0.
            Return String.Format(My.Resources.required, field)
        End Get
    End Property

    Public Shared ReadOnly Property IntegerField(field As String) As String
        Get
            Return String.Format(My.Resources.onlyIntegers, field)
        End Get
    End Property

    Public Shared ReadOnly Property TypeCastError(field As String, typeName As String) As String
        Get
            ' The field goes in as format argument 0 and typeName as argument 1; the resource text
            ' decides where each appears.
            Return String.Format(My.Resources.typeCastError, field, typeName)
        End Get
    End Property


    Public Shared ReadOnly Property RegexError(field As String) As String
        Get
            Return String.Format(My.Resources.regexError, field)
        End Get
    End Property


    Public Shared ReadOnly Property MinValueError(field As String, minValue As Object) As String
        Get
            Return String.Format(My.Resources.minvalueError, field, minValue)
        End Get
    End Property

    Public Shared ReadOnly Property MaxValueError(field As String, minValue As Object) As String
        Get
            ' The argument named minValue is passed as the limit for the maxvalueError text.
            Return String.Format(My.Resources.maxvalueError, field, minValue)
        End Get
    End Property

    Public Shared ReadOnly Property RequiredListItem(field As String) As String
        Get
            Return String.Format(My.Resources.requiredListItem, field)
        End Get
    End Property

End Class
