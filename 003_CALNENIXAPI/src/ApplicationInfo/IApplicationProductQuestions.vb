Imports CALNENIX.API.Core
Imports CALNENIX.API.ProductInfo

Namespace ApplicationInfo

    ''' <summary>
    ''' Collection of product questions. Item is addressed by Integer position, but Fill and Move
    ''' take the Long ApplicationProductQuestionId, so a list index must not be passed to them.
    ''' </summary>
    Public Interface IApplicationProductQuestions
        Inherits Core.IBusinessObjectCollection

        ReadOnly Property Item(
            ByVal nIndex As Integer
        ) As IApplicationProductQuestion

        Function CreateNew() As IApplicationProductQuestion
        Function AddNew() As IApplicationProductQuestion
        Function Add(
            ByVal Item As IApplicationProductQuestion
        ) As Integer

        Sub Remove(
            ByVal Item As IApplicationProductQuestion
        )

        ''' <summary>
        ''' The argument is the Long id of a product question, not an index into this collection.
        ''' </summary>
        Sub Fill(
            ByVal ApplicationProductQuestionId As Long
        )

        ''' <summary>
        ''' True for MoveUp moves the question up and False moves it down. The question is named by
        ''' its Id, not by its position in the list.
        ''' </summary>
        Sub Move(
            ByVal ApplicationProductQuestionId As Long,
            ByVal MoveUp As Boolean
        )

    End Interface

    ''' <summary>
    ''' Links an application question to a product through the Long ids ApplicationQuestionId and
    ''' ProductId. QuestionInfo and ProductInfo are read-only views of the linked records.
    ''' ActiveFlag and IsValidationCodesRequired are read-only, while StartDate and EndDate are
    ''' settable. ApplicationQuestionCode is settable here but read-only on
    ''' IApplicationQuestionAnswer. ConcurrencyId is a String here, not the Long used by parameter
    ''' and postal code records, so do not compare it as a number.
    ''' </summary>
    Public Interface IApplicationProductQuestion
        Inherits IBusinessObject

#Region " Public Interface "

#Region " Properties "

        ''' <summary>
        ''' Gets/Sets the Id of the application question 
        ''' associated with this product question.
        ''' </summary>
        Property ApplicationQuestionId() As Long

        ''' <summary>
        ''' Gets/Sets the Id of the product 
        ''' associated with this product question.
        ''' </summary>
        Property ProductId() As Long

        ''' <summary>
        ''' Gets/Sets the Question Category Code of the product 
        ''' question.
        ''' </summary>
        Property QuestionCategoryCode() As ICode

        ''' <summary>
        ''' Gets/Sets the Question Category Code string of 
        ''' the product question.
        ''' </summary>
        Property QuestionCategoryCodeString() As String


        ''' <summary>
        ''' Gets/Sets the question text of the product question.  
        ''' </summary>
        Property QuestionText() As String

        ''' <summary>
        ''' Gets/Sets the sort order of the product question.
        ''' </summary>
        Property SortOrder() As Long

        ''' <summary>
        ''' Gets/Sets the AnswerRequiredFlag of the product question.
        ''' </summary>
        Property AnswerRequiredFlag() As Boolean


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

        ''' <summary>
        ''' Gets/Sets the Start Date of the product question.
        ''' </summary>
        Property StartDate() As DateTime

        ''' <summary>
        ''' Gets/Sets the End Date of the product question.
        ''' </summary>
        Property EndDate() As DateTime

        ''' <summary>
        ''' Gets/Sets the Allow Multiple answers Flag.
        ''' </summary>
        Property AllowMultipleAnswersFlag() As Boolean

        ''' <summary>
        ''' Gets the Active Flag for this record.
        ''' </summary>
        ReadOnly Property ActiveFlag() As Boolean

        ''' <summary>
        ''' Gets/Sets the AnswerTypeCode.
        ''' </summary>
        Property AnswerTypeCode() As ICode

        ''' <summary>
        ''' Gets/Sets the AnswerTypeCode string.
        ''' </summary>
        Property AnswerTypeCodeString() As String

        ''' <summary>
        ''' Gets/Sets the AnswerValidationCode.
        ''' </summary>
        Property AnswerValidationCode() As ICode

        ''' <summary>
        ''' Gets/Sets the AnswerValidationCode string.
        ''' </summary>
        Property AnswerValidationCodeString() As String

        ''' <summary>
        ''' Gets/Sets the DefaultAnswerSubcode. 
        ''' </summary>
        Property DefaultAnswerSubcode() As ICode

        ''' <summary>
        ''' Gets/Sets the DefaultAnswerSubcode string. 
        ''' </summary>
        Property DefaultAnswerSubcodeString() As String


        '''<summary>
        ''' Gets the application question Information.
        ''' </summary>
        ReadOnly Property QuestionInfo() As IApplicationQuestion

        ''' <summary>
        ''' Gets/Sets the Application Product Question Id.
        ''' </summary>
        Property ApplicationProductQuestionId() As Long

        ''' <summary>
        ''' Gets/Sets the application question code.
        ''' </summary>
        Property ApplicationQuestionCode() As String

        ''' <summary>
        ''' Gets/Sets the Presentation code.
        ''' </summary>
        Property PresentationCode() As ICode

        ''' <summary>
        ''' Gets/Sets the Presentation code string. 
        ''' </summary>
        Property PresentationCodeString() As String


        '''<summary>
        ''' Gets the product information.
        ''' </summary>
        ReadOnly Property ProductInfo() As IProduct

        '''<summary>
        ''' Gets the is validation code required status. 
        ''' </summary>
        ReadOnly Property IsValidationCodesRequired() As Boolean

        ''' <summary>
        ''' Gets/Sets the rate structure.
        ''' </summary>
        Property RateStructure() As ICode

        ''' <summary>
        ''' Gets/Sets the rate structure string.
        ''' </summary>
        Property RateStructureString() As String


#End Region

#End Region

    End Interface

End Namespace
