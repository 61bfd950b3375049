' Holds one named context value; the name is fixed at construction and only the value can change.
Imports CALNENIX.Interfaces

Namespace Common
    Public Class ApplicationContextItem
        Implements CALNENIX.Interfaces.IApplicationContextItem

        Private _Name As String
        Private _Value As Object


        ''' <summary>
        ''' Starts with an empty string as the value and the defaults for the remaining arguments.
        ''' </summary>
        Public Sub New(ByVal Name As String)
            Me.New(Name, String.Empty, False, String.Empty)
        End Sub

        Public Sub New(ByVal Name As String, ByVal Value As Object, _
          Optional ByVal UseInQuery As Boolean = False, Optional ByVal ColumnName As String = "")
            _Name = Name
            _Value = Value
        End Sub

        Public ReadOnly Property Name() As String Implements IApplicationContextItem.Name
            Get
                Return _Name
            End Get
        End Property

        Public Property Value() As Object Implements IApplicationContextItem.Value
            Get
                Return _Value
            End Get
            Set(ByVal Value As Object)
                ' IsNot compares references, so assigning the same object again is skipped; a
                ' separately boxed number is a different object and is assigned even when equal.
                If Value IsNot _Value Then
                    _Value = Value
                End If
            End Set
        End Property

    End Class
End Namespace
