' Describes a product directory entry with two search terms, each a type code in ICode and String
' form plus the term text, and a read-only ICalmedorWebProductViewList listing.
Imports CALNENIX.API.Core
Imports CALNENIX.API.WebInfo

Namespace ProductInfo
Public Interface IProductDirectory

    Inherits IBusinessObject
    Property ProductDirectoryId As Long
    Property SearchTerm1typeCode As Core.ICode

    Property SearchTerm1typeCodeString As String
    Property SearchTerm1 As String
    Property SearchTerm2typeCode As Core.ICode

    Property SearchTerm2typeCodeString As String
    Property SearchTerm2 As String

    Property Description As String
    ReadOnly Property AddedBy As String
    ReadOnly Property AddedOn As Date
    ReadOnly Property ChangedBy As String
    ReadOnly Property ChangedOn As Date
    ''' <summary>
    ''' ConcurrencyId is Decimal here, whereas sibling records use Long, so shared code must convert
    ''' it.
    ''' </summary>
    ReadOnly Property ConcurrencyId As Decimal
    ReadOnly Property ProductListing As ICalmedorWebProductViewList


End Interface
End Namespace
