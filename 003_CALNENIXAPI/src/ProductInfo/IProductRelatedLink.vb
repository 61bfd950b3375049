' Declares one URL attached to a product. Its type, placement and subsystem codes come in ICode
' and String pairs, and it holds a label, description, path, web and active flags and a SortOrder,
' with MoveSortOrderUp and MoveSortOrderDown for reordering.
Imports CALNENIX.API.Core

Namespace ProductInfo
    Public Interface IProductRelatedLink
        Inherits IBusinessObject

        Property ProductRelatedLinkId As Long
        Property ProductId As Long
        Property UrlType As ICode
        Property UrlTypeString As String

        Property DisplayLabel As String
        Property Description As String
        Property UrlPath As String
        Property WebEnabledFlag As Boolean
        Property PlacementCode As ICode
        Property PlacementCodeString As String

        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn As Date
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn As Date
        ''' <summary>
        ''' ConcurrencyId is a String here, not the Long that most of the other product interfaces
        ''' use.
        ''' </summary>
        ReadOnly Property ConcurrencyId As String
        Property SortOrder As Integer
        Property ActiveFlag As Boolean
        Property Subsystem As ICode
        Property SubsystemString As String

        Sub MoveSortOrderDown()
        Sub MoveSortOrderUp()


    End Interface

End Namespace
