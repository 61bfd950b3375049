' Attribute describing one named command parameter for a method or class: its description, editor
' type, whether it is required and visible, a default value and a WFList string. AllowMultiple
' lets several instances sit on one target, one per parameter. Each shorter constructor calls the
' next longer one and supplies one default, so every path ends in the seven-argument constructor,
' which alone stores the values. Name and Description are fixed at construction. The other values
' can also be changed afterwards.
Namespace Common

    <AttributeUsage(AttributeTargets.Method Or AttributeTargets.Class, AllowMultiple:=True)> _
    Public Class ParameterInfoAttributeBase
        Inherits Attribute

        Private _Name As String
        Private _Description As String
        Private _EditorType As CommandParameterEditorType
        Private _Required As Boolean
        Private _Visible As Boolean
        Private _DefaultValue As String
        Private _WFList As String


        ''' <summary>
        ''' With only a name and a description, the chain produces EditorType String, Required
        ''' False, Visible True, and empty DefaultValue and WFList. For example, New("Path", "Target
        ''' folder") ends with those five defaults.
        ''' </summary>
        Public Sub New(ByVal Name As String, _
                       ByVal Description As String)

            Me.New(Name, _
                   Description, _
                   CommandParameterEditorType.String)

        End Sub


        Public Sub New(ByVal Name As String, _
                       ByVal Description As String, _
                       ByVal EditorType As CommandParameterEditorType)

            Me.New(Name, _
                   Description, _
                   EditorType, _
                   False)
        End Sub

        Public Sub New(ByVal Name As String, _
                       ByVal Description As String, _
                       ByVal EditorType As CommandParameterEditorType, _
                       ByVal Required As Boolean)

            Me.New(Name, _
                   Description, _
                   EditorType, _
                   Required, _
                   True)
        End Sub

        ''' <summary>
        ''' DefaultValue and WFList fall back to String.Empty rather than Nothing, so readers get an
        ''' empty string when no value was given.
        ''' </summary>
        Public Sub New(ByVal Name As String, _
                       ByVal Description As String, _
                       ByVal EditorType As CommandParameterEditorType, _
                       ByVal Required As Boolean, _
                       ByVal Visible As Boolean)

            Me.New(Name, _
                   Description, _
                   EditorType, _
                   Required, _
                   Visible, _
                   String.Empty)
        End Sub

        Public Sub New(ByVal Name As String, _
                       ByVal Description As String, _
                       ByVal EditorType As CommandParameterEditorType, _
                       ByVal Required As Boolean, _
                       ByVal Visible As Boolean, _
                       ByVal DefaultValue As String)

            Me.New(Name, _
                   Description, _
                   EditorType, _
                   Required, _
                   Visible, _
                   DefaultValue, _
                   String.Empty)
        End Sub

        ''' <summary>
        ''' The only constructor that assigns fields. A new field must be set here and given a
        ''' default by each shorter overload.
        ''' </summary>
        Public Sub New(ByVal Name As String, _
                       ByVal Description As String, _
                       ByVal EditorType As CommandParameterEditorType, _
                       ByVal Required As Boolean, _
                       ByVal Visible As Boolean, _
                       ByVal DefaultValue As String, _
                       ByVal WFList As String)

            _Name = Name
            _EditorType = EditorType
            _Description = Description
            _Required = Required
            _Visible = Visible
            _DefaultValue = DefaultValue
            _WFList = WFList

        End Sub


        ''' <summary>
        ''' Read-only, so a parameter's name and description can only come from constructor
        ''' arguments.
        ''' </summary>
        Public ReadOnly Property Name As String
            Get
                Return _Name
            End Get
        End Property

        Public ReadOnly Property Description As String
            Get
                Return _Description
            End Get
        End Property

        ''' <summary>
        ''' Properties with setters can be given as named arguments where the attribute is applied,
        ''' for example Visible:=False. A named argument overrides the value the constructor chain
        ''' set.
        ''' </summary>
        Public Property EditorType As CommandParameterEditorType
            Get
                Return _EditorType
            End Get
            Set(ByVal value As CommandParameterEditorType)
                _EditorType = value
            End Set
        End Property

        Public Property Required As Boolean
            Get
                Return _Required
            End Get
            Set(ByVal value As Boolean)
                _Required = value
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _Visible
            End Get
            Set(ByVal value As Boolean)
                _Visible = value
            End Set
        End Property

        Public Property DefaultValue As String
            Get
                Return _DefaultValue
            End Get
            Set(ByVal value As String)
                _DefaultValue = value
            End Set
        End Property

        Public Property WFList As String
            Get
                Return _WFList
            End Get
            Set(value As String)
                _WFList = value
            End Set
        End Property


    End Class

End Namespace
