' Keeps a case-insensitive collection of context entries for one user, sorted by name, where each
' entry holds a name and a value. Two parallel lists stay aligned by position. InnerList holds the
' entry objects and _Index holds the names, so IndexOf can binary-search _Index and the same
' position addresses InnerList. Add and SetValue overwrite an existing name or insert a new one at
' the insertion point the search reports, and Remove deletes from both lists at once. Typed reads
' go through GetValue, which falls back to a default when an entry is missing, holds Nothing or
' cannot be converted.
Imports CALNENIX.Interfaces

Namespace Common
    Public Class ApplicationContext
        Inherits System.Collections.CollectionBase
        Implements IApplicationContext

        ''' <summary>
        ''' Compares names ignoring case, so "language" and "Language" address the same entry.
        ''' </summary>
        Private _Comparer As System.Collections.CaseInsensitiveComparer
        ''' <summary>
        ''' Names in the same order as InnerList, kept sorted by _Comparer, which the BinarySearch
        ''' in IndexOf requires.
        ''' </summary>
        Private _Index As System.Collections.ArrayList
        Private val_UserId As String

        Public Sub New(ByVal userId As String)
            val_UserId = userId
            _Index = New System.Collections.ArrayList()
            _Comparer = New System.Collections.CaseInsensitiveComparer()
            Me.InnerList.Clear()

            ' Each Add places its name at the sorted position, so the call order here does not
            ' matter: after these four calls the order is FaxEmailAddress, FaxName, Language,
            ' ReplyToEmailAddress.
            Add("Language", "", False, "LANGUAGE")
            Add("FaxEmailAddress", "", False, "")
            Add("FaxName", "", False, "")
            Add("ReplyToEmailAddress", "", False, "")
        End Sub

        Default Public ReadOnly Property Item(ByVal Name As String) As IApplicationContextItem Implements IApplicationContext.Item
            Get
                ' An unknown name gives a negative index from IndexOf, which the integer overload
                ' turns into Nothing rather than an exception.
                Return CType(Me.Item(Me.IndexOf(Name)), IApplicationContextItem)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal Index As Integer) As IApplicationContextItem
            Get
                ' Out-of-range indexes, including the negative results of IndexOf, return Nothing.
                If Index >= 0 And Index < InnerList.Count Then
                    Return CType(InnerList.Item(Index), IApplicationContextItem)
                Else
                    Return Nothing
                End If
            End Get
        End Property

        Public Function Contains(ByVal Name As String) As Boolean Implements IApplicationContext.Contains
            Return (Me.IndexOf(Name) >= 0)
        End Function

        Public Sub Add(ByVal Name As String, ByVal Value As Object, _
          Optional ByVal UseInQuery As Boolean = False, Optional ByVal ColumnName As String = "") _
          Implements IApplicationContext.Add
            Dim index As Integer
            index = IndexOf(Name)
            ' An existing name, matched without regard to case, only has its value replaced; the
            ' stored spelling and the UseInQuery and ColumnName arguments of this call are not
            ' applied.
            If index >= 0 Then
                CType(Me.InnerList.Item(index), IApplicationContextItem).Value = Value
            Else
                ' BinarySearch returns the bitwise complement of the insertion point for a missing
                ' name, and Not recovers it. For example, with FaxEmailAddress and Language
                ' present, FaxName yields -2 and Not(-2) = 1, placing it between them.
                index = Not (index)
                Dim ee As IApplicationContextItem = New ApplicationContextItem(Name, Value, UseInQuery, ColumnName)
                ' Both lists receive the same index, so positions stay aligned and _Index stays
                ' sorted.
                InnerList.Insert(index, ee)
                _Index.Insert(index, Name)
            End If
        End Sub

        Public Sub Remove(ByVal Name As String) Implements IApplicationContext.Remove

            ' A name that is not present is ignored.
            Dim idx As Integer = IndexOf(Name)
            If idx >= 0 Then
                Dim removedItem As IApplicationContextItem = CType(InnerList.Item(idx), IApplicationContextItem)
                ' Removing at the same position from both lists keeps them aligned.
                InnerList.RemoveAt(idx)
                _Index.RemoveAt(idx)
            End If
        End Sub

        ''' <summary>
        ''' Reads an entry and converts it according to TypeCode using Visual Basic conversion
        ''' rules; a TypeCode without a case returns the raw value.
        ''' </summary>
        Private Function GetValue(ByVal Name As String, _
         Optional ByVal TypeCode As System.TypeCode = System.TypeCode.String, _
         Optional ByVal DefaultValue As Object = Nothing) As Object

            Dim value As IApplicationContextItem
            value = Me(Name)

            ' A missing entry and an entry whose value is Nothing both yield DefaultValue.
            If value Is Nothing Then
                Return DefaultValue
            End If

            If value.Value Is Nothing Then
                Return DefaultValue
            End If

            Try
                Select Case TypeCode
                    Case TypeCode.String
                        Return CType(value.Value, String)
                    Case TypeCode.Boolean
                        Return CType(value.Value, Boolean)
                    Case TypeCode.Int16
                        Return CType(value.Value, Int16)
                    Case TypeCode.Int32
                        Return CType(value.Value, Int32)
                    Case TypeCode.Int64
                        Return CType(value.Value, Int64)
                    Case TypeCode.DateTime
                        Return CType(value.Value, DateTime)
                    Case Else
                        Return value.Value
                End Select
            Catch ex As System.Exception
                Return DefaultValue
            End Try
        End Function

        ''' <summary>
        ''' Works like Add, except that a new entry always gets the default UseInQuery and
        ''' ColumnName arguments.
        ''' </summary>
        Private Sub SetValue(ByVal Name As String, ByVal Value As Object)
            Dim index As Integer
            index = IndexOf(Name)
            If index >= 0 Then
                CType(Me.InnerList.Item(index), IApplicationContextItem).Value = Value
            Else
                Add(Name, Value, False, "")
            End If
        End Sub

        Public Function IndexOf(ByVal Name As String) As Integer Implements IApplicationContext.IndexOf
            ' Recreates the name list and comparer if the list is absent; searching an empty list
            ' returns -1, the complement of insertion point 0.
            If (Me._Index Is Nothing) Then
                _Index = New System.Collections.ArrayList()
                _Comparer = New System.Collections.CaseInsensitiveComparer()
            End If
            Return _Index.BinarySearch(Name, _Comparer)
        End Function

        Public Property Language() As String Implements IApplicationContext.Language
            Get
                ' The constructor stores a value that is not Nothing under Language, so this
                ' returns that stored value; "EN" comes back only after the entry is removed or
                ' set to Nothing.
                Return GetValue("Language", System.TypeCode.String, "EN")
            End Get
            Set(ByVal Value As String)
                SetValue("Language", Value)
            End Set
        End Property

        Public ReadOnly Property UserId() As String Implements IApplicationContext.UserId
            Get
                ' Fixed at construction; there is no setter.
                Return val_UserId
            End Get
        End Property

    End Class
End Namespace
