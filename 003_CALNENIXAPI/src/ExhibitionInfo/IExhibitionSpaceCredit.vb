' Declares the typed contract for exhibition space credit records and their collection. The
' collection narrows the inherited Item, AddNew, Add and Remove to IExhibitionSpaceCredit. It adds
' Fill, which takes the same Long that each item exposes as ExhibitionSpaceCreditId. Each credit
' holds an order reference and a second, linked order reference, and reaches an IOrderDetail
' through the read-only LinkedOrderDetail.
Imports CALNENIX.API.Core

Namespace ExhibitionInfo

    Public Interface IExhibitionSpaceCredits
        Inherits IBusinessObjectCollection

        Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IExhibitionSpaceCredit
        Function CreateNew() As IExhibitionSpaceCredit
        Overloads Function AddNew() As IExhibitionSpaceCredit
        Overloads Function Add(ByVal Item As IExhibitionSpaceCredit) As Integer
        Overloads Sub Remove(ByVal Item As IExhibitionSpaceCredit)

        Overloads Sub Fill(ByVal ExhibitionSpaceCreditId As Long)

    End Interface

    Public Interface IExhibitionSpaceCredit
        Inherits IBusinessObject

        Property ExhibitionSpaceCreditId() As Long
        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        Property MasterCustomerId() As String
        Property SubCustomerId() As Integer
        Property OrderNumber() As String
        Property OrderLineNumber() As Integer
        Property ShowCode() As String
        Property LinkedOrderNumber() As String
        Property LinkedOrderLineNumber() As Integer
        Property LinkedShowCode() As String
        ''' <summary>
        ''' ActionCode and ActionCodeString are declared as a pair, one as ICode and one as String,
        ''' and both have setters; the interface itself does not tie the two together.
        ''' </summary>
        Property ActionCode() As ICode
        Property ActionCodeString() As String
        Property CreditAmount() As Decimal
        Property TransactionDate() As Date
        Property ARTransactionFlag() As Boolean

        ''' <summary>
        ''' The audit members and ConcurrencyId have no setter here, so code that holds only this
        ''' interface cannot write them.
        ''' </summary>
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long

        Property Comments() As String
        ReadOnly Property LinkedOrderDetail() As CALNENIX.API.OrderInfo.IOrderDetail

    End Interface

End Namespace
