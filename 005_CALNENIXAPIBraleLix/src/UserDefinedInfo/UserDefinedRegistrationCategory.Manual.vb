Namespace UserDefinedInfo

Partial Public Class UserDefinedRegistrationCategory

    ''' <summary>
    ''' True when this category is manual and another manual category of its collection (the customer's
    ''' categories) has a period overlapping its own. An empty end date leaves a period open.
    ''' </summary>
    Private Function IsMultipleManualCategoriesExists() As Boolean
        If Not ManualFlag OrElse Container Is Nothing Then Return False
        For Each Other As UserDefinedRegistrationCategory In Container
            If Other Is Me OrElse Not Other.ManualFlag Then Continue For
            Dim StartsBeforeOtherEnds As Boolean = Other.EndDate = Date.MinValue OrElse BeginDate <= Other.EndDate
            Dim OtherStartsBeforeThisEnds As Boolean = EndDate = Date.MinValue OrElse Other.BeginDate <= EndDate
            If StartsBeforeOtherEnds AndAlso OtherStartsBeforeThisEnds Then Return True
        Next
        Return False
    End Function

End Class

End Namespace
