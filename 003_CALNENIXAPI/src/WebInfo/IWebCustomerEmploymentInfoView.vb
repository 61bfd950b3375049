' Declares a get-only view of a customer's employment relationship. It combines the customer's own
' contact data with the related party's key, the relationship and reciprocal codes, dates, and job
' details. Two String/Integer customer keys appear: the customer's own and the related one.
' IWebCustomerEmploymentInfoViewList.Fill takes them in that order.
Namespace WebInfo

    Public Interface IWebCustomerEmploymentInfoView
        Inherits Core.IBusinessObject
        ReadOnly Property MasterCustomerId() As String
        ReadOnly Property SubCustomerId() As Integer
        ReadOnly Property OrganizationId() As String
        ReadOnly Property OrganizationUnitId() As String
        ReadOnly Property LabelName() As String
        ReadOnly Property SearchName() As String
        ReadOnly Property PrimaryPhone() As String
        ReadOnly Property PrimaryFax() As String
        ReadOnly Property PrimaryEmailAddress() As String
        ReadOnly Property AllowEmailFlag() As Boolean
        ReadOnly Property PublishPrimaryEmailFlag() As Boolean
        ReadOnly Property CustomerRelationshipId() As Long
        ''' <summary>
        ''' RelationshipType is a plain String, while RelationshipCode and ReciprocalCode each come
        ''' as an ICode with a String twin.
        ''' </summary>
        ReadOnly Property RelationshipType() As String
        ReadOnly Property RelationshipCode() As Core.ICode
        ReadOnly Property RelationshipCodeString() As String
        ReadOnly Property ReciprocalCode() As Core.ICode
        ReadOnly Property ReciprocalCodeString() As String
        ''' <summary>
        ''' ReciprocalId and CustomerRelationshipId are both Long identifiers, kept apart from the
        ''' String/Integer customer keys.
        ''' </summary>
        ReadOnly Property ReciprocalId() As Long
        ReadOnly Property RelatedMasterCustomerId() As String
        ReadOnly Property RelatedSubCustomerId() As Integer
        ''' <summary>
        ''' BeginDate and EndDate are non-nullable Dates, so a missing end cannot be a null.
        ''' </summary>
        ReadOnly Property BeginDate() As Date
        ReadOnly Property EndDate() As Date
        ''' <summary>
        ''' PrimaryEmployerFlag and FullTimeFlag are plain Booleans, so a row has no unknown state
        ''' for either.
        ''' </summary>
        ReadOnly Property PrimaryEmployerFlag() As Boolean
        ReadOnly Property JobFunctionCode() As Core.ICode
        ReadOnly Property JobFunctionCodeString() As String
        ReadOnly Property SupervisorName() As String
        ReadOnly Property Address1() As String
        ReadOnly Property Address2() As String
        ReadOnly Property Address3() As String
        ReadOnly Property Address4() As String
        ReadOnly Property City() As String
        ReadOnly Property State() As String
        ReadOnly Property PostalCode() As String
        ReadOnly Property FormattedAddress() As String
        ReadOnly Property CompanyName() As String
        ReadOnly Property JobTitle() As String
        ReadOnly Property FullTimeFlag() As Boolean
    End Interface


End Namespace
