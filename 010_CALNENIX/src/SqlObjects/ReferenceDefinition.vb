Namespace SqlObjects


''' <summary>
''' A reference to another table
''' </summary>
<Serializable()> _
Public Class ReferenceDefinition
    Implements IReferenceDefinition

    ''' <summary>
    ''' There is no constructor. All three members stay Nothing, or the enum's default value, until
    ''' they are assigned.
    ''' </summary>
    Private _val_Columns As IColumns
    Private _val_ReferenceAttributes As ReferenceAttributes
    Private _val_Table As ITable

    ''' <summary>
    ''' The columns being referenced
    ''' </summary>
    Public Property Columns As IColumns Implements IReferenceDefinition.Columns
        Get
            Return _val_Columns
        End Get
        Set(ByVal value As IColumns)
            _val_Columns = value
        End Set
    End Property

    ''' <summary>
    ''' Additional attributes for the reference definition
    ''' </summary>
    Public Property ReferenceAttributes() As ReferenceAttributes Implements IReferenceDefinition.ReferenceAttributes
        Get
            Return _val_ReferenceAttributes
        End Get
        Set(ByVal value As ReferenceAttributes)
            _val_ReferenceAttributes = value
        End Set
    End Property

    ''' <summary>
    ''' The table being referenced
    ''' </summary>
    Public Property Table As ITable Implements IReferenceDefinition.Table
        Get
            Return _val_Table
        End Get
        Set(ByVal value As ITable)
            _val_Table = value
        End Set
    End Property


End Class

End Namespace
