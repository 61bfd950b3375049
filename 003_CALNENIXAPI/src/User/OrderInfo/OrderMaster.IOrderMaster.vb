' The members of IOrderMaster that no job of this program calls: they throw NotImplementedException
' (the README lists them). The members jobs use are in the other part of OrderMaster.
Namespace User.OrderInfo

    Partial Public Class OrderMaster
        Implements Global.CALNENIX.API.OrderInfo.IOrderMaster

#Region " IOrderMaster members no job of this program calls "

        ''' <summary>
        ''' One of four overloads of IOrderMaster.AddProduct, the one taking a Long ProductId, and
        ''' it is linked by its Implements clause, so its private name need not match. To give it a
        ''' body, move it to the other part of OrderMaster and delete it here, because the class
        ''' must implement each IOrderMaster member exactly once.
        ''' </summary>
        Private Function NI001_AddProduct(ByVal [ProductId] As Long) As Global.CALNENIX.API.OrderInfo.IOrderDetails Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.AddProduct
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' Neither Long argument is read, so no argument validation happens; the call throws before
        ''' any lookup and no string is ever returned.
        ''' </summary>
        Private Function NI002_GetProductComponentsWaiveShipping(ByVal [lngPackageId] As Long, ByVal [lngProductId] As Long) As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.GetProductComponentsWaiveShipping
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' Throws instead of answering False, so a caller cannot take a failed call as a negative
        ''' answer.
        ''' </summary>
        Private Function NI003_IsComponentExistsInParentProduct(ByVal [ProductID] As Long, ByVal [ComponentProductId] As Long) As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.IsComponentExistsInParentProduct
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' The AddProduct overload that takes an IOrderDetail, and the detail is not inspected or
        ''' attached, so Nothing and a real detail fail alike. Global-qualified type names resolve
        ''' from the root namespace, so a type of the same name under User.OrderInfo cannot be
        ''' picked up instead.
        ''' </summary>
        Private Function NI004_AddProduct(ByVal [oDetail] As Global.CALNENIX.API.OrderInfo.IOrderDetail) As Global.CALNENIX.API.OrderInfo.IOrderDetails Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.AddProduct
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' Throws before PArentLineNo is used, so the line number is never checked here.
        ''' </summary>
        Private Function NI005_AddComponent(ByVal [ProductId] As Long, ByVal [PArentLineNo] As Integer) As Global.CALNENIX.API.OrderInfo.IOrderDetails Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.AddComponent
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' One of two AddSubProduct overloads, matched by its Long and Integer parameters; the
        ''' other one takes a parent detail and is NI038.
        ''' </summary>
        Private Function NI006_AddSubProduct(ByVal [ProductId] As Long, ByVal [ParentLineNo] As Integer) As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.AddSubProduct
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' The CancelOrder overload whose first parameter is IsFromTransfer; an omitted OrderLineNo
        ''' arrives as the default from the interface declaration, and the method throws regardless.
        ''' </summary>
        Private Function NI007_CancelOrder(ByVal [IsFromTransfer] As Boolean, Optional ByVal [OrderLineNo] As Integer = 0) As Global.CALNENIX.API.OrderInfo.ICancellations Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.CancelOrder
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' The one-parameter CancelOrder overload. A call through IOrderMaster with no arguments
        ''' binds here, since the other overload requires IsFromTransfer, and it still throws.
        ''' </summary>
        Private Function NI008_CancelOrder(Optional ByVal [OrderLineNo] As Integer = 0) As Global.CALNENIX.API.OrderInfo.ICancellations Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.CancelOrder
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' Returns a Core.IReturn, not an OrderInfo type; neither the line number nor the quantity
        ''' is checked before the throw.
        ''' </summary>
        Private Function NI009_ReturnOrder(ByVal [OrderLineNo] As Integer, Optional ByVal [QtyToBeReturned] As Integer = 0) As Global.CALNENIX.API.Core.IReturn Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.ReturnOrder
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' The only parameter is optional, so the call can be made with no arguments; it throws in
        ''' every case.
        ''' </summary>
        Private Function NI010_ReverseOrder(Optional ByVal [OrderlineNo] As Integer = 0) As Global.CALNENIX.API.OrderInfo.ICancellations Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.ReverseOrder
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' PropertyValue is typed Object, so any value, including Nothing, is accepted at the call
        ''' and then ignored by the throw.
        ''' </summary>
        Private Function NI011_RecomputeOrderLines(ByVal [PropertyName] As String, ByVal [PropertyValue] As Object, Optional ByVal [OrderLineNo] As Integer = 0) As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.RecomputeOrderLines
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' IsBillCustomer defaults to False when omitted through the interface; either value leads
        ''' to the same exception.
        ''' </summary>
        Private Function NI012_SetCustomerInfo(Optional ByVal [IsBillCustomer] As Boolean = False) As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.SetCustomerInfo
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' CustomerType is an OrderInfo.OrderCustomer; no value of it is examined, so every input
        ''' throws.
        ''' </summary>
        Private Function NI013_SetAddressInfo(ByVal [CustomerType] As Global.CALNENIX.API.OrderInfo.OrderCustomer) As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.SetAddressInfo
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' Takes no arguments and throws, so nothing on the order is assigned before the exception.
        ''' </summary>
        Private Function NI014_GenerateInvoiceNoAndDueDate() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.GenerateInvoiceNoAndDueDate
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' Throws rather than returning False, so a caller checking the Boolean result never gets
        ''' one to check.
        ''' </summary>
        Private Function NI015_CalculateDiscountForOrder() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.CalculateDiscountForOrder
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' An omitted OrderLineNumber takes the default from the interface; every value, default or
        ''' not, throws.
        ''' </summary>
        Private Function NI016_CalculateTaxForOrder(Optional ByVal [OrderLineNumber] As Integer = 0) As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.CalculateTaxForOrder
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' A parameterless Function whose Boolean result is never produced, because the body is a
        ''' single throw.
        ''' </summary>
        Private Function NI017_CalculateShippingForOrder() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.CalculateShippingForOrder
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' Same shape as CalculateTaxForOrder, an optional line number and a Boolean result, and it
        ''' throws the same way.
        ''' </summary>
        Private Function NI018_CalculateShippingTaxForOrder(Optional ByVal [OrderLineNumber] As Integer = 0) As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.CalculateShippingTaxForOrder
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' Both arguments, a Long and an Integer, are ignored, and the order is left as it was.
        ''' </summary>
        Private Function NI019_AddPaidBadge(ByVal [BadgeProductId] As Long, ByVal [BoothLineNumber] As Integer) As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.AddPaidBadge
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' The parent line number is never read, and the order is left unchanged.
        ''' </summary>
        Private Function NI020_AddStandingOrderComponent(ByVal [ParentLineNumber] As Integer) As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.AddStandingOrderComponent
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' The AddProduct overload that takes a String ProductCode; it is told apart from the Long
        ''' overload by parameter type, and both throw.
        ''' </summary>
        Private Function NI021_AddProduct(ByVal [ProductCode] As String) As Global.CALNENIX.API.OrderInfo.IOrderDetails Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.AddProduct
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' The first of several parameterless On...Change functions in this region; each one
        ''' throws, so none of them acts on the order.
        ''' </summary>
        Private Function NI022_OnRateStructureChange() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.OnRateStructureChange
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' Throws without reading any member of the order, so it has no effect beyond the
        ''' exception.
        ''' </summary>
        Private Function NI023_OnKeyCodeChange() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.OnKeyCodeChange
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' Returns Boolean in the signature, but every call ends in NotImplementedException
        ''' instead.
        ''' </summary>
        Private Function NI024_OnShipCustomerChange() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.OnShipCustomerChange
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' Behaves exactly like the other On...Change members here: no arguments, no state read,
        ''' one throw.
        ''' </summary>
        Private Function NI025_OnBillAddressChange() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.OnBillAddressChange
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' Calling it changes nothing on the order, since the body touches no state.
        ''' </summary>
        Private Function NI026_OnCurrencyChange() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.OnCurrencyChange
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' The exception's stack trace names this NI method, which is how a failure raised through
        ''' IOrderMaster maps back to this member.
        ''' </summary>
        Private Function NI027_OnShipAddressChange() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.OnShipAddressChange
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' Takes the customer type as a plain Integer, unlike the OrderCustomer parameter of
        ''' SetAddressInfo; oDetail may be omitted and is never read.
        ''' </summary>
        Private Function NI028_IsCustomerValid(ByVal [CustomerType] As Integer, Optional ByVal [oDetail] As Global.CALNENIX.API.OrderInfo.IOrderDetail = Nothing) As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.IsCustomerValid
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' Throws without calling SetCustomerInfo or anything else in the class.
        ''' </summary>
        Private Function NI029_OnBillCustomerChange() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.OnBillCustomerChange
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' Parameterless and throwing; the order status members, which also throw here, are not
        ''' read.
        ''' </summary>
        Private Function NI030_OnOrderStatusChange() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.OnOrderStatusChange
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' One of three Renew overloads, told apart by their parameter lists: this one takes a line
        ''' number and a Date, NI032 takes none, and NI075 adds a String.
        ''' </summary>
        Private Function NI031_Renew(ByVal [OrderLineNumber] As Integer, ByVal [RenewalDate] As Date) As Global.CALNENIX.API.OrderInfo.IOrderMaster Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.Renew
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' The parameterless Renew overload; it returns IOrderMaster in the signature but never
        ''' produces an order.
        ''' </summary>
        Private Function NI032_Renew() As Global.CALNENIX.API.OrderInfo.IOrderMaster Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.Renew
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' The return type comes from AccountingInfo; no receipt object is created before the
        ''' throw.
        ''' </summary>
        Private Function NI033_CreateNewReceipt() As Global.CALNENIX.API.AccountingInfo.IARReceipt Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.CreateNewReceipt
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' Returns a String in the signature; since the body throws, callers never receive even an
        ''' empty string.
        ''' </summary>
        Private Function NI034_GetRelatedLineNos(ByVal [ParentLineNo] As Integer) As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.GetRelatedLineNos
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' Parameterless and Boolean-returning, and it throws without reading any order line.
        ''' </summary>
        Private Function NI035_ReCalculateOrderOnDelete() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.ReCalculateOrderOnDelete
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' Delete requires a line number, but the number is not checked and no line is removed.
        ''' </summary>
        Private Function NI036_Delete(ByVal [OrderLineNumber] As Integer) As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.Delete
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' RefundOrder, like CancelOrder and ReverseOrder, returns ICancellations and takes an
        ''' optional line number; all three throw.
        ''' </summary>
        Private Function NI037_RefundOrder(Optional ByVal [OrderLineNo] As Integer = 0) As Global.CALNENIX.API.OrderInfo.ICancellations Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.RefundOrder
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' The AddSubProduct overload that takes a parent detail; SetRelatedLineNumber defaults to
        ''' False when omitted, and neither argument is read.
        ''' </summary>
        Private Function NI038_AddSubProduct(ByVal [oParentDetail] As Global.CALNENIX.API.OrderInfo.IOrderDetail, Optional ByVal [SetRelatedLineNumber] As Boolean = False) As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.AddSubProduct
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' Throws rather than answering False, so a caller cannot use it to probe the order.
        ''' </summary>
        Private Function NI039_DoesWebOrderHaveAdvancedShipping() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.DoesWebOrderHaveAdvancedShipping
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' LineNumber is optional; with or without it the method throws before anything is
        ''' compared.
        ''' </summary>
        Private Function NI040_IsTxnBalanced(Optional ByVal [LineNumber] As Integer = 0) As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.IsTxnBalanced
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' No detail line is touched; the method throws without reading Details, which throws here
        ''' as well.
        ''' </summary>
        Private Function NI041_UpdateOrderDetailsInvoicePrintDate() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.UpdateOrderDetailsInvoicePrintDate
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' Returns IOrderTransfers in the signature; the line number passed in is ignored.
        ''' </summary>
        Private Function NI042_OrderTransfer(ByVal [OrderLineNo] As Integer) As Global.CALNENIX.API.OrderInfo.IOrderTransfers Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.OrderTransfer
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' Takes three arguments, two Integers and a Date, and none of them is compared or stored
        ''' before the throw.
        ''' </summary>
        Private Function NI043_ChangeDetailComponentsInfoOnTransfer(ByVal [TransferredOrderLineNo] As Integer, ByVal [TransferToOrderLineNo] As Integer, ByVal [TransferDate] As Date) As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.ChangeDetailComponentsInfoOnTransfer
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' Returns a non-generic SortedList in the signature; the Boolean StandingOrderComponents
        ''' flag changes nothing, since the body only throws.
        ''' </summary>
        Private Function NI044_GetComponentsList(ByVal [ProductId] As Long, ByVal [OrderLineNo] As Integer, ByVal [StandingOrderComponents] As Boolean) As Global.System.Collections.SortedList Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.GetComponentsList
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' A Sub, so there is no return value to check; it throws and no lines are removed.
        ''' </summary>
        Private Sub NI045_RemoveDirtyOrderLines() Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.RemoveDirtyOrderLines
            Throw New NotImplementedException()
        End Sub

        ''' <summary>
        ''' Reads neither AdvertisingContractId, which throws here too, nor any other member.
        ''' </summary>
        Private Function NI046_OnAdvertisingContractIdChange() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.OnAdvertisingContractIdChange
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' Throws without looking at AdvertisingAgencyMasterCustomerId or
        ''' AdvertisingAgencySubCustomerId.
        ''' </summary>
        Private Function NI047_OnAdvertisingAgencyCustomerChange() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.OnAdvertisingAgencyCustomerChange
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' The two StringObjects parameters and the three scalar ones are all ignored, so passing
        ''' Nothing for any of them changes nothing.
        ''' </summary>
        Private Function NI048_CreateInsertionDetails(ByVal [strObjectsProdElements] As Global.CALNENIX.API.OrderInfo.StringObjects, ByVal [strObjectsSurchargeIds] As Global.CALNENIX.API.OrderInfo.StringObjects, ByVal [mediaType] As String, ByVal [AdvId] As Long, ByVal [AdvText] As String) As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.CreateInsertionDetails
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' Takes nineteen parameters, and because the body only throws, their order and values are
        ''' never checked; a wrong argument here cannot surface as anything but
        ''' NotImplementedException.
        ''' </summary>
        Private Function NI049_CreateDuplicateInsertionOrders(ByVal [CreateInsertionOption] As Global.CALNENIX.API.OrderInfo.DuplicateInsertionOrderCreationOption, ByVal [strBillMasterId] As String, ByVal [intBillSubId] As Integer, ByVal [strAdvertiserMasterId] As String, ByVal [intAdvertiserSubId] As Integer, ByVal [strAgencyMasterId] As String, ByVal [intAgencySubId] As Integer, ByVal [intAdvertisementId] As Integer, ByVal [blnCopyProdServices] As Boolean, ByVal [blnCopySalesReps] As Boolean, ByVal [blnReCalcRateStructure] As Boolean, ByVal [htProducts] As Global.System.Collections.Hashtable, ByVal [strObjectsIssueSeq] As Global.CALNENIX.API.OrderInfo.StringObjects, ByVal [strObjectsTermDates] As Global.CALNENIX.API.OrderInfo.StringObjects, ByVal [intNumberOfInsertions] As Integer, ByVal [strMediaType] As String, ByVal [blnIsClassifiedAd] As Boolean, ByVal [strObjectsClassifiedAdvertisers] As Global.CALNENIX.API.OrderInfo.StringObjects, ByVal [intContractId] As Integer) As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.CreateDuplicateInsertionOrders
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' Parameterless; no amounts are read or adjusted before the throw.
        ''' </summary>
        Private Function NI050_AutoAdjust() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.AutoAdjust
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' Nothing on the order is recalculated; the single statement throws.
        ''' </summary>
        Private Function NI051_ReCalculateOrderOnAssociateMemberChange() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.ReCalculateOrderOnAssociateMemberChange
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' Takes a MembershipInfo type along with an order detail and a line number; none of them
        ''' is read, and no detail is returned.
        ''' </summary>
        Private Function NI052_CreateAssociateProductLine(ByVal [oAssociateProduct] As Global.CALNENIX.API.MembershipInfo.IMembershipDuesScheduleDetailAssociate, ByVal [oParentDetail] As Global.CALNENIX.API.OrderInfo.IOrderDetail, ByVal [LineNumber] As Integer) As Global.CALNENIX.API.OrderInfo.IOrderDetail Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.CreateAssociateProductLine
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' Throws instead of returning a string, so callers get no empty-string fallback.
        ''' </summary>
        Private Function NI053_GetCustomerCurrency() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.GetCustomerCurrency
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' Currency is not compared with anything; every value, including Nothing, throws.
        ''' </summary>
        Private Function NI054_IsBaseCurrency(ByVal [Currency] As String) As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.IsBaseCurrency
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' The first of three AddFundEventProduct overloads: this one takes a product and a
        ''' quantity, NI056 adds a Decimal price, and NI057 takes the product alone.
        ''' </summary>
        Private Function NI055_AddFundEventProduct(ByVal [FundEventProductID] As Long, ByVal [Quantity] As Integer) As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.AddFundEventProduct
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' Same as NI055 plus a Decimal Price; the price is never read, so it is not range-checked.
        ''' </summary>
        Private Function NI056_AddFundEventProduct(ByVal [FundEventProductID] As Long, ByVal [Quantity] As Integer, ByVal [Price] As Decimal) As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.AddFundEventProduct
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' The single-argument overload, told apart from the other two by its parameter count.
        ''' </summary>
        Private Function NI057_AddFundEventProduct(ByVal [FundEventProductID] As Long) As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.AddFundEventProduct
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' Throws rather than returning True or False, so a caller that gates on this result stops
        ''' here.
        ''' </summary>
        Private Function NI058_IsCustomerCreditValid() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.IsCustomerCreditValid
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' LineToBeCancelled is a Long, while most line-number parameters in this region are
        ''' Integer; the value is never used.
        ''' </summary>
        Private Function NI059_IsCancellationProforma(ByVal [LineToBeCancelled] As Long) As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.IsCancellationProforma
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' LineToCheck is ignored, and the Boolean result is never produced.
        ''' </summary>
        Private Function NI060_StandingOrderHasUnshippedComponents(ByVal [LineToCheck] As Integer) As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.StandingOrderHasUnshippedComponents
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' Both arguments are ignored; True and False for CheckComponents throw alike.
        ''' </summary>
        Private Function NI061_IsStandingOrderProforma(ByVal [OrderLineNo] As Integer, ByVal [CheckComponents] As Boolean) As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.IsStandingOrderProforma
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' Returns ICancellations in the signature; IncludeUnshippedComponents makes no difference,
        ''' because nothing runs before the throw.
        ''' </summary>
        Private Function NI062_TerminateStandingOrder(ByVal [OrderLineNo] As Integer, ByVal [IncludeUnshippedComponents] As Boolean) As Global.CALNENIX.API.OrderInfo.ICancellations Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.TerminateStandingOrder
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' Parameterless; no order line is read or changed.
        ''' </summary>
        Private Function NI063_CancelUnshippedStandingOrderComponents() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.CancelUnshippedStandingOrderComponents
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' Takes MainLine plus two Boolean filters, and all three are ignored, so even both flags
        ''' set to True just throw.
        ''' </summary>
        Private Function NI064_StandingOrderLineNos(ByVal [MainLine] As Integer, ByVal [NonShippedOnly] As Boolean, ByVal [ShippedOnly] As Boolean) As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.StandingOrderLineNos
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' Returns an Integer in the signature, but callers get an exception instead of zero.
        ''' </summary>
        Private Function NI065_StandingOrderShippedComponentsNo(ByVal [LineToCheck] As Integer) As Integer Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.StandingOrderShippedComponentsNo
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' The line number is ignored and the order is left unchanged.
        ''' </summary>
        Private Function NI066_TransferSubscriptionToAlternateEdition(ByVal [OrderLineNumber] As Integer) As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.TransferSubscriptionToAlternateEdition
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' Returns a SubscriptionInfo type in the signature; no product object is created.
        ''' </summary>
        Private Function NI067_GetAuditedSubscriptionOrMemberBenefitProduct() As Global.CALNENIX.API.SubscriptionInfo.ISubscriptionProduct Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.GetAuditedSubscriptionOrMemberBenefitProduct
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' A Sub that takes an array of Tuple(Of Long, Boolean, Long); neither the array nor its
        ''' elements are read, so Nothing is accepted.
        ''' </summary>
        Private Sub NI068_AddRemovePremiums(ByVal [oParentDetail] As Global.CALNENIX.API.OrderInfo.IOrderDetail, ByVal [ProductTuples] As Global.System.Tuple(Of Long, Boolean, Long)()) Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.AddRemovePremiums
            Throw New NotImplementedException()
        End Sub

        ''' <summary>
        ''' Parameterless; SessionID, which also throws here, is neither read nor reset.
        ''' </summary>
        Private Function NI069_ResetSessionID() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.ResetSessionID
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' A Sub with no arguments; there is nothing to return and nothing is recalculated.
        ''' </summary>
        Private Sub NI070_RecalculatePaymentSchedule() Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.RecalculatePaymentSchedule
            Throw New NotImplementedException()
        End Sub

        ''' <summary>
        ''' ComputeCouponAmount defaults to True, like both options of AutoAdjustForExistingPayment;
        ''' the default does not matter, since the body throws.
        ''' </summary>
        Private Function NI071_ComputeAmountForDetails(Optional ByVal [ComputeCouponAmount] As Boolean = True) As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.ComputeAmountForDetails
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' The Long OrderDetailSalesRepId is ignored, and no order lines are touched.
        ''' </summary>
        Private Function NI072_CopySalesRepsToOtherCommissionableOrderLines(ByVal [OrderDetailSalesRepId] As Long) As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.CopySalesRepsToOtherCommissionableOrderLines
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' Throws without reading RefetchDiscountOnInvoicedLines or calling
        ''' ComputeAmountForDetails.
        ''' </summary>
        Private Function NI073_ComputeAmountForDetailWithRefetchDiscountOnInvoicedLines() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.ComputeAmountForDetailWithRefetchDiscountOnInvoicedLines
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' A Sub that takes a Boolean setting; the value is not stored anywhere, so it cannot
        ''' affect later calls.
        ''' </summary>
        Private Sub NI074_UseOnlyNewLinesForWebBillMeNow(ByVal [Value] As Boolean) Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.UseOnlyNewLinesForWebBillMeNow
            Throw New NotImplementedException()
        End Sub

        ''' <summary>
        ''' The three-argument Renew overload; its extra String is what separates it from NI031, and
        ''' all three Renew overloads throw.
        ''' </summary>
        Private Function NI075_Renew(ByVal [OrderLineNumber] As Integer, ByVal [RenewalDate] As Date, ByVal [RenewalTransferOrderNo] As String) As Global.CALNENIX.API.OrderInfo.IOrderMaster Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.Renew
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' The Boolean is not stored, and CanBillPrimaryEmployer and IsBilledToPrimaryEmployer,
        ''' which throw here too, are not consulted.
        ''' </summary>
        Private Function NI076_SetPrimaryEmployerAsBillTo(ByVal [Value] As Boolean) As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.SetPrimaryEmployerAsBillTo
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' Both optional Booleans default to True when omitted through the interface; no
        ''' combination changes the outcome.
        ''' </summary>
        Private Function NI077_AutoAdjustForExistingPayment(Optional ByVal [UseAdjustmentBatch] As Boolean = True, Optional ByVal [ConfirmAdjustment] As Boolean = True) As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.AutoAdjustForExistingPayment
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' A Sub; the parent detail is not read, so Nothing is accepted and nothing is added.
        ''' </summary>
        Private Sub NI078_AddDefaultPremiums(ByVal [oParentDetail] As Global.CALNENIX.API.OrderInfo.IOrderDetail) Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.AddDefaultPremiums
            Throw New NotImplementedException()
        End Sub

        ''' <summary>
        ''' Takes two Strings and stores neither, so GetShoppingCartShippingLocation, which also
        ''' throws, could not read them back.
        ''' </summary>
        Private Sub NI079_SetShoppingCartShippingLocation(ByVal [PostalCode] As String, ByVal [Country] As String) Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.SetShoppingCartShippingLocation
            Throw New NotImplementedException()
        End Sub

        ''' <summary>
        ''' Takes and returns ICustomer; the passed customer is neither read nor returned.
        ''' </summary>
        Private Function NI080_GetUpdatePurchasingGroup(ByVal [Customer] As Global.CALNENIX.API.CustomerInfo.ICustomer) As Global.CALNENIX.API.CustomerInfo.ICustomer Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.GetUpdatePurchasingGroup
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' Returns a Tuple of four Strings in the signature; callers never receive one, not even
        ''' one with Nothing fields.
        ''' </summary>
        Private Function NI081_GetShoppingCartShippingLocation() As Global.System.Tuple(Of String, String, String, String) Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.GetShoppingCartShippingLocation
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' The fourth AddProduct overload, a Long product plus a master and sub customer id pair;
        ''' like the others it throws without reading its arguments.
        ''' </summary>
        Private Function NI082_AddProduct(ByVal [ProductId] As Long, ByVal [LineLevelShipMasterCustomerId] As String, ByVal [LineLevelShipSubCustomerId] As Integer) As Global.CALNENIX.API.OrderInfo.IOrderDetails Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.AddProduct
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' Both Strings are ignored, and the free-shipping properties further down, which also
        ''' throw, are not set.
        ''' </summary>
        Private Function NI083_SetFreeShippingQualifications(ByVal [QualificationType] As String, ByVal [FreeShippingIdToFetch] As String) As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.SetFreeShippingQualifications
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' A Sub that takes ApplyFreeShipping; True and False throw alike, and
        ''' ManualFreeShippingFlag is not changed.
        ''' </summary>
        Private Sub NI084_ApplyOrRemoveFreeManualShipping(ByVal [ApplyFreeShipping] As Boolean) Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.ApplyOrRemoveFreeManualShipping
            Throw New NotImplementedException()
        End Sub

        ''' <summary>
        ''' Read-write on the interface, so both accessors are present and each throws. Being
        ''' Private, it is not among OrderMaster's public properties, so reflection over the class's
        ''' public properties does not see it, while a read through IOrderMaster reaches the
        ''' throwing getter.
        ''' </summary>
        Private Property NI085_OrderNumber() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.OrderNumber
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                ' The setter throws before value is used, so after a failed assignment there is no
                ' half-set state to clean up and the getter still throws.
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Date is a value type, so callers have no Nothing to test for; the getter throws instead
        ''' of returning a default date.
        ''' </summary>
        Private Property NI086_OrderDate() As Date Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.OrderDate
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Date)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A compound assignment through the interface, such as appending to Batch, fails on the
        ''' read before the setter is reached.
        ''' </summary>
        Private Property NI087_Batch() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.Batch
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Both accessors throw, so code that copies this property from one order to another fails
        ''' at the first read.
        ''' </summary>
        Private Property NI088_Application() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.Application
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Both accessors throw, and OrganizationInfo further down throws as well, so no path
        ''' through IOrderMaster yields this value.
        ''' </summary>
        Private Property NI089_OrganizationId() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.OrganizationId
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Same pattern as OrganizationId: getter and setter throw, and OrganizationUnitInfo offers
        ''' no other route.
        ''' </summary>
        Private Property NI090_OrganizationUnitId() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.OrganizationUnitId
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Together with BillSubCustomerId it forms a master and sub id pair like the keys of
        ''' Customer; both halves throw on read and on write.
        ''' </summary>
        Private Property NI091_BillMasterCustomerId() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.BillMasterCustomerId
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' The Integer half of the bill id pair; the getter throws rather than returning 0.
        ''' </summary>
        Private Property NI092_BillSubCustomerId() As Integer Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.BillSubCustomerId
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Integer)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A Long property; the setter throws, so no value is ever recorded.
        ''' </summary>
        Private Property NI093_BillAddressId() As Long Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.BillAddressId
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Long)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' The ICode form of BillAddressTypeCodeString below; both forms throw, so neither can be
        ''' used to fill in the other.
        ''' </summary>
        Private Property NI094_BillAddressTypeCode() As Global.CALNENIX.API.Core.ICode Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.BillAddressTypeCode
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.CALNENIX.API.Core.ICode)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' The String form; setting it does not update BillAddressTypeCode, since both setters
        ''' throw.
        ''' </summary>
        Private Property NI095_BillAddressTypeCodeString() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.BillAddressTypeCodeString
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' ICode-typed; assigning Nothing throws the same NotImplementedException as assigning a
        ''' code object.
        ''' </summary>
        Private Property NI096_BillCustomerClassCode() As Global.CALNENIX.API.Core.ICode Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.BillCustomerClassCode
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.CALNENIX.API.Core.ICode)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' The String companion of BillCustomerClassCode; neither accessor reads or writes
        ''' anything.
        ''' </summary>
        Private Property NI097_BillCustomerClassCodeString() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.BillCustomerClassCodeString
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Reading this ICode throws before any code object exists, so a caller cannot null-check
        ''' the result.
        ''' </summary>
        Private Property NI098_BillCustomerStatusCode() As Global.CALNENIX.API.Core.ICode Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.BillCustomerStatusCode
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.CALNENIX.API.Core.ICode)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Both accessors throw, so a caller comparing this string with a fixed value never reaches
        ''' the comparison.
        ''' </summary>
        Private Property NI099_BillCustomerStatusCodeString() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.BillCustomerStatusCodeString
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' The ship-side counterpart of BillMasterCustomerId with the same behaviour: both
        ''' accessors throw.
        ''' </summary>
        Private Property NI100_ShipMasterCustomerId() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.ShipMasterCustomerId
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' The Integer half of the ship id pair; read and write both throw.
        ''' </summary>
        Private Property NI101_ShipSubCustomerId() As Integer Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.ShipSubCustomerId
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Integer)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Long-typed; the assigned value is discarded by the throw in the setter.
        ''' </summary>
        Private Property NI102_ShipAddressId() As Long Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.ShipAddressId
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Long)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' The ICode form; ShipAddressTypeCodeString below behaves the same way.
        ''' </summary>
        Private Property NI103_ShipAddressTypeCode() As Global.CALNENIX.API.Core.ICode Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.ShipAddressTypeCode
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.CALNENIX.API.Core.ICode)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' The String form; nothing links it to the ICode property, because no value is stored.
        ''' </summary>
        Private Property NI104_ShipAddressTypeCodeString() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.ShipAddressTypeCodeString
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Mirrors BillCustomerClassCode on the ship side, throwing on read and on write.
        ''' </summary>
        Private Property NI105_ShipCustomerClassCode() As Global.CALNENIX.API.Core.ICode Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.ShipCustomerClassCode
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.CALNENIX.API.Core.ICode)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' The String companion; setting it leaves ShipCustomerClassCode unchanged, as that is
        ''' never written either.
        ''' </summary>
        Private Property NI106_ShipCustomerClassCodeString() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.ShipCustomerClassCodeString
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' An ICode property; a read throws before the result can be tested for Nothing.
        ''' </summary>
        Private Property NI107_ShipCustomerStatusCode() As Global.CALNENIX.API.Core.ICode Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.ShipCustomerStatusCode
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.CALNENIX.API.Core.ICode)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' The String form of ShipCustomerStatusCode, also throwing in both accessors.
        ''' </summary>
        Private Property NI108_ShipCustomerStatusCodeString() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.ShipCustomerStatusCodeString
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' OnOrderStatusChange and IsOrderStatusChangeValid in this region throw too, so no member
        ''' here responds when this code is assigned.
        ''' </summary>
        Private Property NI109_OrderStatusCode() As Global.CALNENIX.API.Core.ICode Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.OrderStatusCode
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.CALNENIX.API.Core.ICode)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' The String form; assigning a status string stores nothing.
        ''' </summary>
        Private Property NI110_OrderStatusCodeString() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.OrderStatusCodeString
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' The ICode form of OrdstsReasonCodeString below; both throw.
        ''' </summary>
        Private Property NI111_OrdstsReasonCode() As Global.CALNENIX.API.Core.ICode Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.OrdstsReasonCode
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.CALNENIX.API.Core.ICode)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Both accessors throw, and no value is kept.
        ''' </summary>
        Private Property NI112_OrdstsReasonCodeString() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.OrdstsReasonCodeString
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A Date property; a read throws rather than returning Date.MinValue or any other default.
        ''' </summary>
        Private Property NI113_OrderStatusDate() As Date Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.OrderStatusDate
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Date)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A String property; the getter throws instead of returning an empty string.
        ''' </summary>
        Private Property NI114_OriginalOrderNumber() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.OriginalOrderNumber
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A Boolean flag; the getter throws rather than answering False, so callers cannot treat
        ''' it as off by default.
        ''' </summary>
        Private Property NI115_HoldBillingFlag() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.HoldBillingFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A read-write String; assigning Nothing and assigning text both throw.
        ''' </summary>
        Private Property NI116_PONumber() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.PONumber
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Both accessors throw, and no value is kept between calls.
        ''' </summary>
        Private Property NI117_ShipperAccountReference() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.ShipperAccountReference
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A read-write String; IsCommentsUpdateRequired and ReturnComments further down throw as
        ''' well.
        ''' </summary>
        Private Property NI118_Comments() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.Comments
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Like ConfirmationDate further down, both accessors throw.
        ''' </summary>
        Private Property NI119_ConfirmationNumber() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.ConfirmationNumber
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' The ICode form of OrderMethodCodeString; assigning it does not set
        ''' IsOrderMethodCodeChanged, since the setter throws first.
        ''' </summary>
        Private Property NI120_OrderMethodCode() As Global.CALNENIX.API.Core.ICode Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.OrderMethodCode
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.CALNENIX.API.Core.ICode)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' The String form of OrderMethodCode; neither accessor does anything but throw.
        ''' </summary>
        Private Property NI121_OrderMethodCodeString() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.OrderMethodCodeString
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Decimal and read-write; the getter throws rather than returning zero, so no arithmetic
        ''' on it can proceed.
        ''' </summary>
        Private Property NI122_Xrate() As Decimal Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.Xrate
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Decimal)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A Date paired by name with Xrate; both accessors throw.
        ''' </summary>
        Private Property NI123_XrateDate() As Date Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.XrateDate
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Date)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' The ICode form of AckLetterMethodCodeString below; both throw on read and on write.
        ''' </summary>
        Private Property NI124_AckLetterMethodCode() As Global.CALNENIX.API.Core.ICode Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.AckLetterMethodCode
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.CALNENIX.API.Core.ICode)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' The String form; no value is stored.
        ''' </summary>
        Private Property NI125_AckLetterMethodCodeString() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.AckLetterMethodCodeString
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A Date property; the setter discards the date by throwing.
        ''' </summary>
        Private Property NI126_AckLetterPrintDate() As Date Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.AckLetterPrintDate
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Date)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A Boolean; reading it throws instead of giving False.
        ''' </summary>
        Private Property NI127_PosFlag() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.PosFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' One of the Pos... string properties in this region, all of which throw on read and on
        ''' write.
        ''' </summary>
        Private Property NI128_PosCountryCode() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.PosCountryCode
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A String; the getter throws, so a test for an empty value never gets a value to test.
        ''' </summary>
        Private Property NI129_PosState() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.PosState
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A String property; assigning it stores nothing and throws.
        ''' </summary>
        Private Property NI130_PosPostalCode() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.PosPostalCode
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Long and read-write; the value is neither kept nor compared with BillAddressId.
        ''' </summary>
        Private Property NI131_OriginalBillAddressId() As Long Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.OriginalBillAddressId
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Long)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' The ICode form; OriginalBillAddressTypeCodeString below throws in the same way.
        ''' </summary>
        Private Property NI132_OriginalBillAddressTypeCode() As Global.CALNENIX.API.Core.ICode Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.OriginalBillAddressTypeCode
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.CALNENIX.API.Core.ICode)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' The String form; both accessors throw.
        ''' </summary>
        Private Property NI133_OriginalBillAddressTypeCodeString() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.OriginalBillAddressTypeCodeString
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' ReadOnly because the interface defines no setter; the getter throws, so even displaying
        ''' the value fails.
        ''' </summary>
        Private ReadOnly Property NI134_AddedBy() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.AddedBy
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A ReadOnly Date; it throws instead of returning the default Date.
        ''' </summary>
        Private ReadOnly Property NI135_AddedOn() As Date Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.AddedOn
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A ReadOnly String; it throws rather than giving an empty string.
        ''' </summary>
        Private ReadOnly Property NI136_ChangedBy() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.ChangedBy
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A ReadOnly Date; like AddedOn, the read throws.
        ''' </summary>
        Private ReadOnly Property NI137_ChangedOn() As Date Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.ChangedOn
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A ReadOnly Long; the read throws instead of returning 0.
        ''' </summary>
        Private ReadOnly Property NI138_ConcurrencyId() As Long Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.ConcurrencyId
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A ReadOnly collection; the getter throws, so a For Each over Details through the
        ''' interface fails before the first item.
        ''' </summary>
        Private ReadOnly Property NI139_Details() As Global.CALNENIX.API.OrderInfo.IOrderDetails Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.Details
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A read-write Date; both accessors throw.
        ''' </summary>
        Private Property NI140_ConfirmationDate() As Date Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.ConfirmationDate
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Date)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Boolean and read-write; the getter throws rather than answering False.
        ''' </summary>
        Private Property NI141_OrderCompleteFlag() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.OrderCompleteFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Long and read-write; no value is kept, and AdvertisingContract below throws as well.
        ''' </summary>
        Private Property NI142_AdvertisingContractId() As Long Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.AdvertisingContractId
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Long)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Together with AdvertisingAgencySubCustomerId it forms an id pair; both halves throw.
        ''' </summary>
        Private Property NI143_AdvertisingAgencyMasterCustomerId() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.AdvertisingAgencyMasterCustomerId
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' The Integer half of that pair; both accessors throw.
        ''' </summary>
        Private Property NI144_AdvertisingAgencySubCustomerId() As Integer Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.AdvertisingAgencySubCustomerId
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Integer)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A ReadOnly ICustomer; the getter throws, so no customer object is returned.
        ''' </summary>
        Private ReadOnly Property NI145_BillToCustomer() As Global.CALNENIX.API.CustomerInfo.ICustomer Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.BillToCustomer
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A ReadOnly ICustomer, throwing like BillToCustomer.
        ''' </summary>
        Private ReadOnly Property NI146_ShipToCustomer() As Global.CALNENIX.API.CustomerInfo.ICustomer Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.ShipToCustomer
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A read-write, non-generic ArrayList; assigning a list does not keep a reference to it.
        ''' </summary>
        Private Property NI147_QualifiedRateStructures() As Global.System.Collections.ArrayList Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.QualifiedRateStructures
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.System.Collections.ArrayList)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A Boolean; both accessors throw.
        ''' </summary>
        Private Property NI148_AutoCancel() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.AutoCancel
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' ReadOnly and typed from AdvertisingInfo; no object of that type is ever produced.
        ''' </summary>
        Private ReadOnly Property NI149_AdvertisingContract() As Global.CALNENIX.API.AdvertisingInfo.IAdvertisingContract Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.AdvertisingContract
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A ReadOnly Core.IDiscounts; reading it throws.
        ''' </summary>
        Private ReadOnly Property NI150_OrderDiscounts() As Global.CALNENIX.API.Core.IDiscounts Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.OrderDiscounts
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A ReadOnly collection; enumerating it through the interface throws before the first
        ''' item.
        ''' </summary>
        Private ReadOnly Property NI151_PurchasingGroups() As Global.CALNENIX.API.OrderInfo.IOrderPurchasingGroups Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.PurchasingGroups
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A ReadOnly ProductInfo type that throws on read.
        ''' </summary>
        Private ReadOnly Property NI152_ProductDiscounts() As Global.CALNENIX.API.ProductInfo.IProductDiscounts Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.ProductDiscounts
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' ReadOnly, with the same behaviour as ProductDiscounts.
        ''' </summary>
        Private ReadOnly Property NI153_ProductDiscountDetails() As Global.CALNENIX.API.ProductInfo.IProductDiscountDetails Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.ProductDiscountDetails
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' Boolean and read-write; setting it throws, and PreservedOrderDetails below throws too.
        ''' </summary>
        Private Property NI154_IsDataPreserved() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.IsDataPreserved
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' ReadOnly; the getter throws.
        ''' </summary>
        Private ReadOnly Property NI155_PreservedOrderDetails() As Global.CALNENIX.API.OrderInfo.IOrderPreserve Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.PreservedOrderDetails
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A ReadOnly Boolean; the read throws instead of answering False.
        ''' </summary>
        Private ReadOnly Property NI156_IsOrderStatusChangeValid() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.IsOrderStatusChangeValid
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A ReadOnly Boolean; no detail line is inspected before the throw.
        ''' </summary>
        Private ReadOnly Property NI157_IsDetailLineInvoiced() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.IsDetailLineInvoiced
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A ReadOnly Decimal; it throws rather than returning zero, so no sum that includes it can
        ''' be computed.
        ''' </summary>
        Private ReadOnly Property NI158_TotalOrderAmount() As Decimal Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.TotalOrderAmount
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A ReadOnly Decimal, throwing like TotalOrderAmount.
        ''' </summary>
        Private ReadOnly Property NI159_TotalProductAmount() As Decimal Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.TotalProductAmount
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A ReadOnly Decimal; no price is read from any line.
        ''' </summary>
        Private ReadOnly Property NI160_TotalUnitPrice() As Decimal Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.TotalUnitPrice
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A ReadOnly Decimal; CalculateTaxForOrder, which also throws here, is not called.
        ''' </summary>
        Private ReadOnly Property NI161_TotalTaxAmount() As Decimal Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.TotalTaxAmount
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A ReadOnly Decimal; CalculateShippingForOrder is not called before the throw.
        ''' </summary>
        Private ReadOnly Property NI162_TotalShippingAmount() As Decimal Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.TotalShippingAmount
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A ReadOnly Decimal; AltOrderBalance below is a separate read-write member that throws as
        ''' well.
        ''' </summary>
        Private ReadOnly Property NI163_OrderBalance() As Decimal Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.OrderBalance
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A read-write Boolean; the setter throws, so the flag can be neither raised nor cleared.
        ''' </summary>
        Private Property NI164_IsDetailErrorExists() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.IsDetailErrorExists
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A ReadOnly AccountingInfo collection that throws on read.
        ''' </summary>
        Private ReadOnly Property NI165_Transactions() As Global.CALNENIX.API.AccountingInfo.IARTransactions Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.Transactions
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A ReadOnly view list; it throws before any list exists.
        ''' </summary>
        Private ReadOnly Property NI166_ReceiptInfo() As Global.CALNENIX.API.OrderInfo.IOrderReceiptInfoViewList Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.ReceiptInfo
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' Boolean and read-write; IsAutoRefund further down behaves the same way.
        ''' </summary>
        Private Property NI167_AutoReturn() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.AutoReturn
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Boolean and read-write; setting it to True defers nothing, because the setter throws.
        ''' </summary>
        Private Property NI168_DeferOrderCalculations() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.DeferOrderCalculations
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' The ICode form of RateStructureString; setting it does not call OnRateStructureChange,
        ''' which also throws here.
        ''' </summary>
        Private Property NI169_RateStructure() As Global.CALNENIX.API.Core.ICode Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.RateStructure
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.CALNENIX.API.Core.ICode)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' The String form; both accessors throw.
        ''' </summary>
        Private Property NI170_RateStructureString() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.RateStructureString
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' The ICode form of CurrencyCodeString; setting it neither stores the code nor calls
        ''' OnCurrencyChange.
        ''' </summary>
        Private Property NI171_CurrencyCode() As Global.CALNENIX.API.Core.ICode Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.CurrencyCode
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.CALNENIX.API.Core.ICode)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' The String form; IsCurrencyCodeChanged below throws too, so no change is ever recorded.
        ''' </summary>
        Private Property NI172_CurrencyCodeString() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.CurrencyCodeString
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A String; assigning it does not call OnKeyCodeChange, since the setter throws first.
        ''' </summary>
        Private Property NI173_KeyCode() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.KeyCode
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A String; ListCodeInfo below throws as well.
        ''' </summary>
        Private Property NI174_ListCode() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.ListCode
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A String; MarketCodeInfo below throws as well, and MarketCodeAppliedOnOrderline is not
        ''' set.
        ''' </summary>
        Private Property NI175_MarketCode() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.MarketCode
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A ReadOnly MarketingInfo type; the getter throws.
        ''' </summary>
        Private ReadOnly Property NI176_MarketCodeInfo() As Global.CALNENIX.API.MarketingInfo.IMarketingMarketMaster Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.MarketCodeInfo
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A ReadOnly MarketingInfo type paired by name with KeyCode; it throws on read.
        ''' </summary>
        Private ReadOnly Property NI177_KeyCodeInfo() As Global.CALNENIX.API.MarketingInfo.IMarketingMailMaster Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.KeyCodeInfo
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' ReadOnly and throwing on read, and ListCode above cannot be read to reach it either.
        ''' </summary>
        Private ReadOnly Property NI178_ListCodeInfo() As Global.CALNENIX.API.MarketingInfo.IMarketingListMaster Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.ListCodeInfo
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A ReadOnly CustomerInfo address type; ShipAddressId is not consulted.
        ''' </summary>
        Private ReadOnly Property NI179_ShipAddressInfo() As Global.CALNENIX.API.CustomerInfo.ICustomerAddress Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.ShipAddressInfo
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' ReadOnly, the bill-side twin of ShipAddressInfo; it throws on read.
        ''' </summary>
        Private ReadOnly Property NI180_BillAddressInfo() As Global.CALNENIX.API.CustomerInfo.ICustomerAddress Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.BillAddressInfo
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A ReadOnly Core type; reading it throws.
        ''' </summary>
        Private ReadOnly Property NI181_OrderFinancialAnalysis() As Global.CALNENIX.API.Core.IOrderFinancialAnalysis Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.OrderFinancialAnalysis
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A ReadOnly view list; enumeration through the interface fails at the getter.
        ''' </summary>
        Private ReadOnly Property NI182_OrderDistributionSummaryInfo() As Global.CALNENIX.API.OrderInfo.IOrderDistributionSummaryViewList Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.OrderDistributionSummaryInfo
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A ReadOnly view list, throwing like OrderDistributionSummaryInfo.
        ''' </summary>
        Private ReadOnly Property NI183_OrderInvoiceSummaryInfo() As Global.CALNENIX.API.OrderInfo.IOrderInvoiceSummaryViewList Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.OrderInvoiceSummaryInfo
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A ReadOnly view list; no line is read before the throw.
        ''' </summary>
        Private ReadOnly Property NI184_OrderLinesWithBillShipInfo() As Global.CALNENIX.API.OrderInfo.IOrderDetailInfoViewList Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.OrderLinesWithBillShipInfo
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A ReadOnly AccountingInfo collection; no receipts are built, and CreateNewReceipt also
        ''' throws.
        ''' </summary>
        Private ReadOnly Property NI185_ReceiptsToCreate() As Global.CALNENIX.API.AccountingInfo.IARReceipts Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.ReceiptsToCreate
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A ReadOnly address detail that throws on read.
        ''' </summary>
        Private ReadOnly Property NI186_BillAddressDetailInfo() As Global.CALNENIX.API.CustomerInfo.ICustomerAddressDetail Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.BillAddressDetailInfo
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A ReadOnly address detail, as on the bill side.
        ''' </summary>
        Private ReadOnly Property NI187_ShipAddressDetailInfo() As Global.CALNENIX.API.CustomerInfo.ICustomerAddressDetail Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.ShipAddressDetailInfo
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A read-write ICancellations; an assigned collection is not kept, and CancelOrder,
        ''' ReverseOrder and RefundOrder throw too.
        ''' </summary>
        Private Property NI188_Cancellations() As Global.CALNENIX.API.OrderInfo.ICancellations Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.Cancellations
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.CALNENIX.API.OrderInfo.ICancellations)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A ReadOnly String; QualifiedRateStructures above throws as well.
        ''' </summary>
        Private ReadOnly Property NI189_QualifiedStructure() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.QualifiedStructure
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A read-write Decimal, unlike the ReadOnly OrderBalance; both accessors throw.
        ''' </summary>
        Private Property NI190_AltOrderBalance() As Decimal Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.AltOrderBalance
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Decimal)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A read-write Decimal, unlike the ReadOnly TotalOrderAmount; both accessors throw.
        ''' </summary>
        Private Property NI191_TotalAltOrderAmount() As Decimal Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.TotalAltOrderAmount
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Decimal)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A read-write OrderInfo.IReturns, a different type from the Core.IReturn that ReturnOrder
        ''' declares.
        ''' </summary>
        Private Property NI192_ReturnLineInfo() As Global.CALNENIX.API.OrderInfo.IReturns Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.ReturnLineInfo
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.CALNENIX.API.OrderInfo.IReturns)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A read-write String; RateStructure and RateStructureString above are not consulted.
        ''' </summary>
        Private Property NI193_RateStucturePriorToProductQualification() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.RateStucturePriorToProductQualification
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A ReadOnly Decimal; OrderDiscounts and ProductDiscounts above also throw, so no figure
        ''' is available by any route.
        ''' </summary>
        Private ReadOnly Property NI194_TotalDiscountAmount() As Decimal Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.TotalDiscountAmount
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A ReadOnly Decimal; it throws rather than returning zero.
        ''' </summary>
        Private ReadOnly Property NI195_TotalAgencyDiscountAmount() As Decimal Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.TotalAgencyDiscountAmount
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A read-write String; an assignment here does not set IsCouponCodeEntered below, since
        ''' the setter throws first.
        ''' </summary>
        Private Property NI196_CouponCode() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.CouponCode
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A ReadOnly Boolean; a caller that gates a Renew call on it stops at this getter.
        ''' </summary>
        Private ReadOnly Property NI197_CanRenewOrder() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.CanRenewOrder
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A ReadOnly Decimal; UseOnlyNewLinesForWebBillMeNow has no effect on it, since neither
        ''' does anything but throw.
        ''' </summary>
        Private ReadOnly Property NI198_TotalWebBillMeNowOrderAmount() As Decimal Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.TotalWebBillMeNowOrderAmount
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A read-write IOrderTransfers; OrderTransfer above returns the same type and throws too.
        ''' </summary>
        Private Property NI199_OrderTransfers() As Global.CALNENIX.API.OrderInfo.IOrderTransfers Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.OrderTransfers
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.CALNENIX.API.OrderInfo.IOrderTransfers)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A ReadOnly Boolean; it throws rather than answering False.
        ''' </summary>
        Private ReadOnly Property NI200_IsOrderMasterChange() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.IsOrderMasterChange
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A ReadOnly Boolean; Batch above throws as well.
        ''' </summary>
        Private ReadOnly Property NI201_IsPOSBatchRequired() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.IsPOSBatchRequired
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A ReadOnly AccountingInfo collection that throws on read.
        ''' </summary>
        Private ReadOnly Property NI202_TransactionDetails() As Global.CALNENIX.API.AccountingInfo.IARTransactionDetails Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.TransactionDetails
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A read-write String; both accessors throw.
        ''' </summary>
        Private Property NI203_POSWarehouseId() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.POSWarehouseId
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A ReadOnly Boolean; no payment state is read.
        ''' </summary>
        Private ReadOnly Property NI204_IsPaymentAllowed() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.IsPaymentAllowed
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A ReadOnly Boolean; it throws without reading any bill customer member.
        ''' </summary>
        Private ReadOnly Property NI205_IsBillCreditStatusStop() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.IsBillCreditStatusStop
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A ReadOnly ICustomer; the agency id pair above throws too, so no customer can be
        ''' resolved through this class.
        ''' </summary>
        Private ReadOnly Property NI206_AdvertisingAgencyCustomer() As Global.CALNENIX.API.CustomerInfo.ICustomer Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.AdvertisingAgencyCustomer
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A ReadOnly AdvertisingInfo list that throws on read.
        ''' </summary>
        Private ReadOnly Property NI207_AdvertisingMediaList() As Global.CALNENIX.API.AdvertisingInfo.IAdvertisingMediaList Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.AdvertisingMediaList
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' The ICode form of AdvertisingRateCardYearCodeString; both accessors throw.
        ''' </summary>
        Private Property NI208_AdvertisingRateCardYearCode() As Global.CALNENIX.API.Core.ICode Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.AdvertisingRateCardYearCode
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.CALNENIX.API.Core.ICode)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' The String form; nothing is stored.
        ''' </summary>
        Private Property NI209_AdvertisingRateCardYearCodeString() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.AdvertisingRateCardYearCodeString
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Boolean and read-write; RefundOrder is not affected, since nothing is stored.
        ''' </summary>
        Private Property NI210_IsAutoRefund() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.IsAutoRefund
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Boolean and read-write; CanEmployerMatchDonation below throws as well.
        ''' </summary>
        Private Property NI211_FundraisingGiveEmployerCreditFlag() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.FundraisingGiveEmployerCreditFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A ReadOnly info list; it throws before any list exists.
        ''' </summary>
        Private ReadOnly Property NI212_OrderAdvancedAdjustments() As Global.CALNENIX.API.OrderInfo.IOrderAdvancedAdjustmentInfoList Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.OrderAdvancedAdjustments
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A ReadOnly String; it throws rather than returning an empty symbol.
        ''' </summary>
        Private ReadOnly Property NI213_InvoiceCurrencySymbol() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.InvoiceCurrencySymbol
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A ReadOnly String, throwing like InvoiceCurrencySymbol.
        ''' </summary>
        Private ReadOnly Property NI214_BaseCurrencySymbol() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.BaseCurrencySymbol
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' Integer and read-write; the setter throws, so no line is marked, and the getter never
        ''' returns 0.
        ''' </summary>
        Private Property NI215_LineCurrentlyEdited() As Integer Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.LineCurrentlyEdited
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Integer)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A read-write String; both accessors throw.
        ''' </summary>
        Private Property NI216_OrderCreationStatus() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.OrderCreationStatus
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A ReadOnly list; BillToCustomerHasCreditsOrUARs below throws as well.
        ''' </summary>
        Private ReadOnly Property NI217_CustomerUnappliedReceiptsAndCreditsList() As Global.CALNENIX.API.OrderInfo.ICustomerUnappliedReceiptsAndCreditsList Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.CustomerUnappliedReceiptsAndCreditsList
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A read-write String; no value is kept between the setter and the getter.
        ''' </summary>
        Private Property NI218_AutoTransferRecieptInfo() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.AutoTransferRecieptInfo
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A ReadOnly Boolean; it throws without reading CustomerUnappliedReceiptsAndCreditsList.
        ''' </summary>
        Private ReadOnly Property NI219_BillToCustomerHasCreditsOrUARs() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.BillToCustomerHasCreditsOrUARs
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A read-write String; BillSalesTerritory below behaves the same way.
        ''' </summary>
        Private Property NI220_ShipSalesTerritory() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.ShipSalesTerritory
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A read-write String, matching ShipSalesTerritory; both accessors throw.
        ''' </summary>
        Private Property NI221_BillSalesTerritory() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.BillSalesTerritory
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Boolean and read-write; ReturnOrder is unaffected, since no value is kept.
        ''' </summary>
        Private Property NI222_IsReturnToInventory() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.IsReturnToInventory
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A read-write, non-generic Hashtable; an assigned table is not kept, so a later read
        ''' could not return it and throws instead.
        ''' </summary>
        Private Property NI223_OrderTaxAddressIds() As Global.System.Collections.Hashtable Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.OrderTaxAddressIds
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.System.Collections.Hashtable)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Boolean and read-write; LockedCurrency below throws regardless of what is assigned here.
        ''' </summary>
        Private Property NI224_IsOrderCurrencyLocked() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.IsOrderCurrencyLocked
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Typed with an enum from CALNENIX.Enumerations; the getter throws instead of returning
        ''' the enum's zero value.
        ''' </summary>
        Private Property NI225_AmountDisplayMode() As Global.CALNENIX.Enumerations.OrderInfo.CurrencyToDisplay Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.AmountDisplayMode
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.CALNENIX.Enumerations.OrderInfo.CurrencyToDisplay)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A ReadOnly String; it throws whatever was assigned to IsOrderCurrencyLocked, since that
        ''' setter throws too.
        ''' </summary>
        Private ReadOnly Property NI226_LockedCurrency() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.LockedCurrency
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A ReadOnly Boolean; TotalOrderPaid below throws as well.
        ''' </summary>
        Private ReadOnly Property NI227_IsPaymentReceived() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.IsPaymentReceived
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A ReadOnly String; AmountDisplayMode is not consulted.
        ''' </summary>
        Private ReadOnly Property NI228_DisplayCurrency() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.DisplayCurrency
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A ReadOnly String; IsBaseCurrency above throws too.
        ''' </summary>
        Private ReadOnly Property NI229_BaseCurrency() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.BaseCurrency
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A ReadOnly Boolean; the setter of CurrencyCode throws, so no change is ever recorded for
        ''' this to report.
        ''' </summary>
        Private ReadOnly Property NI230_IsCurrencyCodeChanged() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.IsCurrencyCodeChanged
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A ReadOnly Decimal; CouponCode above throws as well.
        ''' </summary>
        Private ReadOnly Property NI231_TotalCouponAmount() As Decimal Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.TotalCouponAmount
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A ReadOnly Integer; it throws rather than returning 0, so no calculation that uses it
        ''' can run.
        ''' </summary>
        Private ReadOnly Property NI232_InvoiceCurrencyPrecision() As Integer Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.InvoiceCurrencyPrecision
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A ReadOnly Integer, throwing like InvoiceCurrencyPrecision.
        ''' </summary>
        Private ReadOnly Property NI233_BaseCurrencyPrecision() As Integer Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.BaseCurrencyPrecision
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A read-write String; BillMasterCustomerId above is not consulted.
        ''' </summary>
        Private Property NI234_OldBillMasterCustomerId() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.OldBillMasterCustomerId
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A read-write Integer, the sub id half of the OldBill pair; both accessors throw.
        ''' </summary>
        Private Property NI235_OldBillSubCustomerId() As Integer Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.OldBillSubCustomerId
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Integer)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Typed with CALNENIX.Interfaces.IRequestSet; an assigned set is not kept.
        ''' </summary>
        Private Property NI236_AdditionalRequests() As Global.CALNENIX.Interfaces.IRequestSet Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.AdditionalRequests
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.CALNENIX.Interfaces.IRequestSet)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A read-write Integer; no value is kept, so 0 is never returned.
        ''' </summary>
        Private Property NI237_ExpiredOrdersMessageResponse() As Integer Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.ExpiredOrdersMessageResponse
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Integer)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Boolean and read-write; the setter of RateStructure throws, so nothing here records a
        ''' change.
        ''' </summary>
        Private Property NI238_IsRateStructureChangedManually() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.IsRateStructureChangedManually
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A read-write, non-generic Hashtable; the getter throws rather than returning an empty
        ''' table.
        ''' </summary>
        Private Property NI239_UsedInventoryDetails() As Global.System.Collections.Hashtable Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.UsedInventoryDetails
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.System.Collections.Hashtable)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Boolean and read-write; setting it refreshes nothing, since the setter throws.
        ''' </summary>
        Private Property NI240_RefreshDisplayAmountProperties() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.RefreshDisplayAmountProperties
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A ReadOnly Decimal; TotalOrderPaidInclDeferred below is a separate member that also
        ''' throws.
        ''' </summary>
        Private ReadOnly Property NI241_TotalOrderPaid() As Decimal Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.TotalOrderPaid
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' Boolean and read-write; RecalculatePaymentSchedule above throws whether or not this is
        ''' set.
        ''' </summary>
        Private Property NI242_DeferPaymentScheduleCalculation() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.DeferPaymentScheduleCalculation
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A read-write String, another of the Pos... members; both accessors throw.
        ''' </summary>
        Private Property NI243_PosCounty() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.PosCounty
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A read-write String; like PosCounty, it keeps no value.
        ''' </summary>
        Private Property NI244_PosCity() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.PosCity
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A ReadOnly String; ResetSessionID above throws too, so this value can be neither read
        ''' nor reset.
        ''' </summary>
        Private ReadOnly Property NI245_SessionID() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.SessionID
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A ReadOnly Decimal; it throws rather than returning zero.
        ''' </summary>
        Private ReadOnly Property NI246_TotalOrderPaidInclDeferred() As Decimal Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.TotalOrderPaidInclDeferred
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A ReadOnly ApplicationInfo type; OrganizationId above throws too.
        ''' </summary>
        Private ReadOnly Property NI247_OrganizationInfo() As Global.CALNENIX.API.ApplicationInfo.IApplicationOrganization Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.OrganizationInfo
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A ReadOnly ApplicationInfo type; OrganizationUnitId above throws too.
        ''' </summary>
        Private ReadOnly Property NI248_OrganizationUnitInfo() As Global.CALNENIX.API.ApplicationInfo.IApplicationOrganizationUnit Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.OrganizationUnitInfo
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A ReadOnly Boolean; EmployerCustomer below throws as well.
        ''' </summary>
        Private ReadOnly Property NI249_CanEmployerMatchDonation() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.CanEmployerMatchDonation
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' Boolean and read-write; setting it has no effect on Comments above.
        ''' </summary>
        Private Property NI250_IsCommentsUpdateRequired() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.IsCommentsUpdateRequired
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A read-write String; both accessors throw.
        ''' </summary>
        Private Property NI251_ReturnComments() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.ReturnComments
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A read-write String; no value is kept.
        ''' </summary>
        Private Property NI252_OrderCreatedFrom() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.OrderCreatedFrom
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Boolean and read-write; setting it changes nothing for the discount members, all of
        ''' which throw.
        ''' </summary>
        Private Property NI253_IgnoreRefetchOfDiscount() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.IgnoreRefetchOfDiscount
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A ReadOnly Boolean; it throws rather than answering False.
        ''' </summary>
        Private ReadOnly Property NI254_IsCreditInfoExists() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.IsCreditInfoExists
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A read-write Date; both accessors throw, as do those of NewTransferDetailCycleEndDate.
        ''' </summary>
        Private Property NI255_NewTransferDetailCycleBeginDate() As Date Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.NewTransferDetailCycleBeginDate
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Date)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A read-write Date; no check against the begin date is made, since neither value is kept.
        ''' </summary>
        Private Property NI256_NewTransferDetailCycleEndDate() As Date Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.NewTransferDetailCycleEndDate
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Date)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A read-write, non-generic Hashtable; assigning a table does not keep it.
        ''' </summary>
        Private Property NI257_PreviousShipAmounts() As Global.System.Collections.Hashtable Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.PreviousShipAmounts
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.System.Collections.Hashtable)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A ReadOnly Decimal; it throws rather than returning zero.
        ''' </summary>
        Private ReadOnly Property NI258_TotalWriteoffAmount() As Decimal Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.TotalWriteoffAmount
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' Boolean and read-write; ComputeAmountForDetailWithRefetchDiscountOnInvoicedLines above
        ''' does not read it.
        ''' </summary>
        Private Property NI259_RefetchDiscountOnInvoicedLines() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.RefetchDiscountOnInvoicedLines
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Boolean and read-write; no value is kept.
        ''' </summary>
        Private Property NI260_IsRecomputeFromReturn() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.IsRecomputeFromReturn
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A ReadOnly Boolean; SetPrimaryEmployerAsBillTo above throws too.
        ''' </summary>
        Private ReadOnly Property NI261_CanBillPrimaryEmployer() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.CanBillPrimaryEmployer
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A ReadOnly Boolean; it throws rather than answering False.
        ''' </summary>
        Private ReadOnly Property NI262_IsBilledToPrimaryEmployer() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.IsBilledToPrimaryEmployer
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A ReadOnly Boolean; the shopping cart location members above throw as well.
        ''' </summary>
        Private ReadOnly Property NI263_IsShoppingCartOrder() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.IsShoppingCartOrder
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' Boolean and read-write; the setter of MarketCode throws, so this is never set as a side
        ''' effect.
        ''' </summary>
        Private Property NI264_MarketCodeAppliedOnOrderline() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.MarketCodeAppliedOnOrderline
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A read-write String; the AddProduct overload with ship customer arguments does not set
        ''' it, since it throws too.
        ''' </summary>
        Private Property NI265_LineLevelShipMasterCustomerId() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.LineLevelShipMasterCustomerId
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' The Integer half of the line-level ship pair; both accessors throw.
        ''' </summary>
        Private Property NI266_LineLevelShipSubCustomerId() As Integer Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.LineLevelShipSubCustomerId
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Integer)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Boolean and read-write; SetFreeShippingQualifications above does not set it.
        ''' </summary>
        Private Property NI267_QualifiedForFreeShipping() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.QualifiedForFreeShipping
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A read-write String, one of several free-shipping id strings here, none of which keeps a
        ''' value.
        ''' </summary>
        Private Property NI268_FreeShippingID() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.FreeShippingID
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A ReadOnly Boolean; QualifiedForFreeShipping above is not consulted.
        ''' </summary>
        Private ReadOnly Property NI269_IsOrderEligibleForFreeShipping() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.IsOrderEligibleForFreeShipping
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' Boolean and read-write; the setter of ShipAddressId throws, so nothing assigned there
        ''' raises this.
        ''' </summary>
        Private Property NI270_IsMasterShipAddressChanged() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.IsMasterShipAddressChanged
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Boolean and read-write; assigning OrderMethodCode does not set it, since that setter
        ''' throws first.
        ''' </summary>
        Private Property NI271_IsOrderMethodCodeChanged() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.IsOrderMethodCodeChanged
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Boolean and read-write; no value is kept.
        ''' </summary>
        Private Property NI272_IsCouponCodeEntered() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.IsCouponCodeEntered
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Boolean and read-write, paired by name with IsCouponCodeEntered; both throw.
        ''' </summary>
        Private Property NI273_IsMarketCodeEntered() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.IsMarketCodeEntered
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A read-write String; both accessors throw.
        ''' </summary>
        Private Property NI274_MarketCodeFreeShippingId() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.MarketCodeFreeShippingId
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A read-write String; CouponCode above is not consulted.
        ''' </summary>
        Private Property NI275_CouponFreeShippingId() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.CouponFreeShippingId
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A read-write String; no value is kept.
        ''' </summary>
        Private Property NI276_OrderQualifiedFreeShippingId() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.OrderQualifiedFreeShippingId
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Boolean and read-write; it throws rather than answering either way.
        ''' </summary>
        Private Property NI277_IsDomesticAddress() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.IsDomesticAddress
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' The ICode form of FreeShippingQualificationTypeString; both accessors throw.
        ''' </summary>
        Private Property NI278_FreeShippingQualificationType() As Global.CALNENIX.API.Core.ICode Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.FreeShippingQualificationType
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.CALNENIX.API.Core.ICode)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' The String form; nothing links it to the ICode property, because neither stores a value.
        ''' </summary>
        Private Property NI279_FreeShippingQualificationTypeString() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.FreeShippingQualificationTypeString
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Boolean and read-write; ApplyOrRemoveFreeManualShipping above does not set it.
        ''' </summary>
        Private Property NI280_ManualFreeShippingFlag() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.ManualFreeShippingFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A ReadOnly Boolean; it throws rather than answering False.
        ''' </summary>
        Private ReadOnly Property NI281_CanApplyFreeManualShipping() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.CanApplyFreeManualShipping
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A ReadOnly IOrderDetails, the same type as Details; enumerating it through the interface
        ''' fails at the getter.
        ''' </summary>
        Private ReadOnly Property NI282_QuestionnairesOrderDetails() As Global.CALNENIX.API.OrderInfo.IOrderDetails Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.QuestionnairesOrderDetails
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A ReadOnly String; it throws rather than returning an empty value.
        ''' </summary>
        Private ReadOnly Property NI283_QuestionnaireIndicator() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.QuestionnaireIndicator
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A ReadOnly Boolean; QuestionnairesOrderDetails above throws as well.
        ''' </summary>
        Private ReadOnly Property NI284_QuestionnaireExist() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.QuestionnaireExist
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A read-write String that forms another id pair with EmployerSubCustomerId; both throw.
        ''' </summary>
        Private Property NI285_EmployerMasterCustomerId() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.EmployerMasterCustomerId
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' The Integer half of the employer pair; both accessors throw.
        ''' </summary>
        Private Property NI286_EmployerSubCustomerId() As Integer Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.EmployerSubCustomerId
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Integer)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A ReadOnly ICustomer; the employer id pair above cannot be read, and this getter throws
        ''' too.
        ''' </summary>
        Private ReadOnly Property NI287_EmployerCustomer() As Global.CALNENIX.API.CustomerInfo.ICustomer Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.EmployerCustomer
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A ReadOnly Boolean; BillToCustomer above throws, so nothing is looked up.
        ''' </summary>
        Private ReadOnly Property NI288_IsBillCustomerMember() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.IsBillCustomerMember
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A ReadOnly Boolean; RemoveDirtyOrderLines above throws as well.
        ''' </summary>
        Private ReadOnly Property NI289_IsDirtyLineExists() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.IsDirtyLineExists
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A ReadOnly collection; RecalculatePaymentSchedule does not fill it, since both throw.
        ''' </summary>
        Private ReadOnly Property NI290_PaymentSchedules() As Global.CALNENIX.API.OrderInfo.IOrderPaymentSchedules Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.PaymentSchedules
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' Boolean and read-write; OrderDate and the other dates here are not affected, since
        ''' nothing is kept.
        ''' </summary>
        Private Property NI291_OverrideTransactionDateWithSaleDate() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.OverrideTransactionDateWithSaleDate
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Boolean and read-write; no value is kept.
        ''' </summary>
        Private Property NI292_ActivateWebOrderFromBackOffice() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.ActivateWebOrderFromBackOffice
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A read-write String; both accessors throw.
        ''' </summary>
        Private Property NI293_ExcludedChaptersFromWebJoin() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.ExcludedChaptersFromWebJoin
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A read-write String and the last member of the region; the Renew overloads above do not
        ''' write it, since they throw first.
        ''' </summary>
        Private Property NI294_LinesRemovedDuringRenewal() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMaster.LinesRemovedDuringRenewal
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

#End Region

    End Class

End Namespace
