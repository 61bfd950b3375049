' Maps business object properties to table columns. PropertyInfoBase converts values between
' column form and property form. Its subclasses fix the property type, and the Boolean subclass
' translates Y/N text. Schema keeps the listed properties unique by name, ignoring case. For a
' property it does not list, it derives the column name from the property name.
Imports CALNENIX.Enumerations

Namespace Core

    ''' <summary>
    ''' How one property of a business object maps to a column of its table.
    ''' </summary>
    <Serializable()>
    Public Class PropertyInfoBase

        Public Property Name As String
        Public Property ColumnName As String
        ''' <summary>
        ''' With these defaults, a bare PropertyInfoBase describes a public value property of type
        ''' String.
        ''' </summary>
        Public Property IsValueType As Boolean = True
        Public Property IsKey As Boolean
        Public Property PropertyType As PropertyTypeEnum = PropertyTypeEnum.Value
        Public Property Type As Type = GetType(String)
        Public Property Caption As String
        Public Property Description As String
        Public Property AccessModifier As AccessModifiers = AccessModifiers.Public
        Public Property TypeRef As String

        ''' <summary>
        ''' The property value of a column value (Nothing for DBNull).
        ''' </summary>
        Public Overridable Function ToPropertyValue(ByVal ColumnValue As Object) As Object
            ' Nothing and DBNull both become Nothing.
            If ColumnValue Is Nothing OrElse Convert.IsDBNull(ColumnValue) Then Return Nothing
            ' A value already of Type, or any value when Type is Nothing, is returned unchanged.
            If Type Is Nothing OrElse Type.IsInstanceOfType(ColumnValue) Then Return ColumnValue
            ' Converts with the invariant culture: "12" with Integer gives 12, while "1.5" with
            ' Integer throws FormatException. A value that is not IConvertible throws
            ' InvalidCastException.
            Return Convert.ChangeType(ColumnValue, Type, Globalization.CultureInfo.InvariantCulture)
        End Function

        ''' <summary>
        ''' The column value of a property value (DBNull for Nothing).
        ''' </summary>
        Public Overridable Function ToColumnValue(ByVal PropertyValue As Object) As Object
            If PropertyValue Is Nothing Then Return DBNull.Value
            Return PropertyValue
        End Function

    End Class

    <Serializable()>
    Public Class StringValuePropertyInfo
        Inherits PropertyInfoBase

        Public Sub New()
            ' The constructor runs after the field initialisers, so it overrides the String
            ' default.
            Type = GetType(String)
        End Sub

    End Class

    <Serializable()>
    Public Class IntegerValuePropertyInfo
        Inherits PropertyInfoBase

        Public Sub New()
            Type = GetType(Integer)
        End Sub

    End Class

    ''' <summary>
    ''' A Boolean property; a YES_NO column holds it as "Y" or "N".
    ''' </summary>
    <Serializable()>
    Public Class BooleanValuePropertyInfo
        Inherits PropertyInfoBase

        Public Sub New()
            Type = GetType(Boolean)
        End Sub

        Public Overrides Function ToPropertyValue(ByVal ColumnValue As Object) As Object
            If ColumnValue Is Nothing OrElse Convert.IsDBNull(ColumnValue) Then Return Nothing
            If TypeOf ColumnValue Is String Then
                ' Text is trimmed and upper-cased, so " yes " gives True. Any other text,
                ' including "N", "" and "2", gives False.
                Select Case CStr(ColumnValue).Trim().ToUpperInvariant()
                    Case "Y", "YES", "1", "TRUE" : Return True
                    Case Else : Return False
                End Select
            End If
            ' Non-text values use Convert.ToBoolean, where 0 gives False and any other number
            ' gives True.
            Return Convert.ToBoolean(ColumnValue)
        End Function

        Public Overrides Function ToColumnValue(ByVal PropertyValue As Object) As Object
            If PropertyValue Is Nothing Then Return DBNull.Value
            ' Only a TypeRef of YES_NO, in any case, stores "Y" or "N". A value that CBool cannot
            ' convert throws InvalidCastException.
            If String.Equals(TypeRef, "YES_NO", StringComparison.OrdinalIgnoreCase) Then Return If(CBool(PropertyValue), "Y", "N")
            Return PropertyValue
        End Function

    End Class

    ''' <summary>
    ''' The table of a collection and the properties of its objects. A property the schema does not
    ''' list maps to the column named like it in upper case with "_" between words
    ''' (MasterCustomerId to MASTER_CUSTOMER_ID).
    ''' </summary>
    <Serializable()>
    Public Class Schema
        Implements ISchema

        ''' <summary>
        ''' Add keeps at most one entry per name, ignoring case, so GetPropertyInfo never has two
        ''' entries to choose from.
        ''' </summary>
        Private ReadOnly _Properties As New List(Of PropertyInfoBase)
        Private _TableName As String

        Public Sub New()
        End Sub

        Public Sub New(ByVal TableName As String)
            _TableName = TableName
        End Sub

        Public Property TableName As String Implements ISchema.TableName
            Get
                Return _TableName
            End Get
            Set(ByVal value As String)
                _TableName = value
            End Set
        End Property

        Public ReadOnly Property Count As Integer Implements ISchema.Count
            Get
                Return _Properties.Count
            End Get
        End Property

        Public ReadOnly Property Properties As IList(Of PropertyInfoBase)
            Get
                Return _Properties.AsReadOnly()
            End Get
        End Property

        ''' <summary>
        ''' Adds the property, in the place of one already listed under its name.
        ''' </summary>
        Public Sub Add(ByVal PropertyInfo As PropertyInfoBase)
            ' A replacement keeps the old entry's position: adding "name" after "Id" and "Name"
            ' puts it second, in the place of "Name".
            Dim Index As Integer = _Properties.FindIndex(Function(p) String.Equals(p.Name, PropertyInfo.Name, StringComparison.OrdinalIgnoreCase))
            If Index < 0 Then
                _Properties.Add(PropertyInfo)
            Else
                _Properties(Index) = PropertyInfo
            End If
        End Sub

        ''' <summary>
        ''' The listed property, or Nothing.
        ''' </summary>
        Public Function GetPropertyInfo(ByVal PropertyName As String) As PropertyInfoBase Implements ISchema.GetPropertyInfo
            Return _Properties.Find(Function(p) String.Equals(p.Name, PropertyName, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Function GetColumnName(ByVal PropertyName As String) As String
            Dim Info As PropertyInfoBase = GetPropertyInfo(PropertyName)
            ' A listed property with an empty ColumnName also falls back to the derived name.
            If Info IsNot Nothing AndAlso Not String.IsNullOrEmpty(Info.ColumnName) Then Return Info.ColumnName
            Return ToColumnName(PropertyName)
        End Function

        Public Shared Function ToColumnName(ByVal PropertyName As String) As String
            Dim Result As New System.Text.StringBuilder
            For i As Integer = 0 To PropertyName.Length - 1
                Dim c As Char = PropertyName(i)
                ' An underscore goes before a capital that follows a lowercase letter, or before
                ' the last capital of an acronym followed by a lowercase letter. "OrgUnitID" gives
                ' ORG_UNIT_ID and "XMLData" gives XML_DATA. A digit blocks the underscore, so
                ' "Address2Line" gives ADDRESS2LINE. An empty name gives an empty name.
                If i > 0 AndAlso Char.IsUpper(c) AndAlso (Char.IsLower(PropertyName(i - 1)) OrElse (i + 1 < PropertyName.Length AndAlso Char.IsLower(PropertyName(i + 1)) AndAlso Char.IsUpper(PropertyName(i - 1)))) Then
                    Result.Append("_"c)
                End If
                Result.Append(Char.ToUpperInvariant(c))
            Next
            Return Result.ToString()
        End Function

        Public ReadOnly Property KeyProperties As IList(Of PropertyInfoBase)
            Get
                ' Returns a new read-only list of the key properties in schema order on each call.
                ' It is empty when no property is a key.
                Return _Properties.FindAll(Function(p) p.IsKey).AsReadOnly()
            End Get
        End Property

    End Class

End Namespace
