' Issue objects record a broken rule on a business object and carry the key that issue collections
' use to replace or remove them. MakeKey joins the object's Guid, the concrete issue type's full
' name and a caller key, so one issue type can hold one issue per key on each object. The
' constructors chain: the two-argument one builds the key and takes default texts from the
' concrete class's ValidationIssueAttribute, and the five-argument one sets severity, reference
' and the response flag. The two message constructors then overwrite Message, either formatted
' from Parameters or from AppMessages.GetMessage. YesNoIssue chains through these with Warning
' severity and ResponseRequired True, then fills Responses with Yes and No.
Imports System.Reflection
Imports CALNENIX.API.Core.ValidationIssues

Namespace Core.Validation

    ''' <summary>
    ''' A rule broken on a business object (or on a collection, with no object). An issue is filed
    ''' under the key "{object Guid}:{issue class full name}:{key}", the same text the issue classes'
    ''' GetKey functions build, so adding it again replaces it and removing by that key clears it.
    ''' Caption and message come from the class's ValidationIssue attribute unless the constructor
    ''' gives them.
    ''' </summary>
    <Serializable()>
    Public MustInherit Class IssueBase

        ''' <summary>
        ''' Not serialized, so after binary deserialization BusinessObject is Nothing, while Key
        ''' still holds the Guid text captured at construction.
        ''' </summary>
        <NonSerialized()> Private ReadOnly _BusinessObject As IBusinessObject
        Private ReadOnly _Key As String
        ''' <summary>
        ''' Error is what the one- and two-argument constructors leave in place, since only the
        ''' longer ones set severity.
        ''' </summary>
        Private _Severity As IssueSeverityEnum = IssueSeverityEnum.Error
        Private _Reference As Object
        Private _ResponseRequired As Boolean
        ''' <summary>
        ''' These start empty rather than Nothing and stay so wherever the attribute leaves a value
        ''' Nothing.
        ''' </summary>
        Private _Caption As String = String.Empty
        Private _Message As String = String.Empty
        Private _Subsystem As String = String.Empty
        ''' <summary>
        ''' Each issue gets its own empty list; YesNoIssue fills it, and other subclasses add to it
        ''' themselves.
        ''' </summary>
        Private ReadOnly _Responses As New IssueResponses

        Protected Sub New(ByVal BusinessObject As IBusinessObject)
            ' An empty key leaves one slot per issue type and object, the key ending in a colon.
            Me.New(BusinessObject, String.Empty)
        End Sub

        Protected Sub New(ByVal BusinessObject As IBusinessObject, ByVal Key As String)
            _BusinessObject = BusinessObject
            ' Me.GetType() yields the concrete subclass even inside the base constructor, so two
            ' subclasses on the same object and key still get different keys.
            _Key = MakeKey(BusinessObject, Me.GetType(), Key)
            ' Passing False means only an attribute on the concrete class counts, so a subclass of
            ' an attributed issue class keeps empty texts unless it carries its own attribute.
            Dim Attribute As ValidationIssueAttribute = CType(System.Attribute.GetCustomAttribute(Me.GetType(), GetType(ValidationIssueAttribute), False), ValidationIssueAttribute)
            If Attribute IsNot Nothing Then
                ' Each text is copied only when set, so an attribute can give a caption alone and
                ' leave the message empty.
                If Attribute.Caption IsNot Nothing Then _Caption = Attribute.Caption
                If Attribute.Message IsNot Nothing Then _Message = Attribute.Message
                If Attribute.Subsystem IsNot Nothing Then _Subsystem = Attribute.Subsystem
            End If
        End Sub

        Protected Sub New(ByVal BusinessObject As IBusinessObject, ByVal Key As String, ByVal Severity As IssueSeverityEnum, ByVal Reference As Object, ByVal ResponseRequired As Boolean)
            ' The attribute defaults are applied in the chained call, before these three fields
            ' are set.
            Me.New(BusinessObject, Key)
            _Severity = Severity
            _Reference = Reference
            _ResponseRequired = ResponseRequired
        End Sub

        ''' <summary>
        ''' Message is a format filled with Parameters when any are given.
        ''' </summary>
        Protected Sub New(ByVal BusinessObject As IBusinessObject, ByVal Key As String, ByVal Severity As IssueSeverityEnum, ByVal Reference As Object, ByVal ResponseRequired As Boolean, ByVal Message As String, ByVal ParamArray Parameters() As Object)
            Me.New(BusinessObject, Key, Severity, Reference, ResponseRequired)
            ' With no extra arguments the ParamArray is empty, so Message is kept as it is and its
            ' braces are not read as placeholders. For example, "Order {0} is late" with 42 gives
            ' "Order 42 is late", while a placeholder past the last argument makes String.Format
            ' throw FormatException.
            If Parameters IsNot Nothing AndAlso Parameters.Length > 0 Then
                _Message = String.Format(Message, Parameters)
            Else
                ' This replaces any attribute message, even when Message is Nothing or empty.
                _Message = Message
            End If
        End Sub

        ''' <summary>
        ''' The message is the application message Number of Subsystem.
        ''' </summary>
        Protected Sub New(ByVal BusinessObject As IBusinessObject, ByVal Key As String, ByVal Severity As IssueSeverityEnum, ByVal Reference As Object, ByVal ResponseRequired As Boolean, ByVal Subsystem As String, ByVal MessageNumber As Integer, ByVal ParamArray Parameters() As String)
            Me.New(BusinessObject, Key, Severity, Reference, ResponseRequired)
            ' The Subsystem given here takes the place of any Subsystem from the attribute.
            _Subsystem = Subsystem
            _Message = AppMessages.GetMessage(Subsystem, MessageNumber, Parameters)
        End Sub

        ''' <summary>
        ''' The key an issue of IssueType on BusinessObject is filed under.
        ''' </summary>
        Public Shared Function MakeKey(ByVal BusinessObject As IBusinessObject, ByVal IssueType As Type, ByVal Key As String) As String
            Dim ObjectPart As String = String.Empty
            ' With no object, as for an issue on a collection, the key begins with a colon, giving
            ' ":{type full name}:{key}".
            If BusinessObject IsNot Nothing Then ObjectPart = BusinessObject.Guid.ToString()
            ' For example, on object {guid} with type Ns.MissingName and key "Name", the result is
            ' "{guid}:Ns.MissingName:Name".
            Return String.Format("{0}:{1}:{2}", ObjectPart, IssueType.FullName, Key)
        End Function

        Public ReadOnly Property BusinessObject As IBusinessObject
            Get
                Return _BusinessObject
            End Get
        End Property

        Public ReadOnly Property Key As String
            Get
                Return _Key
            End Get
        End Property

        Public Property Severity As IssueSeverityEnum
            Get
                Return _Severity
            End Get
            Set(ByVal value As IssueSeverityEnum)
                _Severity = value
            End Set
        End Property

        Public Property Reference As Object
            Get
                Return _Reference
            End Get
            Set(ByVal value As Object)
                _Reference = value
            End Set
        End Property

        Public Property ResponseRequired As Boolean
            Get
                Return _ResponseRequired
            End Get
            Set(ByVal value As Boolean)
                _ResponseRequired = value
            End Set
        End Property

        Public Property Caption As String
            Get
                Return _Caption
            End Get
            Set(ByVal value As String)
                _Caption = value
            End Set
        End Property

        ''' <summary>
        ''' This is overridable, and ToString reads the property, so an override also changes what
        ''' ToString returns.
        ''' </summary>
        Public Overridable Property Message As String
            Get
                Return _Message
            End Get
            Set(ByVal value As String)
                _Message = value
            End Set
        End Property

        Public ReadOnly Property Subsystem As String
            Get
                Return _Subsystem
            End Get
        End Property

        Public ReadOnly Property Responses As IssueResponses
            Get
                Return _Responses
            End Get
        End Property

        Public Overrides Function ToString() As String
            Return Message
        End Function

    End Class

    ''' <summary>
    ''' An issue answered Yes or No; both responses are there from the start, their texts taken from
    ''' the class's ValidationIssueOption attributes where it has them.
    ''' </summary>
    <Serializable()>
    Public MustInherit Class YesNoIssue
        Inherits IssueBase

        Protected Sub New(ByVal BusinessObject As IBusinessObject, Optional ByVal Key As String = "", Optional ByVal Reference As Object = Nothing)
            ' Severity Warning and ResponseRequired True are fixed here; callers choose only the
            ' key and the reference.
            MyBase.New(BusinessObject, Key, IssueSeverityEnum.Warning, Reference, True)
            ' This runs after the base constructor, so the attribute texts are already set and
            ' Responses exists.
            AddYesNoResponses()
        End Sub

        Protected Sub New(ByVal BusinessObject As IBusinessObject, ByVal Key As String, ByVal Reference As Object, ByVal Subsystem As String, ByVal MessageId As Integer, ByVal ParamArray Parameters() As String)
            MyBase.New(BusinessObject, Key, IssueSeverityEnum.Warning, Reference, True, Subsystem, MessageId, Parameters)
            AddYesNoResponses()
        End Sub

        Private Sub AddYesNoResponses()
            Dim Captions As New Dictionary(Of StandardResponseEnum, String)
            Captions(StandardResponseEnum.Yes) = "Yes"
            Captions(StandardResponseEnum.No) = "No"
            ' False limits the search to the concrete class; an option whose code is neither Yes
            ' nor No fails ContainsKey and is ignored.
            For Each [Option] As ValidationIssueOptionAttribute In Me.GetType().GetCustomAttributes(GetType(ValidationIssueOptionAttribute), False)
                If Captions.ContainsKey([Option].Response) Then Captions([Option].Response) = [Option].Caption
            Next
            ' Yes is added before No, so it sits at index 0; both carry a Nothing value, and no
            ' default response is set.
            Responses.Add(New IssueResponse(StandardResponseEnum.Yes, Nothing, Captions(StandardResponseEnum.Yes)))
            Responses.Add(New IssueResponse(StandardResponseEnum.No, Nothing, Captions(StandardResponseEnum.No)))
        End Sub

    End Class

End Namespace
