' Holds a parameter name and an untyped value, normalising the name so that it starts with @;
' subclasses in this namespace override one property or the other.
Namespace SqlObjects

    <Serializable()>
    Public Class RequestParameter
        Inherits BaseSQLObject
        Implements IRequestParameter

        Private _val_ParameterName As String

        Private _val_ParameterValue As Object

        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' Assigns through the overridable properties, so a subclass's setters already run during
        ''' construction.
        ''' </summary>
        Public Sub New(ParameterName As String, ParameterValue As Object)
            Me.New()
            Me.ParameterName = ParameterName
            Me.ParameterValue = ParameterValue
        End Sub

        Public Overridable Overloads Property ParameterName As String _
            Implements IRequestParameter.ParameterName
            Get
                Return _val_ParameterName
            End Get
            Set(Value As String)
                ' "Id" is stored as "@Id", "@Id" is stored unchanged and an empty name becomes
                ' "@"; a Nothing name fails at StartsWith with NullReferenceException.
                If Not Value.StartsWith("@") Then Value = "@" & Value
                _val_ParameterName = Value
            End Set
        End Property

        ''' <summary>
        ''' The value of the parameter.
        ''' </summary>
        Public Overridable Overloads Property ParameterValue As Object _
            Implements IRequestParameter.ParameterValue
            Get
                Return _val_ParameterValue
            End Get
            Set(Value As Object)
                _val_ParameterValue = Value
            End Set
        End Property

    End Class

End Namespace
