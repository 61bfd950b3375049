Imports System.Text

Namespace SqlObjects
''' <summary>
''' defines a Stored Procedure Parameter
''' </summary>
<Serializable()> _
Public Class StoredProcedureParameterDefinition
    Inherits BaseSQLObject
    Implements IStoredProcedureParameterDefinition

#Region "Constructors"
    Protected Sub New()
        MyBase.new()
    End Sub

    ''' <summary>
    ''' Create a New Stored Procedure Parameter
    ''' </summary>
    ''' <param name="ParameterName">The Name of the Parameter</param>
    ''' <param name="DataType">The Data Type of the Parameter</param>
    Public Sub New(ByVal ParameterName As String, ByVal DataType As IDataType, Optional ByVal ParameterDirection As System.Data.ParameterDirection = System.Data.ParameterDirection.Input)
        ' The direction defaults to Input, which adds nothing to the SQL text.
        Me.Name = ParameterName
        Me.DataType = DataType
        Me.ParameterDirection = ParameterDirection
    End Sub

#End Region

#Region "Implementation"

    ''' <summary>
    ''' Nothing means no default is written. An empty string still writes " = " with nothing after
    ''' it.
    ''' </summary>
    Private _val_DefaultValue As String

    ''' <summary>
    ''' The Default Value of the Parameter
    ''' </summary>
    ''' <remarks>For Strings make sure you include quotes, or Leave this Null for no default</remarks>
    Public Property DefaultValue() As String Implements IStoredProcedureParameterDefinition.DefaultValue
        Get
            Return _val_DefaultValue
        End Get
        Set(ByVal value As String)
            _val_DefaultValue = value
        End Set
    End Property

    Private _val_isVarying As Boolean

    ''' <summary>
    ''' Returns or Sets whether the parameter is Varying.
    ''' </summary>
    Public Property IsVarying() As Boolean Implements IStoredProcedureParameterDefinition.IsVarying
        Get
            Return _val_isVarying
        End Get
        Set(ByVal value As Boolean)
            _val_isVarying = value
        End Set
    End Property

    Private _val_DataType As IDataType

    ''' <summary>
    ''' The Data Type of the parameter
    ''' </summary>
    Public Property DataType() As IDataType Implements IStoredProcedureParameterDefinition.DataType
        Get
            Return _val_DataType
        End Get
        Set(ByVal value As IDataType)
            _val_DataType = value
        End Set
    End Property

    Private _val_ParameterDirection As System.Data.ParameterDirection

    ''' <summary>
    ''' Returns or Sets the direction of the Parameter
    ''' </summary>
    Public Property ParameterDirection() As System.Data.ParameterDirection Implements IStoredProcedureParameterDefinition.ParameterDirection
        Get
            Return _val_ParameterDirection
        End Get
        Set(ByVal value As System.Data.ParameterDirection)
            _val_ParameterDirection = value
        End Set
    End Property

    Public Overrides Function ToString() As String
        Dim sb As New StringBuilder()

        ' An @ is added only when missing, so "id" and "@id" produce the same text. Name must not
        ' be Nothing.
        If Not Me.Name.StartsWith("@") Then
            sb.Append("@")
        End If

        sb.Append(Name)
        sb.Append(" ")
        sb.Append(DataType.ToString())

        If Me.IsVarying Then sb.Append(" VARYING")

        If Not Me.DefaultValue Is Nothing Then
            sb.Append(" = ")
            sb.Append(Me.DefaultValue)
        End If

        ' T-SQL has one OUTPUT keyword, so InputOutput and Output both map to it. Input and
        ' ReturnValue write nothing.
        If Me.ParameterDirection = System.Data.ParameterDirection.InputOutput Or Me.ParameterDirection = System.Data.ParameterDirection.Output Then
            sb.Append(" OUTPUT")
        End If


        Return sb.ToString
    End Function

#End Region

End Class
End Namespace
