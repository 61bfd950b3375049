' Declares the public contracts for order-related business objects in the OrderInfo namespace:
' staged asynchronous order lines, order masters, membership associates and subscriptions,
' membership views, payment schedules, payor audits, product questions with their options and
' answers, purchasing groups and receipt views. Each entity interface inherits
' Core.IBusinessObject and has a matching collection interface inheriting
' Core.IBusinessObjectCollection, which restates Item, CreateNew, AddNew, Add and Remove with that
' collection's item type. All collections but one also declare a Fill overload whose arguments
' line up with key properties of the item. Several entities link to one another through read-only
' navigation properties, and coded values usually appear twice, once as a Core.ICode and once as a
' plain String.
Option Explicit On
Option Strict On

Imports CALNENIX.API.Core

Namespace OrderInfo

#Region " Interfaces "
	''' <summary>
	''' Almost entirely read-only view of one staged asynchronous order line. The payor, bill-to and
	''' ship-to parties are each given as a master id String plus an Integer sub id. Three
	''' CustomerInfo.ICustomers properties are declared for the ship, bill and payor parties.
	''' BillCustomerName and the block from ProductCode down are the only settable members.
	''' </summary>
	Public Interface IOrderMasterAsyncDetailsView
		Inherits Core.IBusinessObject


		''' <summary>
		''' OrderMasterAsyncId together with OnsiteOrderLineNo matches the two arguments of
		''' IOrderMasterAsyncDetailsViewList.Fill. OrderMasterAsyncId alone matches
		''' IOrderMasterAsyncs.Fill.
		''' </summary>
		ReadOnly Property OrderMasterAsyncId() As Long
		''' <summary>
		''' Batch has the same String type as the argument of OpenBatchForProcess and of the String
		''' overload of ProcessToProduction, so a value read here can be passed there without
		''' conversion.
		''' </summary>
		ReadOnly Property Batch() As String
		ReadOnly Property OrganizationId() As String
		ReadOnly Property OrganizationUnitId() As String
		ReadOnly Property BillMasterCustomerId() As String
		ReadOnly Property BillSubCustomerId() As Integer
		ReadOnly Property ShipMasterCustomerId() As String
		ReadOnly Property ShipSubCustomerId() As Integer
		ReadOnly Property OrderDate() As Date
		ReadOnly Property ProcessedToProductionFlag() As Boolean
		''' <summary>
		''' Date is a structure, so this property can never return a null reference; whether the
		''' date carries meaning has to be judged alongside ProcessedToProductionFlag or from the
		''' value itself.
		''' </summary>
		ReadOnly Property ProcessedToProductionDate() As Date
		''' <summary>
		''' Coded fields come in pairs such as ReceiptTypeCode and ReceiptTypeCodeString. The first
		''' returns a Core.ICode object and the second a plain String, so callers that need only the
		''' code text can skip the ICode.
		''' </summary>
		ReadOnly Property ReceiptTypeCode() As Core.ICode
		ReadOnly Property ReceiptTypeCodeString() As String
		ReadOnly Property CheckReference() As String
		ReadOnly Property CCTransactionId() As String
		ReadOnly Property PayorMasterCustomerId() As String
		ReadOnly Property PayorSubCustomerId() As Integer
		ReadOnly Property ProcessingStatusCode() As Core.ICode
		ReadOnly Property ProcessingStatusCodeString() As String
		ReadOnly Property ProductId() As Long
		ReadOnly Property Description() As String
		ReadOnly Property Amount() As Decimal
		ReadOnly Property ReceivedAtSiteFlag() As Boolean
		ReadOnly Property Comments() As String
		ReadOnly Property MarketCode() As Core.ICode
		ReadOnly Property MarketCodeString() As String
		ReadOnly Property ListCode() As Core.ICode
		ReadOnly Property ListCodeString() As String
		ReadOnly Property KeyCode() As Core.ICode
		ReadOnly Property KeyCodeString() As String
		ReadOnly Property Campaign() As String
		ReadOnly Property Fund() As String
		ReadOnly Property Appeal() As String
		ReadOnly Property FundRaisingEventId() As Long
		ReadOnly Property FundRaisingEventDetailId() As Long
		''' <summary>
		''' These three return the collection type CustomerInfo.ICustomers, not the single ICustomer
		''' used by the membership and audit interfaces below, so a caller indexes into a collection
		''' to reach one customer.
		''' </summary>
		ReadOnly Property ShipCustomerInfo() As CALNENIX.API.CustomerInfo.ICustomers
		ReadOnly Property BillCustomerInfo() As CALNENIX.API.CustomerInfo.ICustomers
		ReadOnly Property PayorInfo() As CALNENIX.API.CustomerInfo.ICustomers
		''' <summary>
		''' BillCustomerName is the only settable member in the block above the blank line; every
		''' other member of that block is ReadOnly.
		''' </summary>
		Property BillCustomerName() As String
		ReadOnly Property OnsiteOrderLineNo() As Integer

        ''' <summary>
        ''' From here to the end of the interface every member is settable. This includes the
        ''' recurring gift fields, which pair a Core.ICode with a String for both status and
        ''' frequency.
        ''' </summary>
        Property ProductCode() As String
		Property OrderNumber() As String
		Property OrderRejectReason() As String
		Property RecurringGiftFlag() As Boolean
		Property NextRecurringGiftDate() As Date
		Property RecurringGiftStatusCode() As Core.ICode
		Property RecurringGiftStatusCodeString() As String
		Property GiftFrequencyCode() As Core.ICode
		Property GiftFrequencyCodeString() As String

    End Interface

	''' <summary>
	''' Shadows on CreateNew and AddNew hides every base member of those names whatever its
	''' signature, so only the typed versions are visible through this interface. Overloads on Item,
	''' Add, Remove and Fill hides only a base member with the identical parameter list and leaves
	''' other signatures callable. The same pattern repeats in every collection interface below.
	''' </summary>
	Public Interface IOrderMasterAsyncDetailsViewList
		Inherits Core.IBusinessObjectCollection

		Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IOrderMasterAsyncDetailsView
		Shadows Function CreateNew() As IOrderMasterAsyncDetailsView
		Shadows Function AddNew() As IOrderMasterAsyncDetailsView
		Overloads Function Add(ByVal Item As IOrderMasterAsyncDetailsView) As Integer
		Overloads Sub Remove(ByVal Item As IOrderMasterAsyncDetailsView)
		''' <summary>
		''' The Long and Integer parameter types match OrderMasterAsyncId and OnsiteOrderLineNo on
		''' the view, so values read from a row pass straight back without conversion.
		''' </summary>
		Overloads Sub Fill(ByVal OrderMasterAsyncId As Long, ByVal OnsiteOrderLineNo As Integer)

	End Interface

	Public Interface IOrderMasterAsyncs
		Inherits Core.IBusinessObjectCollection

		Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IOrderMasterAsync
		Shadows Function CreateNew() As IOrderMasterAsync
		Shadows Function AddNew() As IOrderMasterAsync
		Overloads Function Add(ByVal Item As IOrderMasterAsync) As Integer
		Overloads Sub Remove(ByVal Item As IOrderMasterAsync)
		Overloads Sub Fill(ByVal OrderMasterAsyncId As Long)

		Function OpenBatchForProcess(ByVal Batch As String) As String
        ''' <summary>
        ''' ProcessToProduction has two overloads that differ in both parameters and result: the
        ''' (Long, Long) form returns Boolean and the (String) form returns String. Overload
        ''' resolution picks by argument type. ProcessToProduction("B1") selects the String form,
        ''' and ProcessToProduction(12, 3) selects the Long form because the Integer literals widen
        ''' to Long. Option Strict forbids converting a String to Long implicitly, so the two forms
        ''' never compete for the same call.
        ''' </summary>
        Function ProcessToProduction(ByVal AsyncMasterID As Long, ByVal TRSId As Long) As Boolean
        Function ProcessToProduction(ByVal Batch As String) As String

    End Interface

	''' <summary>
	''' Typed collection of IOrderMaster with creation, printing and lookup methods. The Skip flags,
	''' workflow fields, segment qualifiers, NotReadyToSaveFlag and CreateOrderInPreviewMode are
	''' properties of the collection, not of IOrderMaster, so each value is held once per collection
	''' instance rather than per order.
	''' </summary>
	Public Interface IOrderMasters
		Inherits Core.IBusinessObjectCollection

		Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IOrderMaster
		Shadows Function CreateNew() As IOrderMaster
		Shadows Function AddNew() As IOrderMaster
		Overloads Function Add(ByVal Item As IOrderMaster) As Integer
		Overloads Sub Remove(ByVal Item As IOrderMaster)
		Overloads Sub Fill(ByVal OrderNumber As String)
        Overloads ReadOnly Property ReportFileName() As String
        Property SkipPastMeetingValidation() As Boolean
        Property SkipBadAddressValidation() As Boolean
        Property SkipAlreadyRegisteredValidation() As Boolean
        Property SkipMeetingCountValidation() As Boolean
        ''' <summary>
        ''' This first CreateNewOrder overload requires a Long product id, a customer id String and
        ''' an Integer sub id, and ContractId defaults to 0. A call CreateNewOrder(5, "C1", 0)
        ''' resolves here: Integer 5 widens to Long, while Option Strict rejects converting 5 to the
        ''' String first parameter of the other overload.
        ''' </summary>
        Overloads Function CreateNewOrder(ByVal ProductID As Long, ByVal CustomerID As String, ByVal SubCustomerId As Integer, Optional ByVal ContractId As Long = 0) As IOrderMaster
		''' <summary>
		''' Only the ship-to customer id is required here, so CreateNewOrder("C1") can resolve only
		''' to this overload. ProductID is Integer rather than Long, so under Option Strict a Long
		''' product id needs an explicit CInt to use this form. VB compiles optional defaults such
		''' as Quantity = 1 into each call site, so changing a default takes effect only when
		''' callers are recompiled.
		''' </summary>
		Overloads Function CreateNewOrder(ByVal ShipCustomerId As String, Optional ByVal ShipSubCustomerId As Integer = 0, Optional ByVal ProductID As Integer = 0, Optional ByVal RateStructure As String = Nothing, Optional ByVal RateCode As String = Nothing, Optional ByVal ShipVia As String = Nothing, Optional ByVal Quantity As Integer = 1, Optional ByVal BillCustomerId As String = Nothing, Optional ByVal BillSubCustomerId As Integer = 0) As IOrderMaster
		''' <summary>
		''' The first three parameters are required. The rest are optional and can be passed by
		''' name, as in InvoiceNo:="123", skipping those in between. ConfirmationDate defaults to
		''' Nothing, which for a Date means Date.MinValue, so an omitted date cannot be told apart
		''' from an explicit MinValue. The String options default to the empty string, not Nothing.
		''' </summary>
		Overloads Function PrintACKorINV(ByVal ReportTitle As String, ByVal Format As String, ByVal CalledFrom As String, Optional ByVal OrderNumber As String = "", Optional ByVal WhereClause As String = "", Optional ByVal poDSCollOrderLineNo As DataSet = Nothing, Optional ByVal TRSJobID As Long = 0, Optional ByVal ConfirmationDate As Date = Nothing, Optional ByVal LineStatus As String = "", Optional ByVal InvoiceNo As String = "", Optional ByVal GroupBy As String = "") As String
		''' <summary>
		''' The property is chosen by a name passed as a String, so a misspelt name is not caught at
		''' compile time.
		''' </summary>
		Overloads Function GetDeSerializedData(ByVal OrderNumber As String, ByVal OrderLineNumber As Integer, ByVal PropertyName As String) As String
        ''' <summary>
        ''' Takes the same String order number as Fill but returns one IOrderMaster, whereas Fill is
        ''' a Sub with no result.
        ''' </summary>
        Overloads Function GetOrder(ByVal OrderNumber As String) As IOrderMaster
        Property WorkflowId As String
        Property WorkflowName As String
        Property NotReadyToSaveFlag As Boolean
        Property SegmentQualifier1 As String
        Property SegmentQualifier2 As String
        ''' <summary>
        ''' UpdateableMemberBenefitsString and IsDomesticAddress are read-only on the collection, so
        ''' they can be queried but not set through this interface.
        ''' </summary>
        ReadOnly Property UpdateableMemberBenefitsString As String
        ReadOnly Property IsDomesticAddress As Boolean
        Property CreateOrderInPreviewMode As Boolean

    End Interface

	''' <summary>
	''' OrderNumber, OrderLineNumber, MasterCustomerId and SubCustomerId match, in order, the four
	''' arguments of IOrderMembershipAssociates.Fill. AddedBy, AddedOn, ChangedBy, ChangedOn and
	''' ConcurrencyId are read-only here, as on most entities in this file, so callers cannot set
	''' them through the interface.
	''' </summary>
	Public Interface IOrderMembershipAssociate
		Inherits Core.IBusinessObject

		Property OrderNumber() As String
		Property OrderLineNumber() As Integer
		Property MasterCustomerId() As String
		Property SubCustomerId() As Integer
		Property AssociateClassCode() As Core.ICode
		Property AssociateClassCodeString() As String
		ReadOnly Property AddedBy() As String
		ReadOnly Property AddedOn() As Date
		ReadOnly Property ChangedBy() As String
		ReadOnly Property ChangedOn() As Date
		ReadOnly Property ConcurrencyId() As Long
		''' <summary>
		''' Customer and OrderDetail are read-only links to a single CustomerInfo.ICustomer and to
		''' an IOrderDetail. AssociateName and AssociateJobTitle are read-only Strings.
		''' </summary>
		ReadOnly Property Customer() As CALNENIX.API.CustomerInfo.ICustomer
		ReadOnly Property AssociateName() As String
		ReadOnly Property AssociateJobTitle() As String
		Property AssociateStatusCode() As Core.ICode
		Property AssociateStatusCodeString() As String
		Property AssociateStatusDate() As Date

		ReadOnly Property OrderDetail() As IOrderDetail

	End Interface

	Public Interface IOrderMembershipAssociates
		Inherits Core.IBusinessObjectCollection

		Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IOrderMembershipAssociate
		Shadows Function CreateNew() As IOrderMembershipAssociate
		Shadows Function AddNew() As IOrderMembershipAssociate
		Overloads Function Add(ByVal Item As IOrderMembershipAssociate) As Integer
		Overloads Sub Remove(ByVal Item As IOrderMembershipAssociate)
		Overloads Sub Fill(ByVal OrderNumber As String, ByVal OrderLineNumber As Integer, ByVal MasterCustomerId As String, ByVal SubCustomerId As Integer)

	End Interface

	''' <summary>
	''' Every member is ReadOnly, so this household member view offers no way to change data. It
	''' combines customer, membership date, status and corporate fields for one order line.
	''' </summary>
	Public Interface IOrderMembershipInfoHouseholdMemberView
		Inherits Core.IBusinessObject

		ReadOnly Property CustomerHouseholdMemberId() As Long
		ReadOnly Property CustomerHouseholdId() As String
		ReadOnly Property LastFirstName() As String
		ReadOnly Property Association() As String
		ReadOnly Property Primaryassociationflag() As Boolean
		ReadOnly Property Membership() As String
		ReadOnly Property InitialBeginDate() As Date
		ReadOnly Property CycleBeginDate() As Date
		ReadOnly Property CycleEndDate() As Date
		ReadOnly Property GraceDate() As Date
		''' <summary>
		''' Line status and fulfill status each appear three ways: as an ICode, as the code String
		''' and as a separate description String.
		''' </summary>
		ReadOnly Property LineStatusCode() As Core.ICode
		ReadOnly Property LineStatusCodeString() As String
		ReadOnly Property LineStatusDescr() As String
		ReadOnly Property FulfillStatusCode() As Core.ICode
		ReadOnly Property FulfillStatusCodeString() As String
		ReadOnly Property FulfillStatusDescr() As String
		ReadOnly Property ShipMasterCustomerId() As String
		ReadOnly Property ShipSubCustomerId() As Integer
		ReadOnly Property OrganizationId() As String
		ReadOnly Property OrganizationUnitId() As String
		ReadOnly Property OrderNumber() As String
		ReadOnly Property OrderLineNumber() As Integer
		ReadOnly Property OrderDate() As Date
		ReadOnly Property ProductId() As Long
		ReadOnly Property ProductCode() As String
		ReadOnly Property ParentProduct() As String
		ReadOnly Property PrimaryLevelFlag() As Boolean
		ReadOnly Property CorporateMasterCustomerID() As String
		ReadOnly Property CorporateSubCustomerID() As Integer
		ReadOnly Property CorpName() As String
		''' <summary>
		''' AssociateClassCode is a plain String here, while IOrderMembershipAssociate exposes it as
		''' a Core.ICode with a separate String property. Code moving values between the two
		''' interfaces therefore uses the String form.
		''' </summary>
		ReadOnly Property AssociateClassCode() As String
		ReadOnly Property RecordTypeCode() As Core.ICode
		ReadOnly Property RecordTypeCodeString() As String
		ReadOnly Property DonationFlag() As Boolean
		ReadOnly Property AssociateClassDescr() As String
		ReadOnly Property AssociateStatusDescr() As String
		ReadOnly Property AssociateStatusDate() As Date
		ReadOnly Property IncludeInMemberCountsFlag() As Boolean
		ReadOnly Property CorporateCustomer() As CALNENIX.API.CustomerInfo.ICustomer
		ReadOnly Property CurrencyCode() As String
		''' <summary>
		''' IsAssociateFlag is Boolean here, whereas IsAssociate on IOrderMembershipInfoView is a
		''' String. Under Option Strict, the String form needs an explicit conversion before it can
		''' be used in a condition.
		''' </summary>
		ReadOnly Property IsAssociateFlag() As Boolean

	End Interface

	Public Interface IOrderMembershipInfoHouseholdMemberViewList
		Inherits Core.IBusinessObjectCollection

		Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IOrderMembershipInfoHouseholdMemberView
		Shadows Function CreateNew() As IOrderMembershipInfoHouseholdMemberView
		Shadows Function AddNew() As IOrderMembershipInfoHouseholdMemberView
		Overloads Function Add(ByVal Item As IOrderMembershipInfoHouseholdMemberView) As Integer
		Overloads Sub Remove(ByVal Item As IOrderMembershipInfoHouseholdMemberView)
		Overloads Sub Fill(ByVal OrderNumber As String, ByVal OrderLineNumber As Integer)

	End Interface

	''' <summary>
	''' Membership view whose fields overlap the household member view but are often typed
	''' differently. OrderLineNumber and RelatedLineNumber are Decimal, while OrderDate,
	''' FulfillStatusCode, LineStatusCode and IsAssociate are Strings. ProductUrl, RecordTypeCode
	''' and RecordTypeDescr are settable; every other member is read-only.
	''' </summary>
	Public Interface IOrderMembershipInfoView
		Inherits Core.IBusinessObject

		ReadOnly Property Association() As String
		ReadOnly Property Membership() As String
		ReadOnly Property InitialBeginDate() As Date
		ReadOnly Property CycleBeginDate() As Date
		ReadOnly Property CycleEndDate() As Date
		ReadOnly Property GraceDate() As Date
		ReadOnly Property ShipMasterCustomerId() As String
		ReadOnly Property ShipSubCustomerId() As Integer
		ReadOnly Property OrganizationId() As String
		ReadOnly Property OrganizationUnitId() As String
		ReadOnly Property OrderNumber() As String
		''' <summary>
		''' Because this is Decimal, an Integer line number from another interface widens into it
		''' implicitly. The reverse assignment needs an explicit CInt under Option Strict: 3D
		''' converts to 3, while 2.5D becomes 2 because CInt rounds halves to the even number.
		''' </summary>
		ReadOnly Property OrderLineNumber() As Decimal
		ReadOnly Property ProductId() As Long
		ReadOnly Property ProductCode() As String
		ReadOnly Property ParentProduct() As String
		ReadOnly Property FulfillStatusCode() As String
		ReadOnly Property LineStatusCode() As String
		''' <summary>
		''' OrderDate is a String here, so using it as a Date needs an explicit conversion; Option
		''' Strict rejects an implicit String to Date conversion.
		''' </summary>
		ReadOnly Property OrderDate() As String
		ReadOnly Property PrimaryLevelFlag() As Boolean
		ReadOnly Property PrimaryAssociationFlag() As Boolean
		ReadOnly Property CorporateMasterCustomerID() As String
		ReadOnly Property CorporateSubCustomerID() As Integer
		ReadOnly Property CurrencyCode() As String
		ReadOnly Property CorporateCustomer() As CALNENIX.API.CustomerInfo.ICustomer
		ReadOnly Property AssociateClassCode() As String
		ReadOnly Property FulfillStatusDescr() As String
		ReadOnly Property LineStatusDescr() As String
		ReadOnly Property CorpName() As String
		ReadOnly Property IsAssociate() As String
		ReadOnly Property AssociateClassDescr() As String
		ReadOnly Property AssociateStatusDescr() As String
		ReadOnly Property AssociateStatusDate() As Date
        ReadOnly Property IncludeInMemberCountsFlag() As Boolean
        ReadOnly Property DonationFlag As Boolean

        Property ProductUrl As String
        Property RecordTypeCode As String
        Property RecordTypeDescr As String
        ReadOnly Property RelatedLineNumber As Decimal
        ReadOnly Property OriginalOrderNumber As String
        ''' <summary>
        ''' RenewalDateNextOrder, RenewToCC, ProductRenewableFlag and CustomerCreditCardProfileId
        ''' are read-only and cannot be set through this view.
        ''' </summary>
        ReadOnly Property RenewalDateNextOrder As Date
        ReadOnly Property RenewToCC As Boolean
        ReadOnly Property ProductRenewableFlag As Boolean
        ReadOnly Property CustomerCreditCardProfileId As Long

    End Interface

	Public Interface IOrderMembershipInfoViewList
		Inherits Core.IBusinessObjectCollection

		Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IOrderMembershipInfoView
		Shadows Function CreateNew() As IOrderMembershipInfoView
		Shadows Function AddNew() As IOrderMembershipInfoView
		Overloads Function Add(ByVal Item As IOrderMembershipInfoView) As Integer
		Overloads Sub Remove(ByVal Item As IOrderMembershipInfoView)
		''' <summary>
		''' The line number parameter is Decimal to match OrderLineNumber on
		''' IOrderMembershipInfoView, and an Integer argument widens to it without a cast.
		''' </summary>
		Overloads Sub Fill(ByVal OrderNumber As String, ByVal OrderLineNumber As Decimal, ByVal ShipMasterCustomerId As String, ByVal ShipSubCustomerId As Integer)

	End Interface

	''' <summary>
	''' OrderNumber, OrderLineNumber, MasterCustomerId, SubCustomerId and SubProductId match, in
	''' order, the five arguments of IOrderMembershipSubscriptions.Fill. Rate, address, quantity,
	''' ship-via, opt-out and print-to-digital transfer members are settable. Customer, Product,
	''' CustomerAddressDetailInfo, OrderDetail and MembershipAssociateInfo are read-only navigation
	''' properties.
	''' </summary>
	Public Interface IOrderMembershipSubscription
		Inherits Core.IBusinessObject

		Property OrderNumber() As String
		Property OrderLineNumber() As Integer
		Property MasterCustomerId() As String
		Property SubCustomerId() As Integer
		Property SubProductId() As Long
		Property SubRateStructure() As Core.ICode
		Property SubRateStructureString() As String
		Property SubRateCode() As Core.ICode
		Property SubRateCodeString() As String
		Property CustomerAddressId() As Long
		Property AddressTypeCode() As Core.ICode
		Property AddressTypeCodeString() As String
		Property OrderQuantity() As Long
		Property BackIssuesFlag() As Boolean

		ReadOnly Property AddedBy() As String
		ReadOnly Property AddedOn() As Date
		ReadOnly Property ChangedBy() As String
		ReadOnly Property ChangedOn() As Date
		ReadOnly Property ConcurrencyId() As Long
		ReadOnly Property Customer() As CALNENIX.API.CustomerInfo.ICustomer
		ReadOnly Property Product() As CALNENIX.API.ProductInfo.IProduct
		Property ShipViaCode() As Core.ICode
		Property ShipViaCodeString() As String

		ReadOnly Property SubscriptionProductName() As String
		ReadOnly Property CustomerName() As String
		ReadOnly Property CustomerAddressDetailInfo() As CALNENIX.API.CustomerInfo.ICustomerAddressDetail
		Property OptedOut() As Boolean
		Property OptedOutDate() As Date
		Property Comments() As String
        Property TransferPrintDigitalDate() As Date
        Property TransferFromToProductId() As Long
        Property EmailNotificationForDigitalSubscriptionFlag() As Boolean
        Property TransferPrintDigitalCode() As Core.ICode
        Property TransferPrintDigitalCodeString() As String
        ReadOnly Property OrderDetail() As IOrderDetail
		Property IsMarkedForDelete() As Boolean
        Property DigitalSubscriptionEmailAddress() As String
        Property RefreshDigitalEmailAddress() As Boolean
        ReadOnly Property MembershipAssociateInfo() As IOrderMembershipAssociate
        ReadOnly Property IsActiveMembershipAssociate() As Boolean

        ''' <summary>
        ''' Both functions take no arguments and return only a Boolean.
        ''' </summary>
        Function TransferToAlternateEdition() As Boolean
		Function AlternateProductExists() As Boolean

	End Interface

	Public Interface IOrderMembershipSubscriptions
		Inherits Core.IBusinessObjectCollection

		Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IOrderMembershipSubscription
		Shadows Function CreateNew() As IOrderMembershipSubscription
		Shadows Function AddNew() As IOrderMembershipSubscription
		Overloads Function Add(ByVal Item As IOrderMembershipSubscription) As Integer
		Overloads Sub Remove(ByVal Item As IOrderMembershipSubscription)
		Overloads Sub Fill(ByVal OrderNumber As String, ByVal OrderLineNumber As Integer, ByVal MasterCustomerId As String, ByVal SubCustomerId As Integer, ByVal SubProductId As Long)
		Function DeleteTransferedUnfulfilledSubscription() As Boolean

	End Interface

	''' <summary>
	''' OrderPaymentScheduleNumber (Long) and OrderPaymentScheduleSequence (Integer) are the two
	''' arguments of IOrderPaymentSchedules.Fill. PercentageDue, DueAmount and ActualDueAmount are
	''' all Decimal, so no floating-point rounding enters these amounts.
	''' </summary>
	Public Interface IOrderPaymentSchedule
		Inherits Core.IBusinessObject

		Property OrderNumber() As String
		Property OrderLineNumber() As Integer
		Property DueDate() As Date
		Property PercentageDue() As Decimal
		Property DueAmount() As Decimal
		Property PaymentStatusCode() As Core.ICode
		Property PaymentStatusCodeString() As String
		ReadOnly Property AddedBy() As String
		ReadOnly Property AddedOn() As Date
		ReadOnly Property ChangedBy() As String
		ReadOnly Property ChangedOn() As Date
		ReadOnly Property ConcurrencyId() As Long
		Property ActualDueAmount() As Decimal
		Property CurrencyCode() As Core.ICode
		Property CurrencyCodeString() As String
		Property IsAutoChange() As Boolean
		ReadOnly Property ProcessDate() As Date
		Property ProcessMethodCode() As Core.ICode
		Property ProcessMethodCodeString() As String
        Property OrderPaymentScheduleNumber() As Long
        Property OrderPaymentScheduleSequence() As Integer
        Property RejectedPaymentFlag() As Boolean
        Property NoticeInvoiceDate() As Date

        ''' <summary>
        ''' CanEditSchedule and IsSchedulePaid are read-only Booleans, as is ProcessDate, whereas
        ''' ProcessMethodCode and its String form can be set.
        ''' </summary>
        ReadOnly Property CanEditSchedule() As Boolean
		ReadOnly Property IsSchedulePaid() As Boolean
	End Interface

	Public Interface IOrderPaymentSchedules
		Inherits Core.IBusinessObjectCollection

		Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IOrderPaymentSchedule
		Shadows Function CreateNew() As IOrderPaymentSchedule
		Shadows Function AddNew() As IOrderPaymentSchedule
		Overloads Function Add(ByVal Item As IOrderPaymentSchedule) As Integer
		Overloads Sub Remove(ByVal Item As IOrderPaymentSchedule)
		Overloads Sub Fill(ByVal OrderPaymentScheduleNumber As Long, ByVal OrderPaymentScheduleSequence As Integer)

	End Interface

	''' <summary>
	''' Holds original and new payor ids against a receipt number, with read-only customer objects
	''' and names for both sides. The sub customer ids and ConcurrencyId are Strings here, while
	''' other interfaces in this file use Integer and Long. Under Option Strict an Integer sub id
	''' must therefore be converted explicitly; for example, CStr(5) gives "5".
	''' </summary>
	Public Interface IOrderPayorAudit
		Inherits Core.IBusinessObject

		Property OrderPayorAuditId() As Long
		Property OriginalPayorMasterCustomerId() As String
		Property OriginalPayorSubCustomerId() As String
		Property NewPayorMasterCustomerId() As String
		Property NewPayorSubCustomerId() As String
		Property ReceiptNumber() As String
		ReadOnly Property AddedBy() As String
		ReadOnly Property AddedOn() As Date
		ReadOnly Property ConcurrencyId() As String
		ReadOnly Property OriginalPayor() As CALNENIX.API.CustomerInfo.ICustomer
		ReadOnly Property NewPayor() As CALNENIX.API.CustomerInfo.ICustomer
		ReadOnly Property OriginalPayorName() As String
		ReadOnly Property NewPayorName() As String

	End Interface

	Public Interface IOrderPayorAudits
		Inherits Core.IBusinessObjectCollection

		Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IOrderPayorAudit
		Shadows Function CreateNew() As IOrderPayorAudit
		Shadows Function AddNew() As IOrderPayorAudit
		Overloads Function Add(ByVal Item As IOrderPayorAudit) As Integer
		Overloads Sub Remove(ByVal Item As IOrderPayorAudit)
		''' <summary>
		''' Fill is keyed only by the Long OrderPayorAuditId.
		''' </summary>
		Overloads Sub Fill(ByVal OrderPayorAuditId As Long)

	End Interface

	''' <summary>
	''' A question can be tied to a fund raising event master, detail or event product, or to a
	''' product, through Long ids, and each id has a matching read-only info property. The question
	''' exposes two child collections, OrderProductQuestionOptions and OrderProductQuestionAnswers.
	''' Each option and answer carries OrderProductQuestionId and exposes OrderProductQuestionInfo
	''' back to an IOrderProductQuestion, so navigation works in both directions.
	''' </summary>
	Public Interface IOrderProductQuestion
		Inherits Core.IBusinessObject

		Property OrderProductQuestionId() As Long
		Property Subsystem() As String
		Property SortOrder() As Integer
		Property QuestionDescription() As String
		Property QuestionCategoryCode() As Core.ICode
		Property QuestionCategoryCodeString() As String
		Property QuestionTypeCode() As Core.ICode
		Property QuestionTypeCodeString() As String
		Property QuestionText() As String
		Property RequiredFlag() As Boolean
		Property StartDate() As Date
		Property EndDate() As Date
		Property ActiveFlag() As Boolean
		Property FundRaisingEventMasterId() As Long
		Property FundRaisingEventDetailId() As Long
		Property FundRaisingEventProductId() As Long
		Property ProductId() As Long
		ReadOnly Property AddedBy() As String
		ReadOnly Property AddedOn() As Date
		ReadOnly Property ChangedBy() As String
		ReadOnly Property ChangedOn() As Date
		ReadOnly Property ConcurrencyId() As Long
		ReadOnly Property FundRaisingFunctionInfo() As CALNENIX.API.FundRaisingInfo.IFundRaisingEventMaster
		ReadOnly Property FundRaisingEventInfo() As CALNENIX.API.FundRaisingInfo.IFundRaisingEventDetail
		ReadOnly Property FundRaisingEventProductInfo() As CALNENIX.API.FundRaisingInfo.IFundRaisingEventProduct
		ReadOnly Property ProductInfo() As CALNENIX.API.ProductInfo.IProduct
		ReadOnly Property OrderProductQuestionOptions() As IOrderProductQuestionOptions
		ReadOnly Property OrderProductQuestionAnswers() As IOrderProductQuestionAnswers
		Property LinkApproach() As Core.ICode
		Property LinkApproachString() As String
		Property ResponseDataType() As Core.ICode
		Property ResponseDataTypeString() As String

	End Interface

	''' <summary>
	''' Answer is a String whatever the question's ResponseDataType, so typed answers must be
	''' converted by the caller. The answer is identified by its own Long id and linked by
	''' OrderProductQuestionId, customer ids, FundRaisingEventRegistrantId and order line.
	''' </summary>
	Public Interface IOrderProductQuestionAnswer
		Inherits Core.IBusinessObject

		Property OrderProductQuestionAnswerId() As Long
		Property OrderProductQuestionId() As Long
		Property MasterCustomerId() As String
		Property SubCustomerId() As Integer
		Property FundRaisingEventRegistrantId() As Long
		Property OrderNumber() As String
		Property OrderLineNumber() As Integer
		Property Answer() As String
		ReadOnly Property AddedBy() As String
		ReadOnly Property AddedOn() As Date
		ReadOnly Property ChangedBy() As String
		ReadOnly Property ChangedOn() As Date
		ReadOnly Property ConcurrencyId() As Long
		ReadOnly Property OrderProductQuestionInfo() As IOrderProductQuestion

	End Interface

	Public Interface IOrderProductQuestionAnswers
		Inherits Core.IBusinessObjectCollection

		Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IOrderProductQuestionAnswer
		Shadows Function CreateNew() As IOrderProductQuestionAnswer
		Shadows Function AddNew() As IOrderProductQuestionAnswer
		Overloads Function Add(ByVal Item As IOrderProductQuestionAnswer) As Integer
		Overloads Sub Remove(ByVal Item As IOrderProductQuestionAnswer)
		''' <summary>
		''' The three question-related collections each fill from a single Long id matching their
		''' own item's id property, not from the parent question id.
		''' </summary>
		Overloads Sub Fill(ByVal OrderProductQuestionAnswerId As Long)

	End Interface

	''' <summary>
	''' An option carries PrefixText, SortOrder, DefaultFlag, a Long AllowedTextLength and
	''' ResponseValue, and is linked to its question through OrderProductQuestionId.
	''' </summary>
	Public Interface IOrderProductQuestionOption
		Inherits Core.IBusinessObject

		Property OrderProductQuestionOptionId() As Long
		Property OrderProductQuestionId() As Long
		Property PrefixText() As String
		Property SortOrder() As Integer
		Property DefaultFlag() As Boolean
		Property AllowedTextLength() As Long
		Property ResponseValue() As String
		ReadOnly Property AddedBy() As String
		ReadOnly Property AddedOn() As Date
		ReadOnly Property ChangedBy() As String
		ReadOnly Property ChangedOn() As Date
		ReadOnly Property ConcurrencyId() As Long
		ReadOnly Property OrderProductQuestionInfo() As IOrderProductQuestion

	End Interface

	Public Interface IOrderProductQuestionOptions
		Inherits Core.IBusinessObjectCollection

		Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IOrderProductQuestionOption
		Shadows Function CreateNew() As IOrderProductQuestionOption
		Shadows Function AddNew() As IOrderProductQuestionOption
		Overloads Function Add(ByVal Item As IOrderProductQuestionOption) As Integer
		Overloads Sub Remove(ByVal Item As IOrderProductQuestionOption)
		Overloads Sub Fill(ByVal OrderProductQuestionOptionId As Long)

	End Interface

	Public Interface IOrderProductQuestions
		Inherits Core.IBusinessObjectCollection

		Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IOrderProductQuestion
		Shadows Function CreateNew() As IOrderProductQuestion
		Shadows Function AddNew() As IOrderProductQuestion
		Overloads Function Add(ByVal Item As IOrderProductQuestion) As Integer
		Overloads Sub Remove(ByVal Item As IOrderProductQuestion)
		Overloads Sub Fill(ByVal OrderProductQuestionId As Long)

	End Interface

	''' <summary>
	''' OrganizationId, OrganizationUnitId and PurchasingGroup are the three arguments of
	''' IOrderPurchasingGroups.Fill. Details returns an IOrderPurchasingGroupDetails collection, and
	''' each detail's OrderPurchasingGroup property points back to an IOrderPurchasingGroup.
	''' </summary>
	Public Interface IOrderPurchasingGroup
		Inherits Core.IBusinessObject

		Property OrganizationId() As String
		Property OrganizationUnitId() As String
		Property Description() As String
		ReadOnly Property AddedBy() As String
		ReadOnly Property AddedOn() As Date
		ReadOnly Property ChangedBy() As String
		ReadOnly Property ChangedOn() As Date
		ReadOnly Property ConcurrencyId() As Long
		ReadOnly Property Details() As IOrderPurchasingGroupDetails
		Property PurchasingGroup() As String
		Property ListCode() As String

	End Interface

	''' <summary>
	''' A detail's key repeats the group's three values and adds MasterCustomerId, SubCustomerId and
	''' EffectiveBeginDate, giving the six arguments of IOrderPurchasingGroupDetails.Fill.
	''' ActiveFlag is read-only, while both effective dates are settable.
	''' </summary>
	Public Interface IOrderPurchasingGroupDetail
		Inherits Core.IBusinessObject

		Property OrganizationId() As String
		Property OrganizationUnitId() As String
		Property MasterCustomerId() As String
		Property SubCustomerId() As Integer
		ReadOnly Property ActiveFlag() As Boolean
		ReadOnly Property AddedBy() As String
		ReadOnly Property AddedOn() As Date
		ReadOnly Property ChangedBy() As String
		ReadOnly Property ChangedOn() As Date
		ReadOnly Property ConcurrencyId() As Long
		ReadOnly Property OrderPurchasingGroup() As IOrderPurchasingGroup
		ReadOnly Property Customer() As CALNENIX.API.CustomerInfo.ICustomer
		Property PurchasingGroup() As String
		Property EffectiveBeginDate() As Date
		Property EffectiveEndDate() As Date
		ReadOnly Property LastFirstName() As String

	End Interface

	Public Interface IOrderPurchasingGroupDetails
		Inherits Core.IBusinessObjectCollection

		Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IOrderPurchasingGroupDetail
		Shadows Function CreateNew() As IOrderPurchasingGroupDetail
		Shadows Function AddNew() As IOrderPurchasingGroupDetail
		Overloads Function Add(ByVal Item As IOrderPurchasingGroupDetail) As Integer
		Overloads Sub Remove(ByVal Item As IOrderPurchasingGroupDetail)
		''' <summary>
		''' The underscore continues the declaration onto the next line, and the argument order
		''' follows the key order of IOrderPurchasingGroupDetail.
		''' </summary>
		Overloads Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal PurchasingGroup As String, ByVal MasterCustomerId As String, _
					  ByVal SubCustomerId As Integer, ByVal EffectiveBeginDate As Date)

	End Interface

	Public Interface IOrderPurchasingGroups
		Inherits Core.IBusinessObjectCollection

		Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IOrderPurchasingGroup
		Shadows Function CreateNew() As IOrderPurchasingGroup
		Shadows Function AddNew() As IOrderPurchasingGroup
		Overloads Function Add(ByVal Item As IOrderPurchasingGroup) As Integer
		Overloads Sub Remove(ByVal Item As IOrderPurchasingGroup)
		Overloads Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal PurchasingGroup As String)
	End Interface

	''' <summary>
	''' Read-only receipt view in which most amounts, flags and even OrderLineNumber are Strings;
	''' PaymentAmount is the one Decimal. Under Option Strict, arithmetic on the String amounts
	''' needs an explicit conversion such as CDec(BaseAmount). For example, CDec("12.50") gives
	''' 12.5D under a culture that uses a dot as the decimal separator. ReceiptDate,
	''' ExchangeRateDate and the credit card dates are typed Date.
	''' </summary>
	Public Interface IOrderReceiptInfoView
		Inherits Core.IBusinessObject

		ReadOnly Property ReceiptNumber() As String
		ReadOnly Property OrderNumber() As String
		ReadOnly Property OrderLineNumber() As String
		ReadOnly Property TransactionTypeCode() As String
		ReadOnly Property Batch() As String
		ReadOnly Property OrganizationId() As String
		ReadOnly Property OrganizationUnitId() As String
		ReadOnly Property ReceiptTypeCode() As String
		ReadOnly Property CurrencyCode() As String
		ReadOnly Property Application() As String
		ReadOnly Property ShipMasterCustomer() As String
		ReadOnly Property ShipSubCustomer() As String
		ReadOnly Property BillMasterCustomer() As String
		ReadOnly Property BillSubCustomer() As String
		ReadOnly Property ReceiptDate() As Date
		ReadOnly Property ReceiptStatusCode() As String
		ReadOnly Property PostedFlag() As String
		ReadOnly Property BaseAmount() As String
		ReadOnly Property ExchangeRate() As String
		ReadOnly Property ExchangeRateDate() As Date
		ReadOnly Property ReceiptReference() As String
		ReadOnly Property PurchaseOrderReference() As String
		ReadOnly Property CheckReference() As String
		ReadOnly Property CreditCardReference() As String
		ReadOnly Property CreditCardExpirationDate() As Date
		ReadOnly Property CreditCardName() As String
		ReadOnly Property CreditCardAddress1() As String
		ReadOnly Property CreditCardCity() As String
		ReadOnly Property CreditCardState() As String
		ReadOnly Property CreditCardPostalCode() As String
		ReadOnly Property CreditCardCountryCode() As String
		ReadOnly Property CreditCardAuthorization() As String
		ReadOnly Property CreditCardManualAuthorizationFlag() As String
		ReadOnly Property CreditCardRejectReason() As String
		ReadOnly Property CreditCardBatch() As String
		ReadOnly Property CreditCardIssuerNumber() As String
		ReadOnly Property CreditCardStartDate() As Date
		ReadOnly Property CreditCardSettlementNumber() As String
		ReadOnly Property CreditCardTransactionId() As String
		ReadOnly Property DeferredCCAuthorizationExpiryDate() As Date
		ReadOnly Property CreditCardFlag() As String
		ReadOnly Property BaseDeferredAmount() As String
		ReadOnly Property BaseDepositAmount() As String
		ReadOnly Property ActualDepositAmount() As String
		ReadOnly Property Comments() As String
		ReadOnly Property ActualDeferredAmount() As String
		ReadOnly Property ShipCustomerLabelName() As String
		ReadOnly Property ActualCurrencyCode() As String
		ReadOnly Property PaymentAmount() As Decimal

	End Interface

	''' <summary>
	''' Typed Item, CreateNew, AddNew, Add and Remove are declared here but, unlike every other
	''' collection interface in this file, no Fill overload of its own.
	''' </summary>
	Public Interface IOrderReceiptInfoViewList
		Inherits Core.IBusinessObjectCollection


		Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IOrderReceiptInfoView
		Shadows Function CreateNew() As IOrderReceiptInfoView
		Shadows Function AddNew() As IOrderReceiptInfoView
		Overloads Function Add(ByVal Item As IOrderReceiptInfoView) As Integer
		Overloads Sub Remove(ByVal Item As IOrderReceiptInfoView)

	End Interface
#End Region

End Namespace
