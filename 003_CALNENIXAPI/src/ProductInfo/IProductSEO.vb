' Declares the page metadata kept for one product: URL mask, title, description, keywords and a
' Twitter username. Audit stamps are DateTime values and ConcurrencyId is a String. The Metadata
' list holds extra name and content pairs.
Imports CALNENIX.API.Core

Namespace ProductInfo
    Public Interface IProductSEO
        Inherits IBusinessObject

        Property ProductId As Long
        Property PageUrlMask As String
        Property TitleContent As String
        Property DescriptionContent As String
        Property KeywordsContent As String
        Property TwitterUsername As String

        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn As DateTime
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn As DateTime
        ReadOnly Property ConcurrencyId As String

        ReadOnly Property Metadata As IProductSEOMetadataList
   End Interface

End Namespace
