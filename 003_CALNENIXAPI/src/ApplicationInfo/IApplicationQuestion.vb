Imports CALNENIX.API.Core
Imports CALNENIX.API.ProductInfo

Namespace ApplicationInfo

    ''' <summary>
    ''' Collection of application questions. Fill and Move take the Long ApplicationQuestionId
    ''' rather than the Integer position used by Item.
    ''' </summary>
    Public Interface IApplicationQuestions
        Inherits Core.IBusinessObjectCollection

        ReadOnly Property Item(
            ByVal nIndex As Integer
        ) As IApplicationQuestion

        Function CreateNew() As IApplicationQuestion
        Function AddNew() As IApplicationQuestion
        Function Add(
            ByVal Item As IApplicationQuestion
        ) As Integer

        Sub Remove(
            ByVal Item As IApplicationQuestion
        )

        ''' <summary>
        ''' The argument is a question id, not a list index.
        ''' </summary>
        Sub Fill(
            ByVal ApplicationQuestionId As Long
        )

        ''' <summary>
        ''' True for MoveUp moves the question up and False moves it down. The question is named by
        ''' its Id.
        ''' </summary>
        Sub Move(
            ByVal ApplicationQuestionId As Long,
            ByVal MoveUp As Boolean
        )

    End Interface

    ''' <summary>
    ''' One application question for an organization and organization unit. QuestionProduct returns
    ''' the product questions under it, and each IApplicationProductQuestion points back through
    ''' QuestionInfo. AnswerTypeCode, AnswerValidationCode, DefaultAnswerSubcode,
    ''' AllowMultipleAnswersFlag, AnswerRequiredFlag, PresentationCode, SortOrder, StartDate and
    ''' EndDate each appear on both records as separate properties, so set the one the caller
    ''' actually reads. ActiveFlag is read-only, and ConcurrencyId is a String.
    ''' </summary>
    Public Interface IApplicationQuestion
        Inherits IBusinessObject

#Region " Public Interface "

#Region " Properties "

        ''' <summary>
        ''' Gets/Sets the application question Id.
        ''' </summary>
        Property ApplicationQuestionId() As Long

        ''' <summary>
        ''' Gets/Sets the application question code.
        ''' </summary>
        Property ApplicationQuestionCode() As String

        ''' <summary>
        ''' Gets/Sets the organization Id associated with this 
        ''' application question.
        ''' </summary>
        Property OrganizationId() As String

        ''' <summary>
        ''' Gets/Sets the organization unit Id associated with this 
        ''' application question.
        ''' </summary>
        Property OrganizationUnitId() As String

        ''' <summary>
        ''' Gets/Sets the question text associated with this 
        ''' application question.
        ''' </summary>
        Property QuestionText() As String

        ''' <summary>
        ''' Gets/Sets the sort order.
        ''' </summary>
        Property SortOrder() As Long

        ''' <summary>
        ''' Gets/Sets the Question Category Code of the 
        ''' question.
        ''' </summary>
        Property QuestionCategoryCode() As ICode

        ''' <summary>
        ''' Gets/Sets the Question Category Code string of 
        ''' the question.
        ''' </summary>
        Property QuestionCategoryCodeString() As String

        ''' <summary>
        ''' Gets/Sets the answer Type Code associated with this 
        ''' application question.
        ''' </summary>
        Property AnswerTypeCode() As ICode

        ''' <summary>
        ''' Gets/Sets the answer Type Code string associated with this 
        ''' application question.
        ''' </summary>
        Property AnswerTypeCodeString() As String


        ''' <summary>
        ''' Gets/Sets the Answer Validation Code  of this question. 
        ''' </summary>
        Property AnswerValidationCode() As ICode

        ''' <summary>
        ''' Gets/Sets the Answer Validation Code string of this question. 
        ''' </summary>
        Property AnswerValidationCodeString() As String


        ''' <summary>
        ''' Gets/Sets the Start Date of this question.
        ''' </summary>
        Property StartDate() As DateTime

        ''' <summary>
        ''' Gets/Sets the End Date of this question.
        ''' </summary>
        Property EndDate() As DateTime

        ''' <summary>
        ''' Gets the active Flag.
        ''' </summary>
        ReadOnly Property ActiveFlag() As Boolean


        ''' <summary>
        ''' Gets/Sets Answer required flag.
        ''' </summary>
        Property AnswerRequiredFlag() As Boolean

        ''' <summary>
        ''' Gets/Sets the Default answer subcode.
        ''' </summary>
        Property DefaultAnswerSubcode() As ICode

        ''' <summary>
        ''' Gets/Sets the Default answer subcode string.
        ''' </summary>
        Property DefaultAnswerSubcodeString() As String

        ''' <summary>
        ''' Gets/Sets AllowMultipleAnswersFlag.
        ''' </summary>
        Property AllowMultipleAnswersFlag() As Boolean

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
        ''' Gets/Sets the Subsystem code of the application.
        ''' </summary>
        Property Subsystem() As ICode

        ''' <summary>
        ''' Gets/Sets the Subsystem code string of the application.
        ''' </summary>
        Property SubsystemString() As String


        '''<summary>
        ''' Gets the Product Questions collection.
        ''' </summary>
        ReadOnly Property QuestionProduct() As IApplicationProductQuestions

        ''' <summary>
        ''' Gets/Sets the Presentation code.
        ''' </summary>
        Property PresentationCode() As ICode

        ''' <summary>
        ''' Gets/Sets the presentation code string.
        ''' </summary>
        Property PresentationCodeString() As String

#End Region

#End Region

    End Interface

End Namespace
