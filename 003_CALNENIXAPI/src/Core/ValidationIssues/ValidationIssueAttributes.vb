Namespace Core.ValidationIssues

    ''' <summary>
    ''' The caption and message an issue class shows unless its constructor sets others.
    ''' </summary>
    <AttributeUsage(AttributeTargets.Class, AllowMultiple:=False, Inherited:=False)>
    Public NotInheritable Class ValidationIssueAttribute
        Inherits Attribute

        Public Property Name As String
        Public Property Caption As String
        Public Property Message As String
        Public Property Subsystem As String

    End Class

    ''' <summary>
    ''' One answer an issue class offers: its code and its text.
    ''' </summary>
    <AttributeUsage(AttributeTargets.Class, AllowMultiple:=True, Inherited:=False)>
    Public NotInheritable Class ValidationIssueOptionAttribute
        Inherits Attribute

        Private ReadOnly _Response As Validation.StandardResponseEnum
        Private ReadOnly _Caption As String

        Public Sub New(ByVal Response As Validation.StandardResponseEnum, ByVal Caption As String)
            _Response = Response
            _Caption = Caption
        End Sub

        Public ReadOnly Property Response As Validation.StandardResponseEnum
            Get
                Return _Response
            End Get
        End Property

        Public ReadOnly Property Caption As String
            Get
                Return _Caption
            End Get
        End Property

    End Class

End Namespace
