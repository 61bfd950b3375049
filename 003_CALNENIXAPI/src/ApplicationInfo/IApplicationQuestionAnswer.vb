Imports CALNENIX.API.Core

Namespace ApplicationInfo

    ''' <summary>
    ''' Collection of answers. Fill takes a single Long ApplicationQuestionAnswerId, not the
    ''' customer or the order the answer belongs to.
    ''' </summary>
    Public Interface IApplicationQuestionAnswers
        Inherits Core.IBusinessObjectCollection

        ReadOnly Property Item(
            ByVal nIndex As Integer
        ) As IApplicationQuestionAnswer

        Function CreateNew() As IApplicationQuestionAnswer
        Function AddNew() As IApplicationQuestionAnswer
        Function Add(
            ByVal Item As IApplicationQuestionAnswer
        ) As Integer

        Sub Remove(
            ByVal Item As IApplicationQuestionAnswer
        )

        ''' <summary>
        ''' Only the answer id narrows this call; the customer, order and product keys on the item
        ''' cannot be passed here.
        ''' </summary>
        Sub Fill(
            ByVal ApplicationQuestionAnswerId As Long
        )

    End Interface

    ''' <summary>
    ''' One customer answer to an application question. It is tied to the question by
    ''' ApplicationQuestionId, to a product by ProductId and ProductUniqueId, to a customer by
    ''' MasterCustomerId (String) and SubCustomerId (Int32), and to an order by OrderNumber (String)
    ''' and OrderLineNumber (Decimal). Keep OrderLineNumber as Decimal when copying it, because an
    ''' Integer would drop a value such as 1.5. ApplicationQuestionCode, QuestionResponse,
    ''' IsLastRecord and IsOnlyOneAnswerExists are read-only. ConcurrencyId is a String.
    ''' </summary>
    Public Interface IApplicationQuestionAnswer
        Inherits IBusinessObject

#Region " Public Interface "

#Region " Properties "

        ''' <summary>
        ''' Gets/Sets the application question answer Id.
        ''' </summary>
        Property ApplicationQuestionAnswerId() As Long

        ''' <summary>
        ''' Gets/Sets the application question Id.
        ''' </summary>
        Property ApplicationQuestionId() As Long

        ''' <summary>
        ''' Gets/Sets the Question Response Seq.
        ''' </summary>
        Property QuestionResponseSeq() As Long

        ''' <summary>
        ''' Gets/Sets the Id of the product 
        ''' associated with this answer.
        ''' </summary>
        Property ProductId() As Long

        ''' <summary>
        ''' Gets/Sets the Master Customer Id 
        ''' associated with this answer.
        ''' </summary>
        Property MasterCustomerId() As String

        ''' <summary>
        ''' Gets/Sets SubCustomerId.
        ''' </summary>
        Property SubCustomerId() As Int32

        ''' <summary>
        ''' Gets/Sets OrderNumber.
        ''' </summary>
        Property OrderNumber() As String

        ''' <summary>
        ''' Gets/Sets OrderLineNumber.
        ''' </summary>
        Property OrderLineNumber() As Decimal

        ''' <summary>
        ''' Gets/Sets question Text.
        ''' </summary>
        Property QuestionText() As String

        ''' <summary>
        ''' Gets/Sets answer Text.
        ''' </summary>
        Property AnswerText() As String

        ''' <summary>
        ''' Gets/Sets Answer Date.
        ''' </summary>
        Property AnswerDate() As DateTime

        ''' <summary>
        ''' Gets/Sets customer response date.
        ''' </summary>
        Property CustomerResponseDate() As DateTime

        ''' <summary>
        ''' Gets the Id of the user who added this record.
        ''' </summary>
        ReadOnly Property AddedBy() As String

        ''' <summary>
        ''' Get the date and time at which this current version of this record
        ''' was added.
        ''' </summary>
        ReadOnly Property AddedOn() As DateTime

        ''' <summary>
        ''' Get the Id of the user logged on when this current version of this 
        ''' record was saved.
        ''' </summary>
        ReadOnly Property ChangedBy() As String

        ''' <summary>
        ''' Get the date and time at which this current version of this record
        ''' was saved.
        ''' </summary>
        ReadOnly Property ChangedOn() As DateTime

        ''' <summary>
        ''' Get the concurrency Id of this record.
        ''' </summary>
        ReadOnly Property ConcurrencyId() As String

        ''' <summary>
        ''' Gets/Sets Answer Subcode.
        ''' </summary>
        Property AnswerSubcode() As String

        ''' <summary>
        ''' Gets/Sets the WorkFlow Id.
        ''' </summary>
        Property WorkflowId() As String


        ''' <summary>
        ''' Gets the Product Question Information.
        ''' </summary>
        ReadOnly Property ProductQuestion() As IApplicationProductQuestion


        ''' <summary>
        ''' Gets Question Response .
        ''' </summary>
        ReadOnly Property QuestionResponse() As String

        ''' <summary>
        ''' Gets ApplicationQuestionCode.
        ''' </summary>
        ReadOnly Property ApplicationQuestionCode() As String

        ''' <summary>
        ''' Gets/Sets ProductUniqueId.
        ''' </summary>
        Property ProductUniqueId() As Long

        ''' <summary>
        ''' Gets IsLastRecord.
        ''' </summary>
        ReadOnly Property IsLastRecord() As Boolean


        ''' <summary>
        ''' Gets IsOnlyOneAnswerExists.
        ''' </summary>
        ReadOnly Property IsOnlyOneAnswerExists() As Boolean


        ''' <summary>
        ''' Gets Question Description.
        ''' </summary>
        ReadOnly Property QuestionDescription() As String

        ''' <summary>
        ''' Gets/Sets the rate structure.
        ''' </summary>
        Property RateStructure() As ICode

        ''' <summary>
        ''' Gets/Sets the rate structure string.
        ''' </summary>
        Property RateStructureString() As String

        ''' <summary>
        ''' Gets the application question Information.
        ''' </summary>
        ReadOnly Property ApplicationQuestionInfo() As IApplicationQuestion

        ''' <summary>
        ''' Gets the AnswerSubCodeDescription.
        ''' </summary>
        ReadOnly Property AnswerSubCodeDescription() As String

#End Region

#End Region

    End Interface

End Namespace
