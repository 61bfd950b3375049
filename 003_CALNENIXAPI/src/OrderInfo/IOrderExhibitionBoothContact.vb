' Describes one contact on an exhibition booth order line. It holds the contact id, order keys,
' contact code, name, email, fax and phone, a master and sub customer id pair, and read-only audit
' and concurrency fields.
Imports CALNENIX.API.Core

Namespace OrderInfo
Public Interface IOrderExhibitionBoothContact
    Inherits IBusinessObject

    Property OrderExhibitionBoothContactId As Long
    Property OrderNumber As String
    Property OrderLineNumber As Integer
    Property ContactCode As ICode
    Property ContactCodeString As String
    Property ContactName As String
    Property ContactEmail As String
    Property ContactFax As String
    Property ContactPhone As String

    ReadOnly Property AddedBy As String
    ReadOnly Property AddedOn As DateTime
    ReadOnly Property ChangedBy As String
    ReadOnly Property ChangedOn As DateTime
    ReadOnly Property ConcurrencyId As Long

    ''' <summary>
    ''' ContactTypeList is a writable ICodeList that sits beside the single ContactCode.
    ''' OrderDetailInfo and MastCustSubCustID are read-only.
    ''' </summary>
    Property ContactTypeList As ICodeList
    ReadOnly Property OrderDetailInfo As IOrderDetail

    Property ContactType As String
    Property MasterCustomerId As String
    Property SubCustomerId As Integer
    ReadOnly Property MastCustSubCustID As String

End Interface
End Namespace
