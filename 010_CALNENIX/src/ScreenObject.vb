' Holds a loaded screen: its definition XML, the assembly it came from, the folder path, and
' whether it was loaded from an assembly, as filled in by AssemblyReader.Read.
Imports System.Reflection
Imports System.Xml

Public Class ScreenObject

    Private _ScreenDefinition As XmlNode
    Private _ScreenAssembly As Assembly
    Private _IsLoadedFromAssembly As Boolean
    Private _FormPath As String

    Public Property FormPath() As String
        Get
            Return _FormPath
        End Get
        Set(ByVal Value As String)
            _FormPath = Value
        End Set
    End Property

    Public ReadOnly Property ScreenName() As String
        Get
            ' Returns an empty string when no definition is set. Otherwise the definition must be
            ' an XmlElement for the cast to succeed, and a missing Name attribute also gives an
            ' empty string.
            If Not _ScreenDefinition Is Nothing Then
                Return CType(_ScreenDefinition, XmlElement).GetAttribute("Name")
            End If
            Return ""
        End Get
    End Property

    Public Property ScreenDefinition() As XmlNode
        Get
            Return _ScreenDefinition
        End Get
        Set(ByVal Value As XmlNode)
            _ScreenDefinition = Value
        End Set
    End Property
    Public Property ScreenAssembly() As Assembly
        Get
            Return _ScreenAssembly
        End Get
        Set(ByVal Value As Assembly)
            _ScreenAssembly = Value
        End Set
    End Property

    Public Property IsLoadedFromAssembly() As Boolean
        Get
            Return _IsLoadedFromAssembly
        End Get
        Set(ByVal Value As Boolean)
            _IsLoadedFromAssembly = Value
        End Set
    End Property
End Class
