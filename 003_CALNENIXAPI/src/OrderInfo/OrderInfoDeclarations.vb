Imports System.Collections.ObjectModel
Imports CALNENIX.API.Core

Namespace OrderInfo

    Public Interface ICancellations
        Inherits IBusinessObjectCollection
    End Interface

    Public Interface IReturns
        Inherits IBusinessObjectCollection
    End Interface

    Public Interface IOrderTransfers
        Inherits IBusinessObjectCollection
    End Interface

    Public Interface IOrderPreserve
        Inherits IBusinessObject
    End Interface

    Public Interface IOrderAdvancedAdjustmentInfoList
        Inherits IBusinessObjectCollection
    End Interface

    Public Interface ICustomerUnappliedReceiptsAndCreditsList
        Inherits IBusinessObjectCollection
    End Interface

    ''' <summary>
    ''' Which customer of an order an address is set for.
    ''' </summary>
    Public Enum OrderCustomer
        ShipCustomer = 0
        BillCustomer = 1
    End Enum

    ''' <summary>
    ''' Whether duplicated insertions go into one order or one order each.
    ''' </summary>
    Public Enum DuplicateInsertionOrderCreationOption
        OneOrder = 0
        OneOrderPerInsertion = 1
    End Enum

    ''' <summary>
    ''' A list of string values (ids, issue sequences, dates) handed to an order method.
    ''' </summary>
    <Serializable()>
    Public Class StringObjects
        Inherits Collection(Of String)
    End Class

End Namespace

Namespace Order

    Public Interface IOrderContractSalesCollection
        Inherits IBusinessObjectCollection
    End Interface

End Namespace
