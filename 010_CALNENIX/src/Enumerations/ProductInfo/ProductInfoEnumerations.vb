Namespace Enumerations.ProductInfo

Public Class ProductInfoEnumerations

#Region "Invalid Date Error Types"

    ''' <summary>
    ''' Invalid date errors occur when a user enters a period of 
    ''' time to be associated with product information. The class 
    ''' of product information codes describes the different sets 
    ''' of product information defined by CALNENIX.  The assorted 
    ''' periods of time used in tracking product information map 
    ''' to two date ranges; when the product information is valid 
    '''  in the date range for the histories associated with 
    ''' product information.
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum InvalidDateissueType
        ' Dates occurring between a valid date range.
        DateGreaterThanEndDate
        DateLessThanPreviousBeginDate

        ' Date occurring outside of a valid range.
        DateLessThanProductAvailableDate

        ' Other potential errors.
        DateLessThanPreviousEndDate
        DateLessThanParentAvailabilityDate
        EndDateGreaterThanProductExpiryDate
        EndDateLessThanBeginDate
        EndDateInvalid
        BeginDateInvalid

        ' Multi-date errors associated with pricing
        DateLessThanPriceBeginDate
        PriceValidThruDateIsNull
        PreOrderDateLessThanProductAvailableDate

        BeginDateMissing
        EndBeforeBegin = EndDateLessThanBeginDate
    End Enum

#End Region

#Region "SubscriptionMedia"

    ''' <summary>
    ''' Sub type cast a subscription media to Subscription.MediaType
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum SubscriptionMedia
        Print
        Digital
        PrintDigital
        None
        PrintOnly = Print
    End Enum

#End Region

#Region "Issue Interval"
    Public Enum IssueInterval
        Monthly = 1
        Weekly = 7
        BiMonthly = 2
        BiWeekly = 14
        Quarterly = 3
        HalfYearly = 6
        Yearly = 12
        SemiMonthly = 15
        BiAnnual = 24
        Daily = 25
    End Enum
#End Region

#Region "ShippingMaintenance Enums"

    Public Enum ShippingMaintenanceOrderType
        OrdersWithNoPackingSlip
        OrdersWithPackingSlipButNotInvoiced
        OrdersReadyForShipping
        OrdersShipped
    End Enum

    Public Enum ShippingMaintenanceItemShipmentStatus
        ItemsShipped
        ItemsUnShipped
        NextOrder
    End Enum

#End Region

End Class

End Namespace
