' Builds the SQL that registers a user-defined type with sp_addtype from a type name, a physical
' data type and a nullability flag. The three-argument constructor fills the name and the physical
' type. CanBeNull is set separately and stays False unless changed, which yields 'NOT NULL'.
Namespace SqlObjects
    <Serializable()>
    Public Class AddUserDefinedTypeRequest
        Inherits BaseRequest
        Implements IAddUserDefinedTypeRequest
        Implements IDDLRequest


#Region "  Shared Data, Methods, and Code"

        Protected Sub New()
            MyBase.New()
        End Sub

        Public Sub New(ByVal Name As String)
            MyBase.New(Name)
        End Sub

        Public Sub New(ByVal Name As String,
                       ByVal UserDefinedTypeName As String,
                       ByVal dataTypeDefinition As IDataTypeDefinition)
            MyBase.New(Name)
            Me.UserDefinedType = New UserDefinedType(UserDefinedTypeName)
            Me.PhysicalType = dataTypeDefinition
        End Sub


        ''' <summary>
        ''' Only the physical type is quoted; the type name goes in exactly as given. Example: name
        ''' Phone, a PhysicalType whose ToString gives varchar(20), and CanBeNull False give EXEC
        ''' sp_addtype Phone, 'varchar(20)', 'NOT NULL'. UserDefinedType and PhysicalType must both
        ''' be set before this runs.
        ''' </summary>
        Protected Overrides Function BuildSQL() As String
            Dim Result As System.Text.StringBuilder
            Result = New System.Text.StringBuilder
            Result.Append("EXEC sp_addtype ")
            Result.Append(Me.UserDefinedType.Name)
            Result.Append(", ")
            Result.Append("'")
            Result.Append(Me.PhysicalType.ToString)
            Result.Append("'")
            Result.Append(", ")
            If Me.CanBeNull Then
                Result.Append("'NULL'")
            Else
                Result.Append("'NOT NULL'")
            End If
            Return Result.ToString
        End Function 'BuildSQL Method

#End Region


        Public Property PhysicalType As IDataTypeDefinition Implements IAddUserDefinedTypeRequest.PhysicalType
        Public Property UserDefinedType As IUserDefinedType Implements IAddUserDefinedTypeRequest.UserDefinedType
        Property CanBeNull As Boolean Implements IAddUserDefinedTypeRequest.CanBeNull


    End Class
End Namespace
