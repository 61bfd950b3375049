' Declares ISUB670SkippedRecords and ISUB671SkippedRecords, interfaces that add no members to
' IBusinessObject.
Imports CALNENIX.API.Core

Namespace SubscriptionInfo

    Public Interface ISUB670SkippedRecords
        Inherits IBusinessObject
    End Interface

    Public Interface ISUB671SkippedRecords
        Inherits IBusinessObject
    End Interface

End Namespace
