' Declares facility order detail options and their collection. Unlike the food collection, Fill
' here takes a single FacilityOrderDetailOptionId. Each option still records the OrderNumber and
' OrderLineNumber it belongs to, together with a requirement code and subcode.
Imports CALNENIX.API.Core

Namespace FacilityInfo

    Public Interface IFacilityOrderDetailOptions
        Inherits IBusinessObjectCollection

        Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IFacilityOrderDetailOption
        Function CreateNew() As IFacilityOrderDetailOption
        Overloads Function AddNew() As IFacilityOrderDetailOption
        Overloads Function Add(ByVal Item As IFacilityOrderDetailOption) As Integer
        Overloads Sub Remove(ByVal Item As IFacilityOrderDetailOption)

        Overloads Sub Fill(ByVal FacilityOrderDetailOptionId As Long)

    End Interface

    Public Interface IFacilityOrderDetailOption
        Inherits IBusinessObject


        ''' <summary>
        ''' Written without parentheses, this property declaration means the same in Visual Basic as
        ''' the forms with empty parentheses below it.
        ''' </summary>
        Property FacilityOrderDetailOptionId As Long
        Property OrderNumber() As String
        Property OrderLineNumber() As Integer
        Property RequirementCode() As ICode
        Property RequirementCodeString() As String

        Property RequirementSubcode() As ICode
        Property RequirementSubcodeString() As String
        Property Comments() As String

        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
        Property Quantity() As Long
        ''' <summary>
        ''' DateTime is the same type as the Date used by the other interfaces, so values pass
        ''' between them without conversion.
        ''' </summary>
        Property OptionBeginDate() As DateTime
        Property OptionEndDate() As DateTime
        Property SetupDate() As DateTime
        Property TeardownDate() As DateTime
    End Interface
End Namespace
