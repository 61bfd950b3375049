' Declares the transcript settings attached to a product, an official transcript limit and a time
' limit on service, along with a typed collection. The collection's Fill takes only ProductId.
Imports CALNENIX.API.Core
Imports CALNENIX.API.ProductInfo

Namespace TranscriptInfo
    Public Interface ITranscriptProduct
        Inherits IBusinessObject
        Property ProductId As Long
        ''' <summary>
        ''' Both limits are plain Integers with no unit attached to them in the contract.
        ''' </summary>
        Property OfficialTranscriptLimit As Integer
        Property TimeLimitOnService As Integer

        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn As Date
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn As Date
        ReadOnly Property ConcurrencyId As Long

    End Interface

    Public Interface ITranscriptProducts
        Inherits IBusinessObjectCollection
        Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As ITranscriptProduct

        Function CreateNew() As ITranscriptProduct
        Function AddNew() As ITranscriptProduct
        Overloads Function Add(ByVal Item As ITranscriptProduct) As Integer
        Overloads Sub Remove(ByVal Item As ITranscriptProduct)

        ''' <summary>
        ''' ProductId is the only argument, as in ISubscriptionProducts.
        ''' </summary>
        Overloads Sub Fill(
            ByVal ProductId As Long
        )

    End Interface

End Namespace
