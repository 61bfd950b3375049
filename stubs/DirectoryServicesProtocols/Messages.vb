' Stand-in for System.DirectoryServices.Protocols (see LdapConnection.vb): requests, responses and exceptions,
' only the members the project calls.
Imports System.Collections.ObjectModel

Namespace System.DirectoryServices.Protocols

    Public MustInherit Class DirectoryRequest
    End Class

    Public MustInherit Class DirectoryResponse
    End Class

    Public Class SearchRequest
        Inherits DirectoryRequest

        Public Sub New(distinguishedName As String, ldapFilter As String, searchScope As SearchScope, ParamArray attributeList As String())
            Me.DistinguishedName = distinguishedName
            Me.Filter = ldapFilter
            Me.Scope = searchScope
            If attributeList IsNot Nothing Then
                Attributes.AddRange(attributeList)
            End If
        End Sub

        Public Property DistinguishedName As String
        Public Property Filter As Object
        Public Property Scope As SearchScope
        Public ReadOnly Property Attributes As New List(Of String)
        ''' <summary>0 = no limit.</summary>
        Public Property SizeLimit As Integer
    End Class

    Public Class SearchResponse
        Inherits DirectoryResponse

        Private ReadOnly _entries As New List(Of SearchResultEntry)

        Public ReadOnly Property Entries As SearchResultEntryCollection
            Get
                Return New SearchResultEntryCollection(_entries)
            End Get
        End Property

        Friend Sub Add(entry As SearchResultEntry)
            _entries.Add(entry)
        End Sub
    End Class

    Public Class SearchResultEntryCollection
        Inherits ReadOnlyCollection(Of SearchResultEntry)
        Friend Sub New(entries As IList(Of SearchResultEntry))
            MyBase.New(entries)
        End Sub
    End Class

    Public Class SearchResultEntry
        Friend Sub New(distinguishedName As String)
            Me.DistinguishedName = distinguishedName
        End Sub
        Public ReadOnly Property DistinguishedName As String
        Public ReadOnly Property Attributes As New SearchResultAttributeCollection()
    End Class

    ''' <summary>Attribute name (any case) to attribute.</summary>
    Public Class SearchResultAttributeCollection
        Inherits Dictionary(Of String, DirectoryAttribute)
        ''' <summary>
        ''' In this stub, looking up an attribute name that is not present throws
        ''' KeyNotFoundException. The framework's collection returns null instead.
        ''' </summary>
        Friend Sub New()
            MyBase.New(StringComparer.OrdinalIgnoreCase)
        End Sub
    End Class

    Public Class DirectoryAttribute
        Private ReadOnly _values As New List(Of Object)

        Public Sub New(name As String)
            Me.Name = name
        End Sub

        Public Property Name As String

        Public ReadOnly Property Count As Integer
            Get
                Return _values.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As Object
            Get
                Return _values(index)
            End Get
        End Property

        Public Function Add(value As String) As Integer
            _values.Add(value)
            Return _values.Count - 1
        End Function
    End Class

    Public Class DirectoryException
        Inherits Exception
        Public Sub New(message As String)
            MyBase.New(message)
        End Sub
    End Class

    ''' <summary>An LDAP result code other than success, with the server's own diagnostic text.</summary>
    Public Class LdapException
        Inherits DirectoryException

        Public Sub New(errorCode As Integer, message As String, serverErrorMessage As String)
            MyBase.New(message)
            Me.ErrorCode = errorCode
            Me.ServerErrorMessage = serverErrorMessage
        End Sub

        Public ReadOnly Property ErrorCode As Integer
        Public ReadOnly Property ServerErrorMessage As String
    End Class

    ''' <summary>The operation ended with an error after returning part of its results (here: the size limit).</summary>
    Public Class DirectoryOperationException
        Inherits DirectoryException

        Public Sub New(response As DirectoryResponse, message As String)
            MyBase.New(message)
            Me.Response = response
        End Sub

        Public ReadOnly Property Response As DirectoryResponse
    End Class

End Namespace
