' Two member-less interfaces that mark receipt lists as business object collections.
Imports CALNENIX.API.Core

Namespace AccountingInfo

    Public Interface IReceiptDetails
        Inherits IBusinessObjectCollection
    End Interface

    Public Interface IReceiptReversals
        Inherits IBusinessObjectCollection
    End Interface

End Namespace
