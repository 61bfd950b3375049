' Defines a value for one numbered GL account segment, with its description and active flag, and
' the collection that holds such values. Each detail points back to its IGLAccountStructure. Fill
' loads details by OrganizationId, SegmentNumber and SegmentValue.
Imports System.Data.Common
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo
Imports System.Data.OleDb
Imports CALNENIX.API.AccountingInfo
Imports CALNENIX.API.OrderInfo
Imports CALNENIX.API.GiftMembershipInfo
Namespace GeneralLedgerInfo

    Public Interface IGLAccountDetail
        Inherits IBusinessObject


        Property OrganizationId() As String

        Property SegmentNumber() As Long

        Property SegmentValue() As String

        Property SegmentValueDescription() As String

        Property ActiveFlag() As Boolean

        ReadOnly Property AddedBy() As String

        ReadOnly Property AddedOn() As Date

        ReadOnly Property ChangedBy() As String

        ReadOnly Property ChangedOn() As Date

        ReadOnly Property ConcurrencyId() As Long

        ''' <summary>
        ''' This read-only link leads to the IGLAccountStructure for the segment. That structure in
        ''' turn lists these details through its Details property.
        ''' </summary>
        ReadOnly Property GLAccountStructure() As IGLAccountStructure

    End Interface

    Public Interface IGLAccountDetails
        Inherits IBusinessObjectCollection


        Default ReadOnly Property Item(ByVal nIndex As Integer) As IGLAccountDetail

        Function CreateNew() As IGLAccountDetail

        Function AddNew() As IGLAccountDetail

        Function Add(ByVal Item As IGLAccountDetail) As Integer

        Sub Remove(ByVal Item As IGLAccountDetail)

        ''' <summary>
        ''' SegmentNumber is passed as a Long, matching the Long type of the property on both the
        ''' detail and the structure.
        ''' </summary>
        Sub Fill(ByVal OrganizationId As String, ByVal SegmentNumber As Long, ByVal SegmentValue As String)

    End Interface

End Namespace
