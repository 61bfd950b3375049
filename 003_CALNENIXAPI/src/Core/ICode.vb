Namespace Core

    ''' <summary>
    ''' A code value of an application code list (subsystem, type, code) with its description.
    ''' </summary>
    Public Interface ICode

        Property Code() As String
        ReadOnly Property Description() As String

    End Interface

    ''' <summary>
    ''' The codes a property may take.
    ''' </summary>
    Public Interface ICodeList
        Inherits IEnumerable

        ReadOnly Property Count() As Integer
        Default ReadOnly Property Item(ByVal nIndex As Integer) As ICode

    End Interface

    ''' <summary>
    ''' The schema of a business object: its properties and the columns they map to.
    ''' </summary>
    Public Interface ISchema

        ReadOnly Property TableName() As String
        ReadOnly Property Count() As Integer
        Function GetPropertyInfo(ByVal PropertyName As String) As PropertyInfoBase

    End Interface

End Namespace
