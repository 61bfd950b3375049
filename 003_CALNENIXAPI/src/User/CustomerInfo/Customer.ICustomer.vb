' The members of ICustomer that no job of this program calls: they throw NotImplementedException
' (the README lists them). The members jobs use are in the other part of Customer.
Namespace User.CustomerInfo

    Partial Public Class Customer
        Implements Global.CALNENIX.API.CustomerInfo.ICustomer

#Region " ICustomer members no job of this program calls "

        ''' <summary>
        ''' Being Private, this member is reached only through an ICustomer reference; calling
        ''' CreateDefaultAddress there throws and returns no address.
        ''' </summary>
        Private Function NI001_CreateDefaultAddress() As Global.CALNENIX.API.CustomerInfo.ICustomerAddressDetail Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CreateDefaultAddress
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' ComputeSearchName throws at once, so no search name is derived, and SearchName itself
        ''' throws as well.
        ''' </summary>
        Private Sub NI002_ComputeSearchName() Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ComputeSearchName
            Throw New NotImplementedException()
        End Sub

        ''' <summary>
        ''' ComputeLabelName throws before it touches any name field; PrintCustomerLabel below fails
        ''' in the same way.
        ''' </summary>
        Private Sub NI003_ComputeLabelName() Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ComputeLabelName
            Throw New NotImplementedException()
        End Sub

        ''' <summary>
        ''' ComputeFormalSalutation throws; FormalSalutation and the other salutation members in
        ''' this region throw too, so none of them yields a value.
        ''' </summary>
        Private Sub NI004_ComputeFormalSalutation() Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ComputeFormalSalutation
            Throw New NotImplementedException()
        End Sub

        ''' <summary>
        ''' ComputeLastFirstName throws, and LastFirstName throws on read and on write, so that name
        ''' is neither computed nor stored.
        ''' </summary>
        Private Sub NI005_ComputeLastFirstName() Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ComputeLastFirstName
            Throw New NotImplementedException()
        End Sub

        ''' <summary>
        ''' MergeDuplicateCustomer throws before any of its four arguments is read, so no merge
        ''' happens and no Boolean result comes back.
        ''' </summary>
        Private Function NI006_MergeDuplicateCustomer(ByVal [DuplicateMasterCustomerId] As String, ByVal [DuplicateSubCustomerId] As Integer, ByVal [DuplicateCustomerName] As String, ByVal [CalledFrom] As String) As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.MergeDuplicateCustomer
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' Currency defaults to Nothing and IsForWeb to False at the call site; with or without
        ''' them, the call throws instead of returning a price.
        ''' </summary>
        Private Function NI007_GetBestPriceForProduct(ByVal [ParentProduct] As String, ByVal [ProductCode] As String, Optional ByVal [Currency] As String = Nothing, Optional ByVal [IsForWeb] As Boolean = False) As Decimal Implements Global.CALNENIX.API.CustomerInfo.ICustomer.GetBestPriceForProduct
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' Throws for any order number and fulfillment id; the Long id is never looked at.
        ''' </summary>
        Private Sub NI008_GetSubscriptionFulfillmentIssuesForSubID(ByVal [OrderNumber] As String, ByVal [SubIssueFulfillmentId] As Long) Implements Global.CALNENIX.API.CustomerInfo.ICustomer.GetSubscriptionFulfillmentIssuesForSubID
            Throw New NotImplementedException()
        End Sub

        ''' <summary>
        ''' GetSubscriptionFulfillmentOrder throws, and SubscriptionFulfillmentOrder throws on read
        ''' and on write, so no fulfillment order can be reached here.
        ''' </summary>
        Private Sub NI009_GetSubscriptionFulfillmentOrder(ByVal [OrderNumber] As String) Implements Global.CALNENIX.API.CustomerInfo.ICustomer.GetSubscriptionFulfillmentOrder
            Throw New NotImplementedException()
        End Sub

        ''' <summary>
        ''' BeginDate defaults to Nothing, which for a Date is the zero date, and IsNewCustomer
        ''' defaults to False; the call throws in any case.
        ''' </summary>
        Private Function NI010_CreateRelationship(ByVal [RelatedMasterCustomerId] As String, ByVal [RelatedSubCustomerId] As Integer, ByVal [RelationshipType] As String, ByVal [RelationshipCode] As String, ByVal [ReciprocalCode] As String, Optional ByVal [BeginDate] As Date = Nothing, Optional ByVal [IsNewCustomer] As Boolean = False) As Global.CALNENIX.API.CustomerInfo.ICustomerRelationship Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CreateRelationship
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' ResetSalutations throws at once, so this call changes no salutation.
        ''' </summary>
        Private Sub NI011_ResetSalutations() Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ResetSalutations
            Throw New NotImplementedException()
        End Sub

        ''' <summary>
        ''' PrintCustomerLabel throws instead of returning label text, so no label string is built.
        ''' </summary>
        Private Function NI012_PrintCustomerLabel() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.PrintCustomerLabel
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' Takes eleven parameters, seven of them optional with Nothing or 0 defaults; any
        ''' combination throws before the card number is read.
        ''' </summary>
        Private Function NI013_CreateCreditCardOfRecord(ByVal [ReceiptTypeCode] As String, ByVal [CreditCardNumber] As String, ByVal [ExpirationDate] As Date, ByVal [Name] As String, Optional ByVal [Address1] As String = Nothing, Optional ByVal [City] As String = Nothing, Optional ByVal [State] As String = Nothing, Optional ByVal [PostalCode] As String = Nothing, Optional ByVal [CountryCode] As String = Nothing, Optional ByVal [StartDate] As Date = Nothing, Optional ByVal [IssuerNumber] As Integer = 0) As Global.CALNENIX.API.CustomerInfo.ICustomerCreditCard Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CreateCreditCardOfRecord
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' CreateRelatedDocument throws, so no document record is created from the code, path and
        ''' name given.
        ''' </summary>
        Private Function NI014_CreateRelatedDocument(ByVal [DocumentCode] As String, ByVal [DocumentPath] As String, ByVal [DocumentName] As String) As Global.CALNENIX.API.CustomerInfo.ICustomerRelatedDocument Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CreateRelatedDocument
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' DeleteRelatedDocument throws for any id, so it never returns True or False.
        ''' </summary>
        Private Function NI015_DeleteRelatedDocument(ByVal [CustomerRelatedDocId] As Long) As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.DeleteRelatedDocument
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' DeleteServerSideRelatedDocument takes no arguments and throws; it touches no file.
        ''' </summary>
        Private Function NI016_DeleteServerSideRelatedDocument() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.DeleteServerSideRelatedDocument
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' DeleteCustomerAddress throws whatever the address id or type, and leaves every address
        ''' untouched.
        ''' </summary>
        Private Function NI017_DeleteCustomerAddress(ByVal [CusAddressId] As Long, ByVal [AddressType] As String) As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.DeleteCustomerAddress
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' CreateActivityByUserID throws, and ActivityByUserID further down throws on read, so
        ''' neither one yields an activity.
        ''' </summary>
        Private Function NI018_CreateActivityByUserID(ByVal [CusActivityID] As Long) As Global.CALNENIX.API.CustomerInfo.ICustomerActivity Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CreateActivityByUserID
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' ComputeNameFields throws; FirstName, MiddleName and LastName below also throw, so no
        ''' name field can be read here.
        ''' </summary>
        Private Sub NI019_ComputeNameFields() Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ComputeNameFields
            Throw New NotImplementedException()
        End Sub

        ''' <summary>
        ''' DeleteVolunteerRecord throws instead of returning a Boolean.
        ''' </summary>
        Private Function NI020_DeleteVolunteerRecord() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.DeleteVolunteerRecord
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' CreateVolunteerRecord throws, and VolunteerFlag and Volunteers throw too, so no
        ''' volunteer state can be set or read.
        ''' </summary>
        Private Function NI021_CreateVolunteerRecord() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CreateVolunteerRecord
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' CreateAdvertiser throws, and AdvertiserFlag throws on read and on write as well.
        ''' </summary>
        Private Function NI022_CreateAdvertiser() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CreateAdvertiser
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' DeleteAdvertiser throws instead of reporting success or failure.
        ''' </summary>
        Private Function NI023_DeleteAdvertiser() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.DeleteAdvertiser
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' CreateAgency throws, and AdvertisingAgencyFlag throws on both accessors too.
        ''' </summary>
        Private Function NI024_CreateAgency() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CreateAgency
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' DeleteAgency throws and returns neither True nor False.
        ''' </summary>
        Private Function NI025_DeleteAgency() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.DeleteAgency
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' The seven-argument CustomerOrderHistories binds here. The eight-argument and
        ''' ten-argument overloads throw as well, so no overload returns a history list.
        ''' </summary>
        Private Function NI026_CustomerOrderHistories(ByVal [DateFrom] As Date, ByVal [DateTo] As Date, ByVal [FillBy] As String, ByVal [ContractID] As String, ByVal [Account] As String, ByVal [LineStatus] As String, ByVal [Subsystem] As String) As Global.CALNENIX.API.OrderInfo.IOrderHistoryViewList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CustomerOrderHistories
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' This eight-argument overload takes the seven arguments of the one above plus Donation,
        ''' and throws whichever arguments are passed.
        ''' </summary>
        Private Function NI027_CustomerOrderHistories(ByVal [DateFrom] As Date, ByVal [DateTo] As Date, ByVal [FillBy] As String, ByVal [ContractID] As String, ByVal [Account] As String, ByVal [LineStatus] As String, ByVal [Subsystem] As String, ByVal [Donation] As String) As Global.CALNENIX.API.OrderInfo.IOrderHistoryViewList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CustomerOrderHistories
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' CreateSubsidaryRelationship throws for any parent id pair, so no subsidiary link is
        ''' written.
        ''' </summary>
        Private Sub NI028_CreateSubsidaryRelationship(ByVal [ParentMasterCustomerId] As String, ByVal [ParentSubCustomerId] As Integer) Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CreateSubsidaryRelationship
            Throw New NotImplementedException()
        End Sub

        ''' <summary>
        ''' CreateWebUserID throws before it uses the format or the e-mail address, so no user id
        ''' string is produced.
        ''' </summary>
        Private Function NI029_CreateWebUserID(ByVal [webUserIDFormat] As String, ByVal [eMailAddr] As String) As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CreateWebUserID
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' Takes the same four parameters as MergeDuplicateCustomer and throws in the same way, so
        ''' neither merge path runs.
        ''' </summary>
        Private Function NI030_MergeCustomerMakeNewAddressPrimary(ByVal [DuplicateMasterCustomerId] As String, ByVal [DuplicateSubCustomerId] As Integer, ByVal [DuplicateCustomerName] As String, ByVal [CalledFrom] As String) As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.MergeCustomerMakeNewAddressPrimary
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' IsDuplicateMatchCheckComplete is a Sub here and throws;
        ''' IsDuplicateMatchCheckCompleteFlag throws as well, so the check state cannot be read.
        ''' </summary>
        Private Sub NI031_IsDuplicateMatchCheckComplete() Implements Global.CALNENIX.API.CustomerInfo.ICustomer.IsDuplicateMatchCheckComplete
            Throw New NotImplementedException()
        End Sub

        ''' <summary>
        ''' ComputeInformalSalutation throws, and InformalSalutation throws on read and on write
        ''' too.
        ''' </summary>
        Private Sub NI032_ComputeInformalSalutation() Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ComputeInformalSalutation
            Throw New NotImplementedException()
        End Sub

        ''' <summary>
        ''' Throws instead of returning the salutation text, whatever state the name is in.
        ''' </summary>
        Private Function NI033_GetDefaultFormalSalutationBeforeNameChanged() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.GetDefaultFormalSalutationBeforeNameChanged
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' Throws for any first and last name, so no family salutation string is built.
        ''' </summary>
        Private Function NI034_GetFamilySalutation(ByVal [strFirstName] As String, ByVal [strLastName] As String) As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.GetFamilySalutation
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' CreateSalutation throws for any salutation type, so no salutation is added.
        ''' </summary>
        Private Sub NI035_CreateSalutation(ByVal [strSalutationType] As String) Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CreateSalutation
            Throw New NotImplementedException()
        End Sub

        ''' <summary>
        ''' UpdateSalutation throws for any salutation type, so this call changes no existing
        ''' salutation.
        ''' </summary>
        Private Sub NI036_UpdateSalutation(ByVal [strSalutationType] As String) Implements Global.CALNENIX.API.CustomerInfo.ICustomer.UpdateSalutation
            Throw New NotImplementedException()
        End Sub

        ''' <summary>
        ''' Unlike GetBestPriceForProduct, Currency and IsForWeb are required here; the call throws
        ''' all the same.
        ''' </summary>
        Private Function NI037_GetPackagePrice(ByVal [oProduct] As Global.CALNENIX.API.ProductInfo.IProduct, ByVal [Currency] As String, ByVal [IsForWeb] As Boolean) As Decimal Implements Global.CALNENIX.API.CustomerInfo.ICustomer.GetPackagePrice
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' IsValidPrimaryRelation throws, so callers get an exception rather than True or False.
        ''' </summary>
        Private Function NI038_IsValidPrimaryRelation() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.IsValidPrimaryRelation
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' IsCustomerNotSaved throws, so the saved state cannot be queried through ICustomer.
        ''' </summary>
        Private Function NI039_IsCustomerNotSaved() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.IsCustomerNotSaved
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' This is the three-argument AddToBillToRegistrations; the two-argument and one-argument
        ''' overloads below throw too, so every overload fails.
        ''' </summary>
        Private Sub NI040_AddToBillToRegistrations(ByVal [RegistrantIds] As String, ByVal [MapCategory] As String, ByVal [MapType] As String) Implements Global.CALNENIX.API.CustomerInfo.ICustomer.AddToBillToRegistrations
            Throw New NotImplementedException()
        End Sub

        ''' <summary>
        ''' This two-argument overload has no MapType and throws like the other two.
        ''' </summary>
        Private Sub NI041_AddToBillToRegistrations(ByVal [RegistrantIds] As String, ByVal [MapCategory] As String) Implements Global.CALNENIX.API.CustomerInfo.ICustomer.AddToBillToRegistrations
            Throw New NotImplementedException()
        End Sub

        ''' <summary>
        ''' This one-argument overload takes only the registrant ids and throws like the other two.
        ''' </summary>
        Private Sub NI042_AddToBillToRegistrations(ByVal [RegistrantIds] As String) Implements Global.CALNENIX.API.CustomerInfo.ICustomer.AddToBillToRegistrations
            Throw New NotImplementedException()
        End Sub

        ''' <summary>
        ''' RemoveBillToRegistrant throws for any registrant, including Nothing.
        ''' </summary>
        Private Sub NI043_RemoveBillToRegistrant(ByVal [Registrant] As Global.CALNENIX.API.FundRaisingInfo.IFundRaisingEventRegistrant) Implements Global.CALNENIX.API.CustomerInfo.ICustomer.RemoveBillToRegistrant
            Throw New NotImplementedException()
        End Sub

        ''' <summary>
        ''' Throws for any committee id pair; the two IsSegmentationExists properties further down
        ''' throw too.
        ''' </summary>
        Private Function NI044_IsSegmentationExistsForCommittee(ByVal [ComMasterCustomerId] As String, ByVal [ComSubCustomerId] As Integer) As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.IsSegmentationExistsForCommittee
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' RefreshCommitteeParticipation throws, and CommitteeParticipation throws on read, so
        ''' there is nothing to refresh or read.
        ''' </summary>
        Private Sub NI045_RefreshCommitteeParticipation() Implements Global.CALNENIX.API.CustomerInfo.ICustomer.RefreshCommitteeParticipation
            Throw New NotImplementedException()
        End Sub

        ''' <summary>
        ''' AssignSalesTerritoryToCustomer throws, so no territory assignment happens through this
        ''' member.
        ''' </summary>
        Private Sub NI046_AssignSalesTerritoryToCustomer() Implements Global.CALNENIX.API.CustomerInfo.ICustomer.AssignSalesTerritoryToCustomer
            Throw New NotImplementedException()
        End Sub

        ''' <summary>
        ''' CreateFamilyRelationship throws before it reads the family ids or the member id string.
        ''' </summary>
        Private Function NI047_CreateFamilyRelationship(ByVal [FamilyMasterCustomerId] As String, ByVal [FamilySubCustomerId] As Integer, ByVal [MemberIds] As String) As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CreateFamilyRelationship
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' UpdateFamilyRecordDetails throws for any member id string.
        ''' </summary>
        Private Sub NI048_UpdateFamilyRecordDetails(ByVal [MemberIds] As String) Implements Global.CALNENIX.API.CustomerInfo.ICustomer.UpdateFamilyRecordDetails
            Throw New NotImplementedException()
        End Sub

        ''' <summary>
        ''' FamilyRecordExists throws, so it cannot test whether a record exists, and gives neither
        ''' True nor False.
        ''' </summary>
        Private Function NI049_FamilyRecordExists(ByVal [MemberIds] As String) As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.FamilyRecordExists
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' CreateEmployerRelationship throws, and PrimaryEmployer throws on read as well.
        ''' </summary>
        Private Function NI050_CreateEmployerRelationship() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CreateEmployerRelationship
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' ResetProperties throws, so this call resets no property.
        ''' </summary>
        Private Sub NI051_ResetProperties() Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ResetProperties
            Throw New NotImplementedException()
        End Sub

        ''' <summary>
        ''' IsRegistered throws; lngSubCustomerID is declared Integer and lngFundEventDetailId Long.
        ''' </summary>
        Private Function NI052_IsRegistered(ByVal [strMasterCustomerId] As String, ByVal [lngSubCustomerID] As Integer, ByVal [lngFundEventDetailId] As Long) As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.IsRegistered
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' intFundRaisingEventRegistrantId is declared Long; the call throws before it uses either
        ''' argument.
        ''' </summary>
        Private Function NI053_CreateRegistrationForFamilyMember(ByVal [strWalkerRegistrants] As String, ByVal [intFundRaisingEventRegistrantId] As Long) As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CreateRegistrationForFamilyMember
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' AlreadyRegisteredInWalk throws for any walk name, customer id and event id.
        ''' </summary>
        Private Function NI054_AlreadyRegisteredInWalk(ByVal [strWalkName] As String, ByVal [strMasterCustomerId] As String, ByVal [lngSubCustomerID] As Integer, ByVal [lngFundEventDetailId] As Long) As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.AlreadyRegisteredInWalk
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' GetPostalCodeRange throws, so it returns no DataTable for any country and postal code
        ''' pair.
        ''' </summary>
        Private Function NI055_GetPostalCodeRange(ByVal [Country] As String, ByVal [StartPostalCode] As String, ByVal [EndPostalCode] As String) As Global.System.Data.DataTable Implements Global.CALNENIX.API.CustomerInfo.ICustomer.GetPostalCodeRange
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' UpdatePostalCodeRange throws, so no range is written.
        ''' </summary>
        Private Sub NI056_UpdatePostalCodeRange() Implements Global.CALNENIX.API.CustomerInfo.ICustomer.UpdatePostalCodeRange
            Throw New NotImplementedException()
        End Sub

        ''' <summary>
        ''' GetAddressDetailArray throws. Its result type is the array that GetAddressDetail below
        ''' takes, and that method throws too.
        ''' </summary>
        Private Function NI057_GetAddressDetailArray(ByVal [AddressId] As Long) As Global.CALNENIX.API.Core.IBusinessObject() Implements Global.CALNENIX.API.CustomerInfo.ICustomer.GetAddressDetailArray
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' Takes an IBusinessObject array of the type GetAddressDetailArray returns and an address
        ''' type code, and throws in any case.
        ''' </summary>
        Private Function NI058_GetAddressDetail(ByVal [AddressDetailArray] As Global.CALNENIX.API.Core.IBusinessObject(), ByVal [AddressTypeCode] As String) As Global.CALNENIX.API.CustomerInfo.ICustomerAddressDetail Implements Global.CALNENIX.API.CustomerInfo.ICustomer.GetAddressDetail
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' This ten-argument CustomerOrderHistories adds ProductType and EvaluateFNDSummaries to
        ''' the eight arguments, and throws like the other two overloads.
        ''' </summary>
        Private Function NI059_CustomerOrderHistories(ByVal [DateFrom] As Date, ByVal [DateTo] As Date, ByVal [FillBy] As String, ByVal [ContractID] As String, ByVal [Account] As String, ByVal [LineStatus] As String, ByVal [Subsystem] As String, ByVal [Donation] As String, ByVal [ProductType] As String, ByVal [EvaluateFNDSummaries] As Boolean) As Global.CALNENIX.API.OrderInfo.IOrderHistoryViewList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CustomerOrderHistories
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' AddConstituentRole throws for any role code, and ConstituentRoles below throws on read
        ''' too.
        ''' </summary>
        Private Sub NI060_AddConstituentRole(ByVal [ConstituentRoleCode] As String) Implements Global.CALNENIX.API.CustomerInfo.ICustomer.AddConstituentRole
            Throw New NotImplementedException()
        End Sub

        ''' <summary>
        ''' DeleteConstituentRole throws for any role id.
        ''' </summary>
        Private Sub NI061_DeleteConstituentRole(ByVal [ConstituentRoleId] As Long) Implements Global.CALNENIX.API.CustomerInfo.ICustomer.DeleteConstituentRole
            Throw New NotImplementedException()
        End Sub

        ''' <summary>
        ''' AssignPrimaryFamilyContact throws, and the PrimaryFamilyContact id properties also throw
        ''' on both accessors.
        ''' </summary>
        Private Sub NI062_AssignPrimaryFamilyContact(ByVal [MasterCustomerId] As String, ByVal [SubCustomerId] As Integer) Implements Global.CALNENIX.API.CustomerInfo.ICustomer.AssignPrimaryFamilyContact
            Throw New NotImplementedException()
        End Sub

        ''' <summary>
        ''' RemovePrimaryFamilyContact throws for any id pair.
        ''' </summary>
        Private Sub NI063_RemovePrimaryFamilyContact(ByVal [MasterCustomerId] As String, ByVal [SubCustomerId] As Integer) Implements Global.CALNENIX.API.CustomerInfo.ICustomer.RemovePrimaryFamilyContact
            Throw New NotImplementedException()
        End Sub

        ''' <summary>
        ''' GetEmployeeOrderHistories throws for any date range, including one where FromDate is
        ''' after ToDate.
        ''' </summary>
        Private Function NI064_GetEmployeeOrderHistories(ByVal [FromDate] As Date, ByVal [ToDate] As Date) As Global.CALNENIX.API.OrderInfo.IOrderEmployeeHistoryViewList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.GetEmployeeOrderHistories
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' GetLatestInteractions throws whether Refresh is True or False.
        ''' </summary>
        Private Function NI065_GetLatestInteractions(ByVal [Refresh] As Boolean, ByVal [FillType] As String) As Global.System.Data.DataSet Implements Global.CALNENIX.API.CustomerInfo.ICustomer.GetLatestInteractions
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' CreateSSOWebUserRecord throws, so no record is created.
        ''' </summary>
        Private Sub NI066_CreateSSOWebUserRecord() Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CreateSSOWebUserRecord
            Throw New NotImplementedException()
        End Sub

        ''' <summary>
        ''' GetSSOLoginManager throws instead of returning an SSOLoginManager.
        ''' </summary>
        Private Function NI067_GetSSOLoginManager() As Global.CALNENIX.SSOLoginManager Implements Global.CALNENIX.API.CustomerInfo.ICustomer.GetSSOLoginManager
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' GetInvolvementInfo throws whether Refresh is True or False, so no DataSet comes back.
        ''' </summary>
        Private Function NI068_GetInvolvementInfo(ByVal [Refresh] As Boolean) As Global.System.Data.DataSet Implements Global.CALNENIX.API.CustomerInfo.ICustomer.GetInvolvementInfo
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' SetFilterForReadonlyCommunicationList throws, so IsFilterSetForReadonlyCommunicationList
        ''' has no filter to report afterwards, and it throws as well.
        ''' </summary>
        Private Sub NI069_SetFilterForReadonlyCommunicationList(ByVal [CommunicationMethodCode] As String, ByVal [IncludeInactiveRecords] As Boolean) Implements Global.CALNENIX.API.CustomerInfo.ICustomer.SetFilterForReadonlyCommunicationList
            Throw New NotImplementedException()
        End Sub

        ''' <summary>
        ''' IsFilterSetForReadonlyCommunicationList throws for any method code instead of answering.
        ''' </summary>
        Private Function NI070_IsFilterSetForReadonlyCommunicationList(ByVal [CommunicationMethodCode] As String) As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.IsFilterSetForReadonlyCommunicationList
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' ResetReadonlyCommunicationList throws; the set and test members above throw too, so none
        ''' of the three filter calls completes.
        ''' </summary>
        Private Sub NI071_ResetReadonlyCommunicationList(ByVal [CommunicationMethodCode] As String) Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ResetReadonlyCommunicationList
            Throw New NotImplementedException()
        End Sub

        ''' <summary>
        ''' GetLastRefreshDateString throws instead of returning a date string.
        ''' </summary>
        Private Function NI072_GetLastRefreshDateString() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.GetLastRefreshDateString
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' IsNameCredentialsValid throws, and NameCredentials and NameCredentialsDesc throw on both
        ''' accessors as well.
        ''' </summary>
        Private Function NI073_IsNameCredentialsValid(ByVal [NameCredentials] As String) As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.IsNameCredentialsValid
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' Takes five Boolean role switches and a subsystem. The call throws, and
        ''' CutomerActivitiesForDiffrentRoles throws on read too.
        ''' </summary>
        Private Sub NI074_SetCutomerActivitiesForDiffrentRoles(ByVal [BiilTo] As Boolean, ByVal [PrimaryEmployer] As Boolean, ByVal [OnBehalfOf] As Boolean, ByVal [Refrenced] As Boolean, ByVal [RepresentingConstituent] As Boolean, ByVal [Subsystem] As String) Implements Global.CALNENIX.API.CustomerInfo.ICustomer.SetCutomerActivitiesForDiffrentRoles
            Throw New NotImplementedException()
        End Sub

        ''' <summary>
        ''' ReFetchActiveOrderBalance throws, and ActiveOrderBalance throws on read, so neither
        ''' route gives a balance.
        ''' </summary>
        Private Sub NI075_ReFetchActiveOrderBalance() Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ReFetchActiveOrderBalance
            Throw New NotImplementedException()
        End Sub

        ''' <summary>
        ''' AddCreditCardOfRecord throws for any ICreditCard, including Nothing.
        ''' </summary>
        Private Function NI076_AddCreditCardOfRecord(ByVal [CreditCardInfo] As Global.CALNENIX.API.Core.ICCProcessingInterface.ICreditCard) As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.AddCreditCardOfRecord
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' DeleteCreditCardOfRecord throws for any profile id.
        ''' </summary>
        Private Function NI077_DeleteCreditCardOfRecord(ByVal [CustomerCreditCardProfileId] As Long) As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.DeleteCreditCardOfRecord
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' UpdateCreditCardOfRecord throws before it reads the profile id or the card info.
        ''' </summary>
        Private Function NI078_UpdateCreditCardOfRecord(ByVal [CustomerCreditCardProfileId] As Long, ByVal [CreditCardInfo] As Global.CALNENIX.API.Core.ICCProcessingInterface.ICreditCard) As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.UpdateCreditCardOfRecord
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' This four-argument ReplaceCreditCard takes the old and new receipt types; the
        ''' two-argument overload below throws too.
        ''' </summary>
        Private Function NI079_ReplaceCreditCard(ByVal [CustomerCreditCardProfileId] As Long, ByVal [CreditCardInfo] As Global.CALNENIX.API.Core.ICCProcessingInterface.ICreditCard, ByVal [OldReceiptType] As String, ByVal [NewReceiptType] As String) As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ReplaceCreditCard
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' This two-argument ReplaceCreditCard throws like the four-argument one above.
        ''' </summary>
        Private Function NI080_ReplaceCreditCard(ByVal [CustomerCreditCardProfileId] As Long, ByVal [CreditCardInfo] As Global.CALNENIX.API.Core.ICCProcessingInterface.ICreditCard) As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ReplaceCreditCard
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' GetSavedCreditCardStringForChooser throws whether ToUseInReceipt is True or False.
        ''' </summary>
        Private Function NI081_GetSavedCreditCardStringForChooser(ByVal [ToUseInReceipt] As Boolean) As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.GetSavedCreditCardStringForChooser
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' Throws instead of returning a duplicate customer string;
        ''' CustomerPotentialOneClickDuplicates throws on read too.
        ''' </summary>
        Private Function NI082_GetPotentialOneClickDuplicateCustomer() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.GetPotentialOneClickDuplicateCustomer
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' AutoPopulateInterestAreaOptIns throws, and CustomerOptIns throws on read as well.
        ''' </summary>
        Private Function NI083_AutoPopulateInterestAreaOptIns() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.AutoPopulateInterestAreaOptIns
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' Both accessors throw, so OrganizationId can neither be read nor assigned through
        ''' ICustomer.
        ''' </summary>
        Private Property NI084_OrganizationId() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.OrganizationId
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' OrganizationUnitId throws on read and on assignment, like OrganizationId above.
        ''' </summary>
        Private Property NI085_OrganizationUnitId() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.OrganizationUnitId
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' RecordType throws both ways, and so do the IsCustomerACompany, IsCustomerAnIndividual
        ''' and IsCustomerASubgroup tests below.
        ''' </summary>
        Private Property NI086_RecordType() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.RecordType
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' SearchName throws on read and on assignment, and ComputeSearchName above cannot fill it
        ''' either.
        ''' </summary>
        Private Property NI087_SearchName() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.SearchName
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' CanPlaceOrderFlag throws on get and on set, so it gives neither True nor False.
        ''' </summary>
        Private Property NI088_CanPlaceOrderFlag() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CanPlaceOrderFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Reading or assigning BillPrimaryAccountFlag throws, and no default Boolean is returned.
        ''' </summary>
        Private Property NI089_BillPrimaryAccountFlag() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.BillPrimaryAccountFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' FirstName throws on get and on set, so no first name can be read from a Customer through
        ''' ICustomer.
        ''' </summary>
        Private Property NI090_FirstName() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.FirstName
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' MiddleName throws on get and on set, even when Nothing is assigned.
        ''' </summary>
        Private Property NI091_MiddleName() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.MiddleName
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' LastName throws on get and on set, and LastFirstName throws too.
        ''' </summary>
        Private Property NI092_LastName() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.LastName
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' NameCredentials throws both ways, and IsNameCredentialsValid above throws instead of
        ''' checking a value.
        ''' </summary>
        Private Property NI093_NameCredentials() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.NameCredentials
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Nickname throws both ways, and IsNickNameSameAsFirstName further down throws too.
        ''' </summary>
        Private Property NI094_Nickname() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.Nickname
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' FormalSalutation throws both ways, so neither ComputeFormalSalutation nor a direct
        ''' assignment sets it.
        ''' </summary>
        Private Property NI095_FormalSalutation() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.FormalSalutation
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' InformalSalutation throws on get and on set, and ComputeInformalSalutation throws as
        ''' well.
        ''' </summary>
        Private Property NI096_InformalSalutation() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.InformalSalutation
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This is the ICode form of the class code. It throws, and CustomerClassCodeString below
        ''' throws too, so neither form gives the code.
        ''' </summary>
        Private Property NI097_CustomerClassCode() As Global.CALNENIX.API.Core.ICode Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CustomerClassCode
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.CALNENIX.API.Core.ICode)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This string form of the class code throws on get and on set, like its ICode form.
        ''' </summary>
        Private Property NI098_CustomerClassCodeString() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CustomerClassCodeString
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This ICode form of the status code throws both ways, as does CustomerStatusCodeString.
        ''' </summary>
        Private Property NI099_CustomerStatusCode() As Global.CALNENIX.API.Core.ICode Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CustomerStatusCode
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.CALNENIX.API.Core.ICode)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This string form of the status code throws on assignment before anything is stored.
        ''' </summary>
        Private Property NI100_CustomerStatusCodeString() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CustomerStatusCodeString
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' CustomerStatusDate throws on get and on set, so no Date value comes back, not even the
        ''' zero date.
        ''' </summary>
        Private Property NI101_CustomerStatusDate() As Date Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CustomerStatusDate
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Date)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' AllowFaxFlag throws both ways, and the other Allow flags below throw in the same way.
        ''' </summary>
        Private Property NI102_AllowFaxFlag() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.AllowFaxFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' AllowEmailFlag throws on get and on set, so the e-mail permission cannot be read through
        ''' ICustomer.
        ''' </summary>
        Private Property NI103_AllowEmailFlag() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.AllowEmailFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' AllowPhoneFlag throws on get and on set, so no phone permission can be read or changed.
        ''' </summary>
        Private Property NI104_AllowPhoneFlag() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.AllowPhoneFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' AllowLabelSalesFlag throws on get and on set, and never returns False as a fallback.
        ''' </summary>
        Private Property NI105_AllowLabelSalesFlag() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.AllowLabelSalesFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' AllowSolicitationFlag throws both ways, and SolicitationRemovalDate below throws too.
        ''' </summary>
        Private Property NI106_AllowSolicitationFlag() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.AllowSolicitationFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' AllowInternalMailFlag throws on get and on set, whatever Boolean is assigned.
        ''' </summary>
        Private Property NI107_AllowInternalMailFlag() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.AllowInternalMailFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' SolicitationRemovalDate throws on get and on set; assigning Nothing, the zero date,
        ''' throws too.
        ''' </summary>
        Private Property NI108_SolicitationRemovalDate() As Date Implements Global.CALNENIX.API.CustomerInfo.ICustomer.SolicitationRemovalDate
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Date)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' TaxableFlag throws both ways, and so do TaxExemptId and TaxExemptInfoList.
        ''' </summary>
        Private Property NI109_TaxableFlag() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.TaxableFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' FederalTaxId throws on get and on set, and returns no string, empty or otherwise.
        ''' </summary>
        Private Property NI110_FederalTaxId() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.FederalTaxId
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' VATId throws on get and on set, like FederalTaxId above.
        ''' </summary>
        Private Property NI111_VATId() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.VATId
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' TaxExemptId throws both ways, and TaxExemptInfoList further down throws on read.
        ''' </summary>
        Private Property NI112_TaxExemptId() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.TaxExemptId
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Ssn throws on get and on set, and SsnEncrypted throws in the same way, so neither form
        ''' is exposed.
        ''' </summary>
        Private Property NI113_Ssn() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.Ssn
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This ICode form of the gender code throws, as does GenderCodeString.
        ''' </summary>
        Private Property NI114_GenderCode() As Global.CALNENIX.API.Core.ICode Implements Global.CALNENIX.API.CustomerInfo.ICustomer.GenderCode
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.CALNENIX.API.Core.ICode)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This string form of the gender code throws on get and on set, so neither form holds a
        ''' value.
        ''' </summary>
        Private Property NI115_GenderCodeString() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.GenderCodeString
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' BirthDate throws on get and on set, and the read-only Age throws too.
        ''' </summary>
        Private Property NI116_BirthDate() As Date Implements Global.CALNENIX.API.CustomerInfo.ICustomer.BirthDate
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Date)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This ICode form of the ethnicity code throws both ways, like EthnicityCodeString below.
        ''' </summary>
        Private Property NI117_EthnicityCode() As Global.CALNENIX.API.Core.ICode Implements Global.CALNENIX.API.CustomerInfo.ICustomer.EthnicityCode
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.CALNENIX.API.Core.ICode)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This string form of the ethnicity code throws on get and on set.
        ''' </summary>
        Private Property NI118_EthnicityCodeString() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.EthnicityCodeString
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This ICode form of the income range throws both ways, as does the string form below.
        ''' </summary>
        Private Property NI119_AnnualIncomeRangeCode() As Global.CALNENIX.API.Core.ICode Implements Global.CALNENIX.API.CustomerInfo.ICustomer.AnnualIncomeRangeCode
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.CALNENIX.API.Core.ICode)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This string form of the income range throws on assignment before any value is kept.
        ''' </summary>
        Private Property NI120_AnnualIncomeRangeCodeString() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.AnnualIncomeRangeCodeString
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This ICode form of the job function throws on get and on set.
        ''' </summary>
        Private Property NI121_JobFunctionCode() As Global.CALNENIX.API.Core.ICode Implements Global.CALNENIX.API.CustomerInfo.ICustomer.JobFunctionCode
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.CALNENIX.API.Core.ICode)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This string form of the job function throws like the ICode form above.
        ''' </summary>
        Private Property NI122_JobFunctionCodeString() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.JobFunctionCodeString
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This ICode form of the revenue range throws on get and on set.
        ''' </summary>
        Private Property NI123_RevenueRangeCode() As Global.CALNENIX.API.Core.ICode Implements Global.CALNENIX.API.CustomerInfo.ICustomer.RevenueRangeCode
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.CALNENIX.API.Core.ICode)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This string form of the revenue range throws on both accessors.
        ''' </summary>
        Private Property NI124_RevenueRangeCodeString() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.RevenueRangeCodeString
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This ICode form of the staff range throws on get and on set.
        ''' </summary>
        Private Property NI125_StaffRangeCode() As Global.CALNENIX.API.Core.ICode Implements Global.CALNENIX.API.CustomerInfo.ICustomer.StaffRangeCode
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.CALNENIX.API.Core.ICode)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This string form of the staff range throws on both accessors.
        ''' </summary>
        Private Property NI126_StaffRangeCodeString() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.StaffRangeCodeString
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' FoundationFlag throws on get and on set, so no Boolean default applies.
        ''' </summary>
        Private Property NI127_FoundationFlag() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.FoundationFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' FundRaisingMatchingFlag throws both ways, and the matching percent and limit below throw
        ''' too.
        ''' </summary>
        Private Property NI128_FundRaisingMatchingFlag() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.FundRaisingMatchingFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This Decimal percent throws on get and on set, so no rate is returned, not even zero.
        ''' </summary>
        Private Property NI129_FundRaisingMatchingPercent() As Decimal Implements Global.CALNENIX.API.CustomerInfo.ICustomer.FundRaisingMatchingPercent
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Decimal)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' The matching limit is a Long here, and it throws on get and on set.
        ''' </summary>
        Private Property NI130_FundRaisingMatchingLimit() As Long Implements Global.CALNENIX.API.CustomerInfo.ICustomer.FundRaisingMatchingLimit
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Long)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' EnforceCommitteeStructureFlag throws on get and on set, and CommitteeStructureMasters
        ''' throws on read.
        ''' </summary>
        Private Property NI131_EnforceCommitteeStructureFlag() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.EnforceCommitteeStructureFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' NotADuplicateFlag throws on get and on set, and the other duplicate-check members in
        ''' this region throw too.
        ''' </summary>
        Private Property NI132_NotADuplicateFlag() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.NotADuplicateFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' MergedToMasterCustomer throws both ways, as does MergedToSubCustomer, so no merge target
        ''' id can be read.
        ''' </summary>
        Private Property NI133_MergedToMasterCustomer() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.MergedToMasterCustomer
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This Integer sub id throws on get and on set.
        ''' </summary>
        Private Property NI134_MergedToSubCustomer() As Integer Implements Global.CALNENIX.API.CustomerInfo.ICustomer.MergedToSubCustomer
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Integer)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' ExhibitorFlag throws on get and on set, and ExhibitionCustomer throws on read too.
        ''' </summary>
        Private Property NI135_ExhibitorFlag() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ExhibitorFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This Integer priority throws both ways, and the String-typed DisplayVIPCommitteePriority
        ''' throws as well.
        ''' </summary>
        Private Property NI136_VipCommitteePriority() As Integer Implements Global.CALNENIX.API.CustomerInfo.ICustomer.VipCommitteePriority
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Integer)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' HomePhone throws on get and on set, and PublishHomePhoneFlag throws too.
        ''' </summary>
        Private Property NI137_HomePhone() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.HomePhone
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' WorkPhone throws on get and on set, and PublishWorkPhoneFlag throws too.
        ''' </summary>
        Private Property NI138_WorkPhone() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.WorkPhone
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' PrimaryPhone throws both ways, and PrimaryPhoneRecord throws on read, so no phone data
        ''' can be reached by either route.
        ''' </summary>
        Private Property NI139_PrimaryPhone() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.PrimaryPhone
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' PrimaryFax throws both ways, and PrimaryFaxRecord throws on read as well.
        ''' </summary>
        Private Property NI140_PrimaryFax() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.PrimaryFax
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' PrimaryEmailAddress throws both ways, and PrimaryEmailRecord throws on read as well.
        ''' </summary>
        Private Property NI141_PrimaryEmailAddress() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.PrimaryEmailAddress
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' PrimaryUrl throws both ways, and PrimaryWebRecord throws on read as well.
        ''' </summary>
        Private Property NI142_PrimaryUrl() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.PrimaryUrl
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' PrimaryJobTitle throws both ways, and IsPrimaryJobTitleChangedByAddress throws too.
        ''' </summary>
        Private Property NI143_PrimaryJobTitle() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.PrimaryJobTitle
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This ICode form of the phone location throws, like its string form below.
        ''' </summary>
        Private Property NI144_PrimaryPhoneLocationCode() As Global.CALNENIX.API.Core.ICode Implements Global.CALNENIX.API.CustomerInfo.ICustomer.PrimaryPhoneLocationCode
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.CALNENIX.API.Core.ICode)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This string form of the phone location throws on both accessors.
        ''' </summary>
        Private Property NI145_PrimaryPhoneLocationCodeString() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.PrimaryPhoneLocationCodeString
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This ICode form of the e-mail location throws on get and on set.
        ''' </summary>
        Private Property NI146_PrimaryEmailLocationCode() As Global.CALNENIX.API.Core.ICode Implements Global.CALNENIX.API.CustomerInfo.ICustomer.PrimaryEmailLocationCode
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.CALNENIX.API.Core.ICode)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This string form of the e-mail location throws on both accessors.
        ''' </summary>
        Private Property NI147_PrimaryEmailLocationCodeString() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.PrimaryEmailLocationCodeString
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This ICode form of the fax location throws on get and on set.
        ''' </summary>
        Private Property NI148_PrimaryFaxLocationCode() As Global.CALNENIX.API.Core.ICode Implements Global.CALNENIX.API.CustomerInfo.ICustomer.PrimaryFaxLocationCode
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.CALNENIX.API.Core.ICode)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This string form of the fax location throws on both accessors.
        ''' </summary>
        Private Property NI149_PrimaryFaxLocationCodeString() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.PrimaryFaxLocationCodeString
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' PublishPrimaryFaxFlag throws on get and on set, and the four other Publish flags below
        ''' throw too.
        ''' </summary>
        Private Property NI150_PublishPrimaryFaxFlag() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.PublishPrimaryFaxFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' PublishPrimaryPhoneFlag throws on get and on set, so no publish setting for the primary
        ''' phone can be read.
        ''' </summary>
        Private Property NI151_PublishPrimaryPhoneFlag() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.PublishPrimaryPhoneFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' PublishPrimaryEmailFlag throws on get and on set, whatever value is assigned.
        ''' </summary>
        Private Property NI152_PublishPrimaryEmailFlag() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.PublishPrimaryEmailFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' PublishHomePhoneFlag throws on get and on set, like HomePhone itself.
        ''' </summary>
        Private Property NI153_PublishHomePhoneFlag() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.PublishHomePhoneFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' PublishWorkPhoneFlag throws on get and on set, like WorkPhone itself.
        ''' </summary>
        Private Property NI154_PublishWorkPhoneFlag() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.PublishWorkPhoneFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' DefaultLanguageCode is a plain String and throws both ways; PreferredLanguageCodeList
        ''' throws too.
        ''' </summary>
        Private Property NI155_DefaultLanguageCode() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.DefaultLanguageCode
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' The read-only AddedBy throws, and there is no setter to assign through.
        ''' </summary>
        Private ReadOnly Property NI156_AddedBy() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.AddedBy
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' The read-only AddedOn throws, so no creation date comes back.
        ''' </summary>
        Private ReadOnly Property NI157_AddedOn() As Date Implements Global.CALNENIX.API.CustomerInfo.ICustomer.AddedOn
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' The read-only ChangedBy throws, like AddedBy above.
        ''' </summary>
        Private ReadOnly Property NI158_ChangedBy() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ChangedBy
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' The read-only ChangedOn throws, so no change date comes back.
        ''' </summary>
        Private ReadOnly Property NI159_ChangedOn() As Date Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ChangedOn
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' The read-only ConcurrencyId throws instead of returning a Long.
        ''' </summary>
        Private ReadOnly Property NI160_ConcurrencyId() As Long Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ConcurrencyId
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' ImageId throws on get and on set, and ApplicationImage throws on read too.
        ''' </summary>
        Private Property NI161_ImageId() As Long Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ImageId
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Long)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' BillPrimaryEmployerFlag throws both ways, and PrimaryEmployer throws on read.
        ''' </summary>
        Private Property NI162_BillPrimaryEmployerFlag() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.BillPrimaryEmployerFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This read-only getter throws, so no IApplicationEventCustomers collection is handed out.
        ''' </summary>
        Private ReadOnly Property NI163_ApplicationEventCustomers() As Global.CALNENIX.API.ApplicationInfo.IApplicationEventCustomers Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ApplicationEventCustomers
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only getter throws instead of handing out an IApplicationOrganizationUnits
        ''' collection.
        ''' </summary>
        Private ReadOnly Property NI164_ApplicationOrganizationUnits() As Global.CALNENIX.API.ApplicationInfo.IApplicationOrganizationUnits Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ApplicationOrganizationUnits
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' Activities throws on read, and AllRelatedActivities and the other activity collections
        ''' in this region throw too.
        ''' </summary>
        Private ReadOnly Property NI165_Activities() As Global.CALNENIX.API.CustomerInfo.ICustomerActivities Implements Global.CALNENIX.API.CustomerInfo.ICustomer.Activities
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' AllRelatedActivities throws on read, so no ICustomerActivities list is returned.
        ''' </summary>
        Private ReadOnly Property NI166_AllRelatedActivities() As Global.CALNENIX.API.CustomerInfo.ICustomerActivities Implements Global.CALNENIX.API.CustomerInfo.ICustomer.AllRelatedActivities
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' CustomerStatusList throws on read, and the status code properties above throw too.
        ''' </summary>
        Private ReadOnly Property NI167_CustomerStatusList() As Global.CALNENIX.API.CustomerInfo.ICustomerStatusViewList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CustomerStatusList
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' Addresses throws on read, and AddressDetails, PrimaryAddress and the default address
        ''' getters throw as well.
        ''' </summary>
        Private ReadOnly Property NI168_Addresses() As Global.CALNENIX.API.CustomerInfo.ICustomerAddresses Implements Global.CALNENIX.API.CustomerInfo.ICustomer.Addresses
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' AddressDetails throws on read, and ReadonlyAddressDetailList throws too.
        ''' </summary>
        Private ReadOnly Property NI169_AddressDetails() As Global.CALNENIX.API.CustomerInfo.ICustomerAddressDetails Implements Global.CALNENIX.API.CustomerInfo.ICustomer.AddressDetails
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' Aliases throws on read instead of returning an ICustomerAliases collection.
        ''' </summary>
        Private ReadOnly Property NI170_Aliases() As Global.CALNENIX.API.CustomerInfo.ICustomerAliases Implements Global.CALNENIX.API.CustomerInfo.ICustomer.Aliases
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' APVendor throws on read, so no ICustomerAPVendor object is handed out.
        ''' </summary>
        Private ReadOnly Property NI171_APVendor() As Global.CALNENIX.API.CustomerInfo.ICustomerAPVendor Implements Global.CALNENIX.API.CustomerInfo.ICustomer.APVendor
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' AuditHistories throws on read, and CustomerAuditDefaultInfo throws too.
        ''' </summary>
        Private ReadOnly Property NI172_AuditHistories() As Global.CALNENIX.API.CustomerInfo.ICustomerAuditHistories Implements Global.CALNENIX.API.CustomerInfo.ICustomer.AuditHistories
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' BasisHistories throws on read instead of returning a collection.
        ''' </summary>
        Private ReadOnly Property NI173_BasisHistories() As Global.CALNENIX.API.CustomerInfo.ICustomerBasisHistories Implements Global.CALNENIX.API.CustomerInfo.ICustomer.BasisHistories
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' CEs throws on read, and TranscriptCustomerCECreditSummary throws as well.
        ''' </summary>
        Private ReadOnly Property NI174_CEs() As Global.CALNENIX.API.CustomerInfo.ICustomerCEs Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CEs
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' Certifications throws on read, and AllCertifications further down throws too.
        ''' </summary>
        Private ReadOnly Property NI175_Certifications() As Global.CALNENIX.API.CertificationInfo.ICertificationCustomerCertifications Implements Global.CALNENIX.API.CustomerInfo.ICustomer.Certifications
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' Communications throws on read, and CommunicationsCorporate and the other communication
        ''' lists here throw too.
        ''' </summary>
        Private ReadOnly Property NI176_Communications() As Global.CALNENIX.API.CustomerInfo.ICustomerCommunications Implements Global.CALNENIX.API.CustomerInfo.ICustomer.Communications
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' CreditCards throws on read, and SavedCreditCards and CustomerCreditCardProfiles throw
        ''' too.
        ''' </summary>
        Private ReadOnly Property NI177_CreditCards() As Global.CALNENIX.API.CustomerInfo.ICustomerCreditCards Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CreditCards
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' CreditInfoList throws on read and hands out no ICustomerCreditInfoList.
        ''' </summary>
        Private ReadOnly Property NI178_CreditInfoList() As Global.CALNENIX.API.CustomerInfo.ICustomerCreditInfoList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CreditInfoList
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' CurrentMembershipInfoList throws on read, and MembershipsCurrent and
        ''' AllMembershipsCurrent throw too.
        ''' </summary>
        Private ReadOnly Property NI179_CurrentMembershipInfoList() As Global.CALNENIX.API.CustomerInfo.ICustomerCurrentMembershipInfoList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CurrentMembershipInfoList
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' Demographics throws on read instead of returning an ICustomerDemographics object.
        ''' </summary>
        Private ReadOnly Property NI180_Demographics() As Global.CALNENIX.API.CustomerInfo.ICustomerDemographics Implements Global.CALNENIX.API.CustomerInfo.ICustomer.Demographics
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' Directory throws on read, and IncludeInDirectoryFlag throws on both accessors.
        ''' </summary>
        Private ReadOnly Property NI181_Directory() As Global.CALNENIX.API.CustomerInfo.ICustomerDirectory Implements Global.CALNENIX.API.CustomerInfo.ICustomer.Directory
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, so no duplicate group details are available through
        ''' ICustomer.
        ''' </summary>
        Private ReadOnly Property NI182_DuplicateCustomerGroupDetails() As Global.CALNENIX.API.CustomerInfo.ICustomerDuplicateCustomerGroupDetails Implements Global.CALNENIX.API.CustomerInfo.ICustomer.DuplicateCustomerGroupDetails
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' EducationList throws on read instead of returning a list.
        ''' </summary>
        Private ReadOnly Property NI183_EducationList() As Global.CALNENIX.API.CustomerInfo.ICustomerEducationList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.EducationList
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' Products throws on read, so no ICustomerProducts collection is handed out.
        ''' </summary>
        Private ReadOnly Property NI184_Products() As Global.CALNENIX.API.CustomerInfo.ICustomerProducts Implements Global.CALNENIX.API.CustomerInfo.ICustomer.Products
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' RelatedDocuments throws on read, and the create and delete document methods above throw
        ''' too.
        ''' </summary>
        Private ReadOnly Property NI185_RelatedDocuments() As Global.CALNENIX.API.CustomerInfo.ICustomerRelatedDocuments Implements Global.CALNENIX.API.CustomerInfo.ICustomer.RelatedDocuments
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' Relationships throws on read, and LiveRelationships and SavedRelationships throw as
        ''' well.
        ''' </summary>
        Private ReadOnly Property NI186_Relationships() As Global.CALNENIX.API.CustomerInfo.ICustomerRelationships Implements Global.CALNENIX.API.CustomerInfo.ICustomer.Relationships
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' SpecialNeeds throws on read instead of returning a collection.
        ''' </summary>
        Private ReadOnly Property NI187_SpecialNeeds() As Global.CALNENIX.API.CustomerInfo.ICustomerSpecialNeeds Implements Global.CALNENIX.API.CustomerInfo.ICustomer.SpecialNeeds
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' Specialties throws on read instead of returning a collection.
        ''' </summary>
        Private ReadOnly Property NI188_Specialties() As Global.CALNENIX.API.CustomerInfo.ICustomerSpecialties Implements Global.CALNENIX.API.CustomerInfo.ICustomer.Specialties
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, like Certifications and AllCertifications.
        ''' </summary>
        Private ReadOnly Property NI189_CertificationCustomerRequirements() As Global.CALNENIX.API.CertificationInfo.ICertificationCustomerRequirements Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CertificationCustomerRequirements
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' ARReceipts throws on read, and RecentReceipts and LastReceipt throw too.
        ''' </summary>
        Private ReadOnly Property NI190_ARReceipts() As Global.CALNENIX.API.AccountingInfo.IARReceipts Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ARReceipts
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' ARVouchers throws on read, so no IARVouchers collection is returned.
        ''' </summary>
        Private ReadOnly Property NI191_ARVouchers() As Global.CALNENIX.API.AccountingInfo.IARVouchers Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ARVouchers
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter is typed as ICustomerActivities like Activities, and throws on read in the
        ''' same way.
        ''' </summary>
        Private ReadOnly Property NI192_FundRaisingAppealActivityDetails() As Global.CALNENIX.API.CustomerInfo.ICustomerActivities Implements Global.CALNENIX.API.CustomerInfo.ICustomer.FundRaisingAppealActivityDetails
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' FundRaisingCredits throws on read, so no IFundRaisingCredits collection is returned.
        ''' </summary>
        Private ReadOnly Property NI193_FundRaisingCredits() As Global.CALNENIX.API.FundRaisingInfo.IFundRaisingCredits Implements Global.CALNENIX.API.CustomerInfo.ICustomer.FundRaisingCredits
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' FundRaisingCustomer throws on read, so no IFundRaisingCustomer object is returned.
        ''' </summary>
        Private ReadOnly Property NI194_FundRaisingCustomer() As Global.CALNENIX.API.FundRaisingInfo.IFundRaisingCustomer Implements Global.CALNENIX.API.CustomerInfo.ICustomer.FundRaisingCustomer
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read instead of returning recognitions.
        ''' </summary>
        Private ReadOnly Property NI195_FundRaisingCustomerRecognitions() As Global.CALNENIX.API.FundRaisingInfo.IFundRaisingCustomerRecognitions Implements Global.CALNENIX.API.CustomerInfo.ICustomer.FundRaisingCustomerRecognitions
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read instead of returning planned givings.
        ''' </summary>
        Private ReadOnly Property NI196_FundRaisingPlannedGivings() As Global.CALNENIX.API.FundRaisingInfo.IFundRaisingPlannedGivings Implements Global.CALNENIX.API.CustomerInfo.ICustomer.FundRaisingPlannedGivings
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read instead of returning proposals.
        ''' </summary>
        Private ReadOnly Property NI197_FundRaisingProposals() As Global.CALNENIX.API.FundRaisingInfo.IFundRaisingProposals Implements Global.CALNENIX.API.CustomerInfo.ICustomer.FundRaisingProposals
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' HotelReservations throws on read, and HotelReservationDetails throws too.
        ''' </summary>
        Private ReadOnly Property NI198_HotelReservations() As Global.CALNENIX.API.MiscellaneousInfo.IHotelReservations Implements Global.CALNENIX.API.CustomerInfo.ICustomer.HotelReservations
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read instead of returning reservation details.
        ''' </summary>
        Private ReadOnly Property NI199_HotelReservationDetails() As Global.CALNENIX.API.MiscellaneousInfo.IHotelReservationDetails Implements Global.CALNENIX.API.CustomerInfo.ICustomer.HotelReservationDetails
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, so no IOrderPurchasingGroupDetails collection is handed out.
        ''' </summary>
        Private ReadOnly Property NI200_OrderPurchasingGroupDetails() As Global.CALNENIX.API.OrderInfo.IOrderPurchasingGroupDetails Implements Global.CALNENIX.API.CustomerInfo.ICustomer.OrderPurchasingGroupDetails
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' SpeakerAppearances throws on read, and SpeakerCustomer throws too.
        ''' </summary>
        Private ReadOnly Property NI201_SpeakerAppearances() As Global.CALNENIX.API.SpeakerInfo.ISpeakerAppearances Implements Global.CALNENIX.API.CustomerInfo.ICustomer.SpeakerAppearances
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' SpeakerCustomer throws on read instead of returning an ISpeakerCustomer.
        ''' </summary>
        Private ReadOnly Property NI202_SpeakerCustomer() As Global.CALNENIX.API.SpeakerInfo.ISpeakerCustomer Implements Global.CALNENIX.API.CustomerInfo.ICustomer.SpeakerCustomer
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' SubscriptionQualMasters throws on read, so no ISubscriptionQualMasters is returned.
        ''' </summary>
        Private ReadOnly Property NI203_SubscriptionQualMasters() As Global.CALNENIX.API.SubscriptionInfo.ISubscriptionQualMasters Implements Global.CALNENIX.API.CustomerInfo.ICustomer.SubscriptionQualMasters
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' WebUsers throws on read, and WebUserID, WebPassword and WebConfirmPassword throw on both
        ''' accessors.
        ''' </summary>
        Private ReadOnly Property NI204_WebUsers() As Global.CALNENIX.API.WebInfo.IWebUsers Implements Global.CALNENIX.API.CustomerInfo.ICustomer.WebUsers
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' ExhibitionBoothRequests throws on read, and ExhibitionCustomer throws too.
        ''' </summary>
        Private ReadOnly Property NI205_ExhibitionBoothRequests() As Global.CALNENIX.API.ExhibitionInfo.IExhibitionBoothRequests Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ExhibitionBoothRequests
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' ExhibitionCustomer throws on read, and ExhibitorFlag above throws as well.
        ''' </summary>
        Private ReadOnly Property NI206_ExhibitionCustomer() As Global.CALNENIX.API.ExhibitionInfo.IExhibitionCustomer Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ExhibitionCustomer
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' CommitteeMembershipsAll throws on read, and the Current, Past and Future lists below
        ''' throw too.
        ''' </summary>
        Private ReadOnly Property NI207_CommitteeMembershipsAll() As Global.CALNENIX.API.CommitteeInfo.ICommitteeMemberListViewList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CommitteeMembershipsAll
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' BillToTransactions throws on read; ShipToTransactions has the same type and throws in
        ''' the same way.
        ''' </summary>
        Private ReadOnly Property NI208_BillToTransactions() As Global.CALNENIX.API.AccountingInfo.IARTransactions Implements Global.CALNENIX.API.CustomerInfo.ICustomer.BillToTransactions
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' ShipToTransactions throws on read instead of returning IARTransactions.
        ''' </summary>
        Private ReadOnly Property NI209_ShipToTransactions() As Global.CALNENIX.API.AccountingInfo.IARTransactions Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ShipToTransactions
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' BillToOrders throws on read, and ShipToOrders, of the same type, throws too.
        ''' </summary>
        Private ReadOnly Property NI210_BillToOrders() As Global.CALNENIX.API.OrderInfo.IOrderMasters Implements Global.CALNENIX.API.CustomerInfo.ICustomer.BillToOrders
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' ShipToOrders throws on read instead of returning IOrderMasters.
        ''' </summary>
        Private ReadOnly Property NI211_ShipToOrders() As Global.CALNENIX.API.OrderInfo.IOrderMasters Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ShipToOrders
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' LastFirstName throws on get and on set, and ComputeLastFirstName above throws too.
        ''' </summary>
        Private Property NI212_LastFirstName() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.LastFirstName
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This ICode form of the transcript country throws both ways.
        ''' </summary>
        Private Property NI213_TranscriptCountryCode() As Global.CALNENIX.API.Core.ICode Implements Global.CALNENIX.API.CustomerInfo.ICustomer.TranscriptCountryCode
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.CALNENIX.API.Core.ICode)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This string form of the transcript country throws both ways, like TranscriptStateCode
        ''' further down.
        ''' </summary>
        Private Property NI214_TranscriptCountryCodeString() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.TranscriptCountryCodeString
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This Long id throws on get and on set, like the original address type code properties
        ''' below.
        ''' </summary>
        Private Property NI215_OriginalCustomerAddressId() As Long Implements Global.CALNENIX.API.CustomerInfo.ICustomer.OriginalCustomerAddressId
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Long)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This ICode form of the original address type throws both ways.
        ''' </summary>
        Private Property NI216_OriginalCustomerAddressTypeCode() As Global.CALNENIX.API.Core.ICode Implements Global.CALNENIX.API.CustomerInfo.ICustomer.OriginalCustomerAddressTypeCode
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.CALNENIX.API.Core.ICode)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This string form of the original address type throws both ways.
        ''' </summary>
        Private Property NI217_OriginalCustomerAddressTypeCodeString() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.OriginalCustomerAddressTypeCodeString
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' WebSegmentCreationFlag throws on get and on set, and CanCreateSegmentsFlag throws too.
        ''' </summary>
        Private Property NI218_WebSegmentCreationFlag() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.WebSegmentCreationFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This ICode form of the segment rule throws both ways, and CusTypeSegmentRuleCode throws
        ''' on read.
        ''' </summary>
        Private Property NI219_SegmentRuleCode() As Global.CALNENIX.API.Core.ICode Implements Global.CALNENIX.API.CustomerInfo.ICustomer.SegmentRuleCode
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.CALNENIX.API.Core.ICode)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This string form of the segment rule throws on both accessors.
        ''' </summary>
        Private Property NI220_SegmentRuleCodeString() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.SegmentRuleCodeString
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' SegmentQualifier1 throws on get and on set, as does SegmentQualifier2.
        ''' </summary>
        Private Property NI221_SegmentQualifier1() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.SegmentQualifier1
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' SegmentQualifier2 throws on get and on set, and SegmentDescription throws too.
        ''' </summary>
        Private Property NI222_SegmentQualifier2() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.SegmentQualifier2
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This getter throws on read, and the plural AdvertisingAgencyCustomers throws too.
        ''' </summary>
        Private ReadOnly Property NI223_AdvertisingAgencyCustomer() As Global.CALNENIX.API.AdvertisingInfo.IAdvertisingAgencyCustomer Implements Global.CALNENIX.API.CustomerInfo.ICustomer.AdvertisingAgencyCustomer
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' AdvertisingContracts throws on read, and AdvertisingContractsMediaView throws too.
        ''' </summary>
        Private ReadOnly Property NI224_AdvertisingContracts() As Global.CALNENIX.API.AdvertisingInfo.IAdvertisingContracts Implements Global.CALNENIX.API.CustomerInfo.ICustomer.AdvertisingContracts
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, and the plural AdvertisingCustomers throws too.
        ''' </summary>
        Private ReadOnly Property NI225_AdvertisingCustomer() As Global.CALNENIX.API.AdvertisingInfo.IAdvertisingCustomer Implements Global.CALNENIX.API.CustomerInfo.ICustomer.AdvertisingCustomer
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read instead of returning competitor ads.
        ''' </summary>
        Private ReadOnly Property NI226_AdvertisingCustomerCompetitorAds() As Global.CALNENIX.API.AdvertisingInfo.IAdvertisingCustomerCompetitorAds Implements Global.CALNENIX.API.CustomerInfo.ICustomer.AdvertisingCustomerCompetitorAds
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read instead of returning an IAdvertisingMediaList.
        ''' </summary>
        Private ReadOnly Property NI227_AdvertisingMediaList() As Global.CALNENIX.API.AdvertisingInfo.IAdvertisingMediaList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.AdvertisingMediaList
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' SegmentControls throws on read, and SegmentMembers throws too.
        ''' </summary>
        Private ReadOnly Property NI228_SegmentControls() As Global.CALNENIX.API.CustomerInfo.ICustomerSegmentControls Implements Global.CALNENIX.API.CustomerInfo.ICustomer.SegmentControls
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' SegmentMembers throws on read, and SegmentMemberViewList and the org-unit segment member
        ''' lists throw as well.
        ''' </summary>
        Private ReadOnly Property NI229_SegmentMembers() As Global.CALNENIX.API.CustomerInfo.ICustomerSegmentMembers Implements Global.CALNENIX.API.CustomerInfo.ICustomer.SegmentMembers
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read instead of returning meeting product locations.
        ''' </summary>
        Private ReadOnly Property NI230_MeetingProductLocations() As Global.CALNENIX.API.MeetingInfo.IMeetingProductLocations Implements Global.CALNENIX.API.CustomerInfo.ICustomer.MeetingProductLocations
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, and CustomerSalesAssignments throws too.
        ''' </summary>
        Private ReadOnly Property NI231_OrderSalesRepCustomers() As Global.CALNENIX.API.OrderInfo.IOrderSalesRepCustomers Implements Global.CALNENIX.API.CustomerInfo.ICustomer.OrderSalesRepCustomers
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, like the other address members in this region.
        ''' </summary>
        Private ReadOnly Property NI232_CustomerAddressDetailStructures() As Global.CALNENIX.API.CustomerInfo.ICustomerAddressDetailStructures Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CustomerAddressDetailStructures
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This is a String property, unlike the Integer VipCommitteePriority, and both throw on
        ''' get and on set.
        ''' </summary>
        Private Property NI233_DisplayVIPCommitteePriority() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.DisplayVIPCommitteePriority
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This flag throws on get and on set, and the Sub IsDuplicateMatchCheckComplete throws as
        ''' well.
        ''' </summary>
        Private Property NI234_IsDuplicateMatchCheckCompleteFlag() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.IsDuplicateMatchCheckCompleteFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' SkipSave throws on get and on set, so it cannot be switched on or off through ICustomer.
        ''' </summary>
        Private Property NI235_SkipSave() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.SkipSave
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This Long id throws on get and on set, and PrimaryAddress throws on read too.
        ''' </summary>
        Private Property NI236_PrimaryAddressIDForNewSubCustomer() As Long Implements Global.CALNENIX.API.CustomerInfo.ICustomer.PrimaryAddressIDForNewSubCustomer
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Long)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This flag throws on get and on set, and the status code properties throw too.
        ''' </summary>
        Private Property NI237_UpdateSubCustomerStatusCodeFlag() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.UpdateSubCustomerStatusCodeFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This getter has the same ICustomerCommunications type as Communications, and throws on
        ''' read in the same way.
        ''' </summary>
        Private ReadOnly Property NI238_CommunicationsCorporate() As Global.CALNENIX.API.CustomerInfo.ICustomerCommunications Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CommunicationsCorporate
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This String throws both ways, and PreferredCommMethodCodeList and
        ''' PreferredCommMethodCodeGroup throw too.
        ''' </summary>
        Private Property NI239_PreferredCommMethodCode() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.PreferredCommMethodCode
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Typed as ICustomer, this getter throws on read, so no employer customer can be reached.
        ''' </summary>
        Private ReadOnly Property NI240_PrimaryEmployer() As Global.CALNENIX.API.CustomerInfo.ICustomer Implements Global.CALNENIX.API.CustomerInfo.ICustomer.PrimaryEmployer
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' The read-only IsMemberFlag throws and gives neither True nor False.
        ''' </summary>
        Private ReadOnly Property NI241_IsMemberFlag() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.IsMemberFlag
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only Integer throws instead of returning a sequence number.
        ''' </summary>
        Private ReadOnly Property NI242_ConstantPrioritySeq() As Integer Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ConstantPrioritySeq
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, and AllMembershipsWithRenewalRequests throws too.
        ''' </summary>
        Private ReadOnly Property NI243_MembershipsWithRenewalRequests() As Global.CALNENIX.API.OrderInfo.IOrderMembershipInfoViewList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.MembershipsWithRenewalRequests
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, and AllMembershipsRecentlyExpired throws too.
        ''' </summary>
        Private ReadOnly Property NI244_MembershipsRecentlyExpired() As Global.CALNENIX.API.OrderInfo.IOrderMembershipInfoViewList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.MembershipsRecentlyExpired
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, and RecentOrders and LastOrderPlaced throw too.
        ''' </summary>
        Private ReadOnly Property NI245_OrdersPlacedRecently() As Global.CALNENIX.API.OrderInfo.IOrderHistoryViewList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.OrdersPlacedRecently
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only Decimal throws, so no balance is returned, not even zero.
        ''' </summary>
        Private ReadOnly Property NI246_OrderCurrentBalance() As Decimal Implements Global.CALNENIX.API.CustomerInfo.ICustomer.OrderCurrentBalance
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' Typed as IEnumerable(Of ICustomerActivity) rather than a collection interface, its
        ''' getter throws before any enumeration starts.
        ''' </summary>
        Private ReadOnly Property NI247_ParentActivities() As Global.System.Collections.Generic.IEnumerable(Of Global.CALNENIX.API.CustomerInfo.ICustomerActivity) Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ParentActivities
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read instead of returning solicitors.
        ''' </summary>
        Private ReadOnly Property NI248_FundRaisingSolicitors() As Global.CALNENIX.API.FundRaisingInfo.IFundRaisingSolicitors Implements Global.CALNENIX.API.CustomerInfo.ICustomer.FundRaisingSolicitors
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' Transcripts throws on read, and the transcript country and state properties throw too.
        ''' </summary>
        Private ReadOnly Property NI249_Transcripts() As Global.CALNENIX.API.TranscriptInfo.ITranscriptCustomerTranscripts Implements Global.CALNENIX.API.CustomerInfo.ICustomer.Transcripts
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read instead of returning a product relationships view list.
        ''' </summary>
        Private ReadOnly Property NI250_ProductRelationships() As Global.CALNENIX.API.CustomerInfo.ICustomerProductRelationshipsViewList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ProductRelationships
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' ParentCustomer throws on read, and ParentCompany has the same type and throws too.
        ''' </summary>
        Private ReadOnly Property NI251_ParentCustomer() As Global.CALNENIX.API.CustomerInfo.ICustomer Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ParentCustomer
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' DefaultBillingAddress throws on read, as does DefaultShippingAddress below.
        ''' </summary>
        Private ReadOnly Property NI252_DefaultBillingAddress() As Global.CALNENIX.API.CustomerInfo.ICustomerAddressDetail Implements Global.CALNENIX.API.CustomerInfo.ICustomer.DefaultBillingAddress
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, and CreateDefaultAddress above throws too, so neither
        ''' creating nor reading a default address works here.
        ''' </summary>
        Private ReadOnly Property NI253_DefaultShippingAddress() As Global.CALNENIX.API.CustomerInfo.ICustomerAddressDetail Implements Global.CALNENIX.API.CustomerInfo.ICustomer.DefaultShippingAddress
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' MembershipsCurrent throws on read, and the organization and unit summary lists below
        ''' throw too.
        ''' </summary>
        Private ReadOnly Property NI254_MembershipsCurrent() As Global.CALNENIX.API.OrderInfo.IOrderMembershipInfoViewList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.MembershipsCurrent
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, like the unit-level summary below.
        ''' </summary>
        Private ReadOnly Property NI255_MembershipSummaryAtOrganizationLevel() As Global.CALNENIX.API.OrderInfo.IOrderMembershipInfoViewList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.MembershipSummaryAtOrganizationLevel
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, like the organization-level summary above.
        ''' </summary>
        Private ReadOnly Property NI256_MembershipSummaryAtOrganizationUnitLevel() As Global.CALNENIX.API.OrderInfo.IOrderMembershipInfoViewList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.MembershipSummaryAtOrganizationUnitLevel
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, and GetCurrentActiveCommitteeMemberships throws too.
        ''' </summary>
        Private ReadOnly Property NI257_CommitteeMembershipsCurrent() As Global.CALNENIX.API.CommitteeInfo.ICommitteeMemberListViewList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CommitteeMembershipsCurrent
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read instead of returning past memberships.
        ''' </summary>
        Private ReadOnly Property NI258_CommitteeMembershipsPast() As Global.CALNENIX.API.CommitteeInfo.ICommitteeMemberListViewList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CommitteeMembershipsPast
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read instead of returning future memberships.
        ''' </summary>
        Private ReadOnly Property NI259_CommitteeMembershipsFuture() As Global.CALNENIX.API.CommitteeInfo.ICommitteeMemberListViewList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CommitteeMembershipsFuture
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, as does AdvertisingContracts above.
        ''' </summary>
        Private ReadOnly Property NI260_AdvertisingContractsMediaView() As Global.CALNENIX.API.AdvertisingInfo.IAdvertisingContractMediaViewList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.AdvertisingContractsMediaView
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only Integer throws, and the assigned and unassigned totals below throw too,
        ''' so no count can be summed.
        ''' </summary>
        Private ReadOnly Property NI261_TotalRegistrationForRegisteringEvent() As Integer Implements Global.CALNENIX.API.CustomerInfo.ICustomer.TotalRegistrationForRegisteringEvent
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only Integer throws instead of returning a count.
        ''' </summary>
        Private ReadOnly Property NI262_TotalAssignedRegistrationForRegisteringEvent() As Integer Implements Global.CALNENIX.API.CustomerInfo.ICustomer.TotalAssignedRegistrationForRegisteringEvent
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, so no unassigned count is given, not even 0.
        ''' </summary>
        Private ReadOnly Property NI263_TotalUnAssignedRegistrationForRegisteringEvent() As Integer Implements Global.CALNENIX.API.CustomerInfo.ICustomer.TotalUnAssignedRegistrationForRegisteringEvent
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' SegmentDescription throws on get and on set, like the segment qualifiers above.
        ''' </summary>
        Private Property NI264_SegmentDescription() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.SegmentDescription
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This getter throws on read, and NonOrgUnitCustomerSegmentMembers, of the same type,
        ''' throws too.
        ''' </summary>
        Private ReadOnly Property NI265_SegmentMemberViewList() As Global.CALNENIX.API.CustomerInfo.ICustomerSegmentMemberViewList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.SegmentMemberViewList
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' Coupons throws on read, and UtilizedCoupons, AvailableCoupons and AllCoupons throw too.
        ''' </summary>
        Private ReadOnly Property NI266_Coupons() As Global.CALNENIX.API.CustomerInfo.ICustomerCoupons Implements Global.CALNENIX.API.CustomerInfo.ICustomer.Coupons
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only String throws, and CommitteePosition throws in the same way.
        ''' </summary>
        Private ReadOnly Property NI267_Committee() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.Committee
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only String throws instead of naming a position.
        ''' </summary>
        Private ReadOnly Property NI268_CommitteePosition() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CommitteePosition
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only Date throws, so not even the zero date comes back.
        ''' </summary>
        Private ReadOnly Property NI269_MemberSinceDate() As Date Implements Global.CALNENIX.API.CustomerInfo.ICustomer.MemberSinceDate
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only String throws on every read.
        ''' </summary>
        Private ReadOnly Property NI270_MemberOfAssociation() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.MemberOfAssociation
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only String throws, and MembershipStatus and MembershipExpirationDate throw
        ''' too.
        ''' </summary>
        Private ReadOnly Property NI271_Membership() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.Membership
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only Date throws, and LastRecentMembershipExpirationDate throws too.
        ''' </summary>
        Private ReadOnly Property NI272_MembershipExpirationDate() As Date Implements Global.CALNENIX.API.CustomerInfo.ICustomer.MembershipExpirationDate
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only String throws instead of giving a status.
        ''' </summary>
        Private ReadOnly Property NI273_MembershipStatus() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.MembershipStatus
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This ICode form of the name prefix throws on get and on set, like NamePrefixString.
        ''' </summary>
        Private Property NI274_NamePrefix() As Global.CALNENIX.API.Core.ICode Implements Global.CALNENIX.API.CustomerInfo.ICustomer.NamePrefix
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.CALNENIX.API.Core.ICode)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This string form of the name prefix throws on both accessors.
        ''' </summary>
        Private Property NI275_NamePrefixString() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.NamePrefixString
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This ICode form of the name suffix throws on get and on set, like NameSuffixString.
        ''' </summary>
        Private Property NI276_NameSuffix() As Global.CALNENIX.API.Core.ICode Implements Global.CALNENIX.API.CustomerInfo.ICustomer.NameSuffix
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.CALNENIX.API.Core.ICode)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This string form of the name suffix throws on both accessors.
        ''' </summary>
        Private Property NI277_NameSuffixString() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.NameSuffixString
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This getter throws on read, and EnforceCommitteeStructureFlag above throws too.
        ''' </summary>
        Private ReadOnly Property NI278_CommitteeStructureMasters() As Global.CALNENIX.API.CommitteeInfo.ICommitteeStructureMasters Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CommitteeStructureMasters
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read and gives neither True nor False.
        ''' </summary>
        Private ReadOnly Property NI279_IsCustomerACommittee() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.IsCustomerACommittee
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This property throws both ways, and PrimaryContactSubCustomerId and
        ''' PrimaryContactCustomer throw too.
        ''' </summary>
        Private Property NI280_PrimaryContactMasterCustomerId() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.PrimaryContactMasterCustomerId
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This Integer sub id throws on get and on set.
        ''' </summary>
        Private Property NI281_PrimaryContactSubCustomerId() As Integer Implements Global.CALNENIX.API.CustomerInfo.ICustomer.PrimaryContactSubCustomerId
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Integer)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' ShortNameCode throws on get and on set; assigning Nothing throws too.
        ''' </summary>
        Private Property NI282_ShortNameCode() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ShortNameCode
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' OfficialCommitteeFlag throws on get and on set, so no committee flag is kept.
        ''' </summary>
        Private Property NI283_OfficialCommitteeFlag() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.OfficialCommitteeFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Typed as ICustomer, this getter throws on read, so the contact id properties above
        ''' cannot be resolved to a customer either.
        ''' </summary>
        Private ReadOnly Property NI284_PrimaryContactCustomer() As Global.CALNENIX.API.CustomerInfo.ICustomer Implements Global.CALNENIX.API.CustomerInfo.ICustomer.PrimaryContactCustomer
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, and CommitteeNominationViewList throws too.
        ''' </summary>
        Private ReadOnly Property NI285_CommitteeNominations() As Global.CALNENIX.API.CommitteeInfo.ICommitteeNominations Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CommitteeNominations
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read instead of returning a nomination view list.
        ''' </summary>
        Private ReadOnly Property NI286_CommitteeNominationViewList() As Global.CALNENIX.API.CommitteeInfo.ICommitteeNominationViewList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CommitteeNominationViewList
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read; CommitteeMemberships has the same ICommitteeMembers type and
        ''' throws too.
        ''' </summary>
        Private ReadOnly Property NI287_CommitteeMembers() As Global.CALNENIX.API.CommitteeInfo.ICommitteeMembers Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CommitteeMembers
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only test throws rather than answering True or False.
        ''' </summary>
        Private ReadOnly Property NI288_IsCustomerACompany() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.IsCustomerACompany
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only test throws, like IsCustomerACompany.
        ''' </summary>
        Private ReadOnly Property NI289_IsCustomerASubgroup() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.IsCustomerASubgroup
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only test throws, like the two above.
        ''' </summary>
        Private ReadOnly Property NI290_IsCustomerAnIndividual() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.IsCustomerAnIndividual
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, like Coupons above.
        ''' </summary>
        Private ReadOnly Property NI291_UtilizedCoupons() As Global.CALNENIX.API.CustomerInfo.ICustomerCoupons Implements Global.CALNENIX.API.CustomerInfo.ICustomer.UtilizedCoupons
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only String throws, and the four ConstantCommType getters below throw too.
        ''' </summary>
        Private ReadOnly Property NI292_ConstantCommTypePhone() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ConstantCommTypePhone
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only String throws, like ConstantCommTypePhone.
        ''' </summary>
        Private ReadOnly Property NI293_ConstantCommTypeFax() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ConstantCommTypeFax
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only String throws on every read.
        ''' </summary>
        Private ReadOnly Property NI294_ConstantCommTypeEmail() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ConstantCommTypeEmail
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only getter throws on read, as does PrimaryWebRecord.
        ''' </summary>
        Private ReadOnly Property NI295_ConstantCommTypeWeb() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ConstantCommTypeWeb
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only getter throws on read, as does MobilePhoneRecord.
        ''' </summary>
        Private ReadOnly Property NI296_ConstantCommTypeMobile() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ConstantCommTypeMobile
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, and the non-emergency and emergency communication record
        ''' lists throw too.
        ''' </summary>
        Private ReadOnly Property NI297_NonPrimaryCommunicationRecords() As Global.CALNENIX.API.CustomerInfo.ICustomerCommunications Implements Global.CALNENIX.API.CustomerInfo.ICustomer.NonPrimaryCommunicationRecords
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only Integer throws, and TotalSubGroupMemberCount and the pro forma count
        ''' throw too.
        ''' </summary>
        Private ReadOnly Property NI298_TotalSubGroupCurrentActiveMemberCount() As Integer Implements Global.CALNENIX.API.CustomerInfo.ICustomer.TotalSubGroupCurrentActiveMemberCount
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, so no pro forma count is returned, zero or otherwise.
        ''' </summary>
        Private ReadOnly Property NI299_TotalSubGroupProformaMemberCount() As Integer Implements Global.CALNENIX.API.CustomerInfo.ICustomer.TotalSubGroupProformaMemberCount
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read instead of returning membership products.
        ''' </summary>
        Private ReadOnly Property NI300_SubGroupMembershipProducts() As Global.CALNENIX.API.MembershipInfo.IMembershipProducts Implements Global.CALNENIX.API.CustomerInfo.ICustomer.SubGroupMembershipProducts
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, and Employees and CustomerToDuplicate, also ICustomers,
        ''' throw too.
        ''' </summary>
        Private ReadOnly Property NI301_SubCustomerList() As Global.CALNENIX.API.CustomerInfo.ICustomers Implements Global.CALNENIX.API.CustomerInfo.ICustomer.SubCustomerList
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, and ActivitiesWithFollowupContactTracking throws too.
        ''' </summary>
        Private ReadOnly Property NI302_ActivitiesContactTracking() As Global.CALNENIX.API.CustomerInfo.ICustomerActivities Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ActivitiesContactTracking
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, like the other ICustomerActivities getters here.
        ''' </summary>
        Private ReadOnly Property NI303_NonMRMActivities() As Global.CALNENIX.API.CustomerInfo.ICustomerActivities Implements Global.CALNENIX.API.CustomerInfo.ICustomer.NonMRMActivities
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, and GetSubscriptionFulfillmentIssuesForSubID above throws
        ''' too.
        ''' </summary>
        Private ReadOnly Property NI304_SubscriptionIssuesFulfillment() As Global.CALNENIX.API.SubscriptionInfo.ISubscriptionIssueFulfillments Implements Global.CALNENIX.API.CustomerInfo.ICustomer.SubscriptionIssuesFulfillment
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, and OrderTransactionAnalysisReceipts throws too.
        ''' </summary>
        Private ReadOnly Property NI305_OrderTransactionAnalysisList() As Global.CALNENIX.API.Core.IOrderTransactionAnalysisList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.OrderTransactionAnalysisList
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter is typed IARReceipts like ARReceipts, and throws on read in the same way.
        ''' </summary>
        Private ReadOnly Property NI306_OrderTransactionAnalysisReceipts() As Global.CALNENIX.API.AccountingInfo.IARReceipts Implements Global.CALNENIX.API.CustomerInfo.ICustomer.OrderTransactionAnalysisReceipts
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, so no IOrderMasters with balances is returned.
        ''' </summary>
        Private ReadOnly Property NI307_OrdersWithBalances() As Global.CALNENIX.API.OrderInfo.IOrderMasters Implements Global.CALNENIX.API.CustomerInfo.ICustomer.OrdersWithBalances
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read instead of returning unapplied receipts.
        ''' </summary>
        Private ReadOnly Property NI308_ARUnappliedReceipts() As Global.CALNENIX.API.AccountingInfo.IARUnappliedReceiptViewList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ARUnappliedReceipts
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read instead of returning refund info.
        ''' </summary>
        Private ReadOnly Property NI309_ARRefunds() As Global.CALNENIX.API.AccountingInfo.IARRefundInfoViewList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ARRefunds
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only Boolean throws, and CustomerQualifiesForMemberBenefit throws too.
        ''' </summary>
        Private ReadOnly Property NI310_CanPurchaseMemberProducts() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CanPurchaseMemberProducts
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only Date throws instead of returning the zero date.
        ''' </summary>
        Private ReadOnly Property NI311_LastRecentMembershipExpirationDate() As Date Implements Global.CALNENIX.API.CustomerInfo.ICustomer.LastRecentMembershipExpirationDate
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, like the other address getters in this region.
        ''' </summary>
        Private ReadOnly Property NI312_CustomerAddressView() As Global.CALNENIX.API.CustomerInfo.ICustomerAddressViewList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CustomerAddressView
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read instead of returning activities.
        ''' </summary>
        Private ReadOnly Property NI313_ActivitiesWithFollowupContactTracking() As Global.CALNENIX.API.CustomerInfo.ICustomerActivities Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ActivitiesWithFollowupContactTracking
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' Typed as ICustomer, this getter throws on read, and the bill-to registration methods
        ''' above throw too.
        ''' </summary>
        Private ReadOnly Property NI314_BillToCustomer() As Global.CALNENIX.API.CustomerInfo.ICustomer Implements Global.CALNENIX.API.CustomerInfo.ICustomer.BillToCustomer
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, like the CustomerOrderHistories overloads.
        ''' </summary>
        Private ReadOnly Property NI315_ShipToOrderDetailsHistory() As Global.CALNENIX.API.OrderInfo.IOrderHistoryViewList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ShipToOrderDetailsHistory
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read; CommitteeMembers above has the same type and throws too.
        ''' </summary>
        Private ReadOnly Property NI316_CommitteeMemberships() As Global.CALNENIX.API.CommitteeInfo.ICommitteeMembers Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CommitteeMemberships
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This String property throws on get and on set, as do the transcript country code
        ''' properties.
        ''' </summary>
        Private Property NI317_TranscriptStateCode() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.TranscriptStateCode
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This settable IOrderMasters property throws on both accessors, so assigning an order
        ''' list fails too.
        ''' </summary>
        Private Property NI318_SubscriptionFulfillmentOrder() As Global.CALNENIX.API.OrderInfo.IOrderMasters Implements Global.CALNENIX.API.CustomerInfo.ICustomer.SubscriptionFulfillmentOrder
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.CALNENIX.API.OrderInfo.IOrderMasters)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' CanCreateSegmentsFlag throws on get and on set, like WebSegmentCreationFlag.
        ''' </summary>
        Private Property NI319_CanCreateSegmentsFlag() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CanCreateSegmentsFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This is a view list, while the org-unit form below is ICustomerSegmentMembers; both
        ''' throw on read.
        ''' </summary>
        Private ReadOnly Property NI320_NonOrgUnitCustomerSegmentMembers() As Global.CALNENIX.API.CustomerInfo.ICustomerSegmentMemberViewList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.NonOrgUnitCustomerSegmentMembers
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read instead of returning segment members.
        ''' </summary>
        Private ReadOnly Property NI321_OrgUnitCustomerSegmentMembers() As Global.CALNENIX.API.CustomerInfo.ICustomerSegmentMembers Implements Global.CALNENIX.API.CustomerInfo.ICustomer.OrgUnitCustomerSegmentMembers
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This settable ICodeList throws on get and on set.
        ''' </summary>
        Private Property NI322_PreferredCommMethodCodeList() As Global.CALNENIX.API.Core.ICodeList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.PreferredCommMethodCodeList
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.CALNENIX.API.Core.ICodeList)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This flag throws both ways, and IncludeInWebMobileDirectoryFlag throws too.
        ''' </summary>
        Private Property NI323_IncludeInDirectoryFlag() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.IncludeInDirectoryFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This getter throws on read instead of returning an ICustomers list.
        ''' </summary>
        Private ReadOnly Property NI324_CustomerToDuplicate() As Global.CALNENIX.API.CustomerInfo.ICustomers Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CustomerToDuplicate
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, like the other committee view lists in this region.
        ''' </summary>
        Private ReadOnly Property NI325_CommitteeMembersList() As Global.CALNENIX.API.CommitteeInfo.ICommitteeMemberListViewList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CommitteeMembersList
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only ICode throws, and the settable SegmentRuleCode throws too.
        ''' </summary>
        Private ReadOnly Property NI326_CusTypeSegmentRuleCode() As Global.CALNENIX.API.Core.ICode Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CusTypeSegmentRuleCode
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This property throws on get and on set, and COMSubgroupSubID and COMSubgroupInfo throw
        ''' too.
        ''' </summary>
        Private Property NI327_COMSubgroupMasterID() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.COMSubgroupMasterID
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This Integer sub id throws on get and on set.
        ''' </summary>
        Private Property NI328_COMSubgroupSubID() As Integer Implements Global.CALNENIX.API.CustomerInfo.ICustomer.COMSubgroupSubID
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Integer)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Typed as ICustomer, this getter throws on read, so the subgroup id pair above cannot be
        ''' resolved here.
        ''' </summary>
        Private ReadOnly Property NI329_COMSubgroupInfo() As Global.CALNENIX.API.CustomerInfo.ICustomer Implements Global.CALNENIX.API.CustomerInfo.ICustomer.COMSubgroupInfo
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read instead of returning IMembershipCounts.
        ''' </summary>
        Private ReadOnly Property NI330_SubgroupCounts() As Global.CALNENIX.API.MembershipInfo.IMembershipCounts Implements Global.CALNENIX.API.CustomerInfo.ICustomer.SubgroupCounts
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read instead of returning subgroup members.
        ''' </summary>
        Private ReadOnly Property NI331_SubgroupMembers() As Global.CALNENIX.API.CustomerInfo.ICustomerSubgroupMembers Implements Global.CALNENIX.API.CustomerInfo.ICustomer.SubgroupMembers
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This flag throws on get and on set, and the document delete methods above throw as well.
        ''' </summary>
        Private Property NI332_IsRelatedDocumentDeleteRequired() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.IsRelatedDocumentDeleteRequired
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' IsTransactionCC throws on get and on set, whatever Boolean is assigned.
        ''' </summary>
        Private Property NI333_IsTransactionCC() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.IsTransactionCC
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This String throws both ways, and CreateRelationship above, which takes a
        ''' ReciprocalCode, throws too.
        ''' </summary>
        Private Property NI334_ReciprocalIDs() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ReciprocalIDs
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This read-only getter throws, as does CreateActivityByUserID above.
        ''' </summary>
        Private ReadOnly Property NI335_ActivityByUserID() As Global.CALNENIX.API.CustomerInfo.ICustomerActivity Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ActivityByUserID
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only ICustomerVolunteer getter throws.
        ''' </summary>
        Private ReadOnly Property NI336_Volunteers() As Global.CALNENIX.API.CustomerInfo.ICustomerVolunteer Implements Global.CALNENIX.API.CustomerInfo.ICustomer.Volunteers
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' VolunteerFlag throws on get and on set, and the volunteer record methods above throw
        ''' too.
        ''' </summary>
        Private Property NI337_VolunteerFlag() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.VolunteerFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Age is a read-only String here and throws; BirthDate throws too.
        ''' </summary>
        Private ReadOnly Property NI338_Age() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.Age
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read instead of returning a summary view list.
        ''' </summary>
        Private ReadOnly Property NI339_TranscriptCustomerCECreditSummary() As Global.CALNENIX.API.TranscriptInfo.ITranscriptCustomerCECreditsSummaryViewList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.TranscriptCustomerCECreditSummary
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, and ImageId throws on both accessors.
        ''' </summary>
        Private ReadOnly Property NI340_ApplicationImage() As Global.CALNENIX.API.ApplicationInfo.IApplicationImage Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ApplicationImage
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read instead of returning appeal views.
        ''' </summary>
        Private ReadOnly Property NI341_FundRaisingProspectsAppealViewList() As Global.CALNENIX.API.FundRaisingInfo.IFundRaisingProspectsAppealViewList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.FundRaisingProspectsAppealViewList
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, and EmployeesforMatchingGiftPlan and
        ''' MatchingGiftPlanPrimaryEmployer throw too.
        ''' </summary>
        Private ReadOnly Property NI342_CusMatchingGiftPlanInfo() As Global.CALNENIX.API.CustomerInfo.ICustomerFundRaisingMatchingGiftPlans Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CusMatchingGiftPlanInfo
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read instead of returning an ICustomers list.
        ''' </summary>
        Private ReadOnly Property NI343_Employees() As Global.CALNENIX.API.CustomerInfo.ICustomers Implements Global.CALNENIX.API.CustomerInfo.ICustomer.Employees
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, like the singular AdvertisingAgencyCustomer.
        ''' </summary>
        Private ReadOnly Property NI344_AdvertisingAgencyCustomers() As Global.CALNENIX.API.AdvertisingInfo.IAdvertisingAgencyCustomers Implements Global.CALNENIX.API.CustomerInfo.ICustomer.AdvertisingAgencyCustomers
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, like the singular AdvertisingCustomer.
        ''' </summary>
        Private ReadOnly Property NI345_AdvertisingCustomers() As Global.CALNENIX.API.AdvertisingInfo.IAdvertisingCustomers Implements Global.CALNENIX.API.CustomerInfo.ICustomer.AdvertisingCustomers
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read instead of returning an IPurchaseAnalysis.
        ''' </summary>
        Private ReadOnly Property NI346_CustomerPurchaseAnalysis() As Global.CALNENIX.API.Core.IPurchaseAnalysis Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CustomerPurchaseAnalysis
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, and LastReceipt throws too.
        ''' </summary>
        Private ReadOnly Property NI347_RecentReceipts() As Global.CALNENIX.API.AccountingInfo.IARReceipts Implements Global.CALNENIX.API.CustomerInfo.ICustomer.RecentReceipts
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read; OrdersPlacedRecently has the same type and throws too.
        ''' </summary>
        Private ReadOnly Property NI348_RecentOrders() As Global.CALNENIX.API.OrderInfo.IOrderHistoryViewList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.RecentOrders
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This flag throws on get and on set, and CreateAdvertiser and DeleteAdvertiser throw too.
        ''' </summary>
        Private Property NI349_AdvertiserFlag() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.AdvertiserFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This flag throws on get and on set, and CreateAgency and DeleteAgency throw too.
        ''' </summary>
        Private Property NI350_AdvertisingAgencyFlag() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.AdvertisingAgencyFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' BpaTitleOnlyFlag throws on get and on set, whatever Boolean is assigned.
        ''' </summary>
        Private Property NI351_BpaTitleOnlyFlag() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.BpaTitleOnlyFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This read-only Date throws, and FirstDonationAmount throws too.
        ''' </summary>
        Private ReadOnly Property NI352_FirstDonationDate() As Date Implements Global.CALNENIX.API.CustomerInfo.ICustomer.FirstDonationDate
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only Decimal throws instead of returning an amount.
        ''' </summary>
        Private ReadOnly Property NI353_FirstDonationAmount() As Decimal Implements Global.CALNENIX.API.CustomerInfo.ICustomer.FirstDonationAmount
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only Decimal throws, as does LastDonationDate.
        ''' </summary>
        Private ReadOnly Property NI354_LastDonationAmount() As Decimal Implements Global.CALNENIX.API.CustomerInfo.ICustomer.LastDonationAmount
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only Date throws, so no zero-date fallback is given.
        ''' </summary>
        Private ReadOnly Property NI355_LastDonationDate() As Date Implements Global.CALNENIX.API.CustomerInfo.ICustomer.LastDonationDate
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only Decimal throws, so no balance is returned.
        ''' </summary>
        Private ReadOnly Property NI356_PledgeCurrentBalance() As Decimal Implements Global.CALNENIX.API.CustomerInfo.ICustomer.PledgeCurrentBalance
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only String throws instead of naming a gift.
        ''' </summary>
        Private ReadOnly Property NI357_LastDonationGiftName() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.LastDonationGiftName
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter has the same type as Relationships and SavedRelationships, and throws on
        ''' read.
        ''' </summary>
        Private ReadOnly Property NI358_LiveRelationships() As Global.CALNENIX.API.CustomerInfo.ICustomerRelationships Implements Global.CALNENIX.API.CustomerInfo.ICustomer.LiveRelationships
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' ProspectId throws on get and on set, and ListCode throws too.
        ''' </summary>
        Private Property NI359_ProspectId() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ProspectId
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' ListCode throws on get and on set, whatever string is assigned.
        ''' </summary>
        Private Property NI360_ListCode() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ListCode
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This getter throws on read, and the organization-level form below throws too.
        ''' </summary>
        Private ReadOnly Property NI361_PrimaryCurrentMembershipForUnit() As Global.CALNENIX.API.OrderInfo.IOrderMembershipInfoViewList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.PrimaryCurrentMembershipForUnit
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read instead of returning a membership view list.
        ''' </summary>
        Private ReadOnly Property NI362_PrimaryCurrentMembershipForOrganization() As Global.CALNENIX.API.OrderInfo.IOrderMembershipInfoViewList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.PrimaryCurrentMembershipForOrganization
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, and SpeakerAppearances throws too.
        ''' </summary>
        Private ReadOnly Property NI363_CustomerAppearanceViewList() As Global.CALNENIX.API.CustomerInfo.ICustomerAppearanceViewList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CustomerAppearanceViewList
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only String throws, and DonorGivingClassCode throws too.
        ''' </summary>
        Private ReadOnly Property NI364_DonorGivingStatusCode() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.DonorGivingStatusCode
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This settable Decimal total throws on get and on set, as do the other order history
        ''' totals in this region.
        ''' </summary>
        Private Property NI365_TotalAmountForOrderHistoryRecords() As Decimal Implements Global.CALNENIX.API.CustomerInfo.ICustomer.TotalAmountForOrderHistoryRecords
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Decimal)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This settable Decimal throws on get and on set.
        ''' </summary>
        Private Property NI366_TotalBalanceForOrderHistoryRecords() As Decimal Implements Global.CALNENIX.API.CustomerInfo.ICustomer.TotalBalanceForOrderHistoryRecords
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Decimal)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This getter throws on read, and the credit card of record methods above throw too.
        ''' </summary>
        Private ReadOnly Property NI367_CustomerCreditCardProfiles() As Global.CALNENIX.API.CustomerInfo.ICustomerCreditCardProfiles Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CustomerCreditCardProfiles
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only Boolean throws, and IsMemberFlag throws too.
        ''' </summary>
        Private ReadOnly Property NI368_IsAnAssociateMember() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.IsAnAssociateMember
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read instead of returning send logs.
        ''' </summary>
        Private ReadOnly Property NI369_DCDSendLogs() As Global.CALNENIX.API.DigitalContentDeliveryInfo.IDigitalContentDeliverySendLogs Implements Global.CALNENIX.API.CustomerInfo.ICustomer.DCDSendLogs
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This property throws on get and on set, and NotADuplicateFlag throws too.
        ''' </summary>
        Private Property NI370_OverrideDuplicateCheck() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.OverrideDuplicateCheck
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This flag throws on get and on set, like the other duplicate flags.
        ''' </summary>
        Private Property NI371_PotentialDuplicateReviewFlag() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.PotentialDuplicateReviewFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This String throws on get and on set.
        ''' </summary>
        Private Property NI372_DuplicateReason() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.DuplicateReason
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This Decimal throws on get and on set, so no probability is kept, not even zero.
        ''' </summary>
        Private Property NI373_DuplicateMatchProbability() As Decimal Implements Global.CALNENIX.API.CustomerInfo.ICustomer.DuplicateMatchProbability
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Decimal)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This getter throws on read, and AuditHistories throws too.
        ''' </summary>
        Private ReadOnly Property NI374_CustomerAuditDefaultInfo() As Global.CALNENIX.API.CustomerInfo.ICustomerAuditDefault Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CustomerAuditDefaultInfo
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, and GetPotentialOneClickDuplicateCustomer throws too.
        ''' </summary>
        Private ReadOnly Property NI375_CustomerPotentialOneClickDuplicates() As Global.CALNENIX.API.CustomerInfo.ICustomerPotentialOneclickDuplicates Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CustomerPotentialOneClickDuplicates
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only Integer throws, like the active and pro forma counts.
        ''' </summary>
        Private ReadOnly Property NI376_TotalSubGroupMemberCount() As Integer Implements Global.CALNENIX.API.CustomerInfo.ICustomer.TotalSubGroupMemberCount
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This flag throws on get and on set, and PrimaryJobTitle throws too.
        ''' </summary>
        Private Property NI377_IsPrimaryJobTitleChangedByAddress() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.IsPrimaryJobTitleChangedByAddress
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This property throws on get and on set, and OrganizationId throws too.
        ''' </summary>
        Private Property NI378_OriginalOrganizationId() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.OriginalOrganizationId
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This property throws on get and on set, and OrganizationUnitId throws too.
        ''' </summary>
        Private Property NI379_OriginalOrganizationUnitId() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.OriginalOrganizationUnitId
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This ICode form of the original source code throws both ways.
        ''' </summary>
        Private Property NI380_OriginalSourceCode() As Global.CALNENIX.API.Core.ICode Implements Global.CALNENIX.API.CustomerInfo.ICustomer.OriginalSourceCode
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.CALNENIX.API.Core.ICode)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This string form of the original source code throws on both accessors.
        ''' </summary>
        Private Property NI381_OriginalSourceCodeString() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.OriginalSourceCodeString
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This flag throws on get and on set, like the Allow flags above.
        ''' </summary>
        Private Property NI382_AllowSystemNotificationFlag() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.AllowSystemNotificationFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This getter throws on read, and AutoPopulateInterestAreaOptIns throws too.
        ''' </summary>
        Private ReadOnly Property NI383_CustomerOptIns() As Global.CALNENIX.API.CustomerInfo.ICustomerOptIns Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CustomerOptIns
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This settable IUnSubscribedOptionsList throws on both accessors, and OptionType throws
        ''' too.
        ''' </summary>
        Private Property NI384_UnsubscribedOptions() As Global.CALNENIX.API.CustomerInfo.IUnSubscribedOptionsList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.UnsubscribedOptions
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.CALNENIX.API.CustomerInfo.IUnSubscribedOptionsList)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' OptionType throws on get and on set, even when Nothing is assigned.
        ''' </summary>
        Private Property NI385_OptionType() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.OptionType
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This read-only Decimal throws, and GiftThisYearAmount throws too.
        ''' </summary>
        Private ReadOnly Property NI386_TotalGiftAmount() As Decimal Implements Global.CALNENIX.API.CustomerInfo.ICustomer.TotalGiftAmount
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only Decimal throws on every read.
        ''' </summary>
        Private ReadOnly Property NI387_GiftThisYearAmount() As Decimal Implements Global.CALNENIX.API.CustomerInfo.ICustomer.GiftThisYearAmount
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only Date throws, and LargestDonationAmount throws too.
        ''' </summary>
        Private ReadOnly Property NI388_LargestDonationDate() As Date Implements Global.CALNENIX.API.CustomerInfo.ICustomer.LargestDonationDate
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only Decimal throws and gives no amount.
        ''' </summary>
        Private ReadOnly Property NI389_LargestDonationAmount() As Decimal Implements Global.CALNENIX.API.CustomerInfo.ICustomer.LargestDonationAmount
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only String throws instead of giving a class code.
        ''' </summary>
        Private ReadOnly Property NI390_DonorGivingClassCode() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.DonorGivingClassCode
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, and CommunicationEmergencyContacts throws too.
        ''' </summary>
        Private ReadOnly Property NI391_NonPrimaryEmergencyContactsCommunicationRecords() As Global.CALNENIX.API.CustomerInfo.ICustomerCommunications Implements Global.CALNENIX.API.CustomerInfo.ICustomer.NonPrimaryEmergencyContactsCommunicationRecords
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This property throws on get and on set, like Ssn.
        ''' </summary>
        Private Property NI392_SsnEncrypted() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.SsnEncrypted
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This ICode form of the marital status throws on get and on set.
        ''' </summary>
        Private Property NI393_MaritalStatusCode() As Global.CALNENIX.API.Core.ICode Implements Global.CALNENIX.API.CustomerInfo.ICustomer.MaritalStatusCode
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.CALNENIX.API.Core.ICode)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This string form of the marital status throws on both accessors.
        ''' </summary>
        Private Property NI394_MaritalStatusCodeString() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.MaritalStatusCodeString
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' SpouseFirstName throws on get and on set.
        ''' </summary>
        Private Property NI395_SpouseFirstName() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.SpouseFirstName
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This getter throws on read, and the salutation methods above throw too.
        ''' </summary>
        Private ReadOnly Property NI396_Salutations() As Global.CALNENIX.API.CustomerInfo.ICustomerSalutations Implements Global.CALNENIX.API.CustomerInfo.ICustomer.Salutations
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, like NonPrimaryCommunicationRecords.
        ''' </summary>
        Private ReadOnly Property NI397_NonEmergencyCommunicationRecords() As Global.CALNENIX.API.CustomerInfo.ICustomerCommunications Implements Global.CALNENIX.API.CustomerInfo.ICustomer.NonEmergencyCommunicationRecords
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' AnonymousFlag throws on get and on set, and AcknowledgementName throws too.
        ''' </summary>
        Private Property NI398_AnonymousFlag() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.AnonymousFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' AcknowledgementName throws on get and on set, whatever string is assigned.
        ''' </summary>
        Private Property NI399_AcknowledgementName() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.AcknowledgementName
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This flag throws on get and on set, like the other Allow flags.
        ''' </summary>
        Private Property NI400_AllowAdvocacyFlag() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.AllowAdvocacyFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This getter throws on read, like Relationships and LiveRelationships.
        ''' </summary>
        Private ReadOnly Property NI401_SavedRelationships() As Global.CALNENIX.API.CustomerInfo.ICustomerRelationships Implements Global.CALNENIX.API.CustomerInfo.ICustomer.SavedRelationships
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read instead of returning disclosures.
        ''' </summary>
        Private ReadOnly Property NI402_CustomerDisclosures() As Global.CALNENIX.API.CustomerInfo.ICustomerDisclosures Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CustomerDisclosures
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, and AbstractReviewerSubmissions throws too.
        ''' </summary>
        Private ReadOnly Property NI403_AbstractReviewers() As Global.CALNENIX.API.AbstractInfo.IAbstractReviewers Implements Global.CALNENIX.API.CustomerInfo.ICustomer.AbstractReviewers
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read instead of returning emergency contacts.
        ''' </summary>
        Private ReadOnly Property NI404_CommunicationEmergencyContacts() As Global.CALNENIX.API.CustomerInfo.ICustomerCommunicationEmergencyContacts Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CommunicationEmergencyContacts
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, and AssignSalesTerritoryToCustomer above throws too.
        ''' </summary>
        Private ReadOnly Property NI405_CustomerSalesAssignments() As Global.CALNENIX.API.CustomerInfo.ICustomerSalesAssignments Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CustomerSalesAssignments
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This returns a single IOrderHistoryView, not a list, and its getter throws.
        ''' </summary>
        Private ReadOnly Property NI406_LastOrderPlaced() As Global.CALNENIX.API.OrderInfo.IOrderHistoryView Implements Global.CALNENIX.API.CustomerInfo.ICustomer.LastOrderPlaced
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read instead of returning staff roles.
        ''' </summary>
        Private ReadOnly Property NI407_CustomerAbstractStaffRoles() As Global.CALNENIX.API.CustomerInfo.ICustomerAbstractStaffRoles Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CustomerAbstractStaffRoles
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, and RefreshCommitteeParticipation above throws too.
        ''' </summary>
        Private ReadOnly Property NI408_CommitteeParticipation() As Global.CALNENIX.API.CommitteeInfo.ICommitteeMemberListViewList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CommitteeParticipation
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This ICode form of the currency throws on get and on set, like CurrencyCodeString.
        ''' </summary>
        Private Property NI409_CurrencyCode() As Global.CALNENIX.API.Core.ICode Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CurrencyCode
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.CALNENIX.API.Core.ICode)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This string form of the currency throws on both accessors.
        ''' </summary>
        Private Property NI410_CurrencyCodeString() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CurrencyCodeString
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This returns a single ICommitteeMemberListView, and its getter throws.
        ''' </summary>
        Private ReadOnly Property NI411_PrimaryCommitteeMembership() As Global.CALNENIX.API.CommitteeInfo.ICommitteeMemberListView Implements Global.CALNENIX.API.CustomerInfo.ICustomer.PrimaryCommitteeMembership
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, and GetAddedRegistrant throws too.
        ''' </summary>
        Private ReadOnly Property NI412_FundEventRegistrants() As Global.CALNENIX.API.FundRaisingInfo.IFundRaisingEventRegistrants Implements Global.CALNENIX.API.CustomerInfo.ICustomer.FundEventRegistrants
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This Long id throws on get and on set, and RegisteringEventDetailInfo throws too.
        ''' </summary>
        Private Property NI413_FundEventDetailID() As Long Implements Global.CALNENIX.API.CustomerInfo.ICustomer.FundEventDetailID
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Long)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This property throws on get and on set, as does WalkEmployerSubCustomerID.
        ''' </summary>
        Private Property NI414_WalkEmployerMasterCustomerID() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.WalkEmployerMasterCustomerID
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This Integer sub id throws on get and on set.
        ''' </summary>
        Private Property NI415_WalkEmployerSubCustomerID() As Integer Implements Global.CALNENIX.API.CustomerInfo.ICustomer.WalkEmployerSubCustomerID
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Integer)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This Long id throws on get and on set, and the registration totals throw too.
        ''' </summary>
        Private Property NI416_RegisteringToEventId() As Long Implements Global.CALNENIX.API.CustomerInfo.ICustomer.RegisteringToEventId
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Long)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This read-only ICodeList throws, and MapCategory throws on both accessors.
        ''' </summary>
        Private ReadOnly Property NI417_MapCategoryCodeList() As Global.CALNENIX.API.Core.ICodeList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.MapCategoryCodeList
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' MapType throws on get and on set, and MapTypeCodeList throws on read.
        ''' </summary>
        Private Property NI418_MapType() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.MapType
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' MapCategory throws on get and on set.
        ''' </summary>
        Private Property NI419_MapCategory() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.MapCategory
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This read-only ICodeList throws on every read.
        ''' </summary>
        Private ReadOnly Property NI420_MapTypeCodeList() As Global.CALNENIX.API.Core.ICodeList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.MapTypeCodeList
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only property's getter throws, so no registrant is returned.
        ''' </summary>
        Private ReadOnly Property NI421_GetAddedRegistrant() As Global.CALNENIX.API.FundRaisingInfo.IFundRaisingEventRegistrant Implements Global.CALNENIX.API.CustomerInfo.ICustomer.GetAddedRegistrant
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read instead of returning an IFundRaisingEventDetail.
        ''' </summary>
        Private ReadOnly Property NI422_RegisteringEventDetailInfo() As Global.CALNENIX.API.FundRaisingInfo.IFundRaisingEventDetail Implements Global.CALNENIX.API.CustomerInfo.ICustomer.RegisteringEventDetailInfo
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' WebUserID throws on get and on set, and CreateWebUserID above throws too.
        ''' </summary>
        Private Property NI423_WebUserID() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.WebUserID
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' WebPassword throws on get and on set, as does WebConfirmPassword.
        ''' </summary>
        Private Property NI424_WebPassword() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.WebPassword
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This property throws on get and on set, so no comparison with WebPassword can happen
        ''' here.
        ''' </summary>
        Private Property NI425_WebConfirmPassword() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.WebConfirmPassword
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This property throws on get and on set, and PrimarySearchGroupOverrideFlag and
        ''' PrimarySearchGroupName throw too.
        ''' </summary>
        Private Property NI426_PrimarySearchGroup() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.PrimarySearchGroup
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This flag throws on get and on set, whatever Boolean is assigned.
        ''' </summary>
        Private Property NI427_PrimarySearchGroupOverrideFlag() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.PrimarySearchGroupOverrideFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This read-only Boolean throws, and the COMSubgroup form below throws too.
        ''' </summary>
        Private ReadOnly Property NI428_IsSegmentationExistsForPrimaryCommittee() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.IsSegmentationExistsForPrimaryCommittee
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only Boolean throws, and IsSegmentationExistsForCommittee above throws too.
        ''' </summary>
        Private ReadOnly Property NI429_IsSegmentationExistsForCOMSubgroupCommittee() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.IsSegmentationExistsForCOMSubgroupCommittee
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' FamilyFlag throws on get and on set, and the family relationship methods above throw
        ''' too.
        ''' </summary>
        Private Property NI430_FamilyFlag() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.FamilyFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This read-only String throws, and ChapterLabelName and RegionLabelName throw too.
        ''' </summary>
        Private ReadOnly Property NI431_BranchLabelName() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.BranchLabelName
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only String throws, and CusChapterHistory throws too.
        ''' </summary>
        Private ReadOnly Property NI432_ChapterLabelName() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ChapterLabelName
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only String throws on every read.
        ''' </summary>
        Private ReadOnly Property NI433_RegionLabelName() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.RegionLabelName
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only String throws, like PrimarySearchGroup.
        ''' </summary>
        Private ReadOnly Property NI434_PrimarySearchGroupName() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.PrimarySearchGroupName
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only String throws, so no id text is built.
        ''' </summary>
        Private ReadOnly Property NI435_MastCustSubCustID() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.MastCustSubCustID
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, and the postal code range methods above throw too.
        ''' </summary>
        Private ReadOnly Property NI436_PrimarySearchPostalMap() As Global.CALNENIX.API.CustomerInfo.ICustomerPostalMaps Implements Global.CALNENIX.API.CustomerInfo.ICustomer.PrimarySearchPostalMap
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read instead of returning chapter histories.
        ''' </summary>
        Private ReadOnly Property NI437_CusChapterHistory() As Global.CALNENIX.API.CustomerInfo.ICustomerChapterHistories Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CusChapterHistory
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only property's getter throws, like CommitteeMembershipsCurrent.
        ''' </summary>
        Private ReadOnly Property NI438_GetCurrentActiveCommitteeMemberships() As Global.CALNENIX.API.CommitteeInfo.ICommitteeMemberListViewList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.GetCurrentActiveCommitteeMemberships
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This returns a single IARReceipt, and its getter throws.
        ''' </summary>
        Private ReadOnly Property NI439_LastReceipt() As Global.CALNENIX.API.AccountingInfo.IARReceipt Implements Global.CALNENIX.API.CustomerInfo.ICustomer.LastReceipt
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only Decimal throws, and ReFetchActiveOrderBalance above throws too.
        ''' </summary>
        Private ReadOnly Property NI440_ActiveOrderBalance() As Decimal Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ActiveOrderBalance
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read instead of returning orders per address.
        ''' </summary>
        Private ReadOnly Property NI441_OrdersPerAddressID() As Global.CALNENIX.API.CustomerInfo.IOrdersPerAddressID Implements Global.CALNENIX.API.CustomerInfo.ICustomer.OrdersPerAddressID
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only String throws, and the primary contact id properties throw too.
        ''' </summary>
        Private ReadOnly Property NI442_DisplayPrimaryContactId() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.DisplayPrimaryContactId
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only String throws, so no label text is built.
        ''' </summary>
        Private ReadOnly Property NI443_SubGroupAddressLabel() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.SubGroupAddressLabel
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This property throws on get and on set, like NameCredentials.
        ''' </summary>
        Private Property NI444_NameCredentialsDesc() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.NameCredentialsDesc
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This getter throws on read instead of returning award history.
        ''' </summary>
        Private ReadOnly Property NI445_AwardHistory() As Global.CALNENIX.API.AwardInfo.IAwardCustomerHistoryViewList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.AwardHistory
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This String throws on get and on set, and the merge methods above throw too.
        ''' </summary>
        Private Property NI446_DuplicateCustomerIdTobeUsed() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.DuplicateCustomerIdTobeUsed
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This getter throws on read instead of returning ICustomerComments.
        ''' </summary>
        Private ReadOnly Property NI447_Comments() As Global.CALNENIX.API.CustomerInfo.ICustomerComments Implements Global.CALNENIX.API.CustomerInfo.ICustomer.Comments
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only ICustomerCommunication getter throws, and the two getters after it have
        ''' the same type and throw too.
        ''' </summary>
        Private ReadOnly Property NI448_FaceBookRecord() As Global.CALNENIX.API.CustomerInfo.ICustomerCommunication Implements Global.CALNENIX.API.CustomerInfo.ICustomer.FaceBookRecord
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter has the same type and behaviour as the getter above.
        ''' </summary>
        Private ReadOnly Property NI449_TwitterRecord() As Global.CALNENIX.API.CustomerInfo.ICustomerCommunication Implements Global.CALNENIX.API.CustomerInfo.ICustomer.TwitterRecord
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter has the same type as the two above and throws on read.
        ''' </summary>
        Private ReadOnly Property NI450_LinkedInRecord() As Global.CALNENIX.API.CustomerInfo.ICustomerCommunication Implements Global.CALNENIX.API.CustomerInfo.ICustomer.LinkedInRecord
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read instead of returning deleted communication histories.
        ''' </summary>
        Private ReadOnly Property NI451_DeletedCommHistories() As Global.CALNENIX.API.CustomerInfo.ICustomerCommunicationHistories Implements Global.CALNENIX.API.CustomerInfo.ICustomer.DeletedCommHistories
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, like the default billing and shipping address getters.
        ''' </summary>
        Private ReadOnly Property NI452_PrimaryAddress() As Global.CALNENIX.API.CustomerInfo.ICustomerAddressDetail Implements Global.CALNENIX.API.CustomerInfo.ICustomer.PrimaryAddress
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This returns a single ICustomerCommunication, and its getter throws; PrimaryPhone throws
        ''' too.
        ''' </summary>
        Private ReadOnly Property NI453_PrimaryPhoneRecord() As Global.CALNENIX.API.CustomerInfo.ICustomerCommunication Implements Global.CALNENIX.API.CustomerInfo.ICustomer.PrimaryPhoneRecord
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, and PrimaryFax throws too.
        ''' </summary>
        Private ReadOnly Property NI454_PrimaryFaxRecord() As Global.CALNENIX.API.CustomerInfo.ICustomerCommunication Implements Global.CALNENIX.API.CustomerInfo.ICustomer.PrimaryFaxRecord
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, and PrimaryEmailAddress throws too.
        ''' </summary>
        Private ReadOnly Property NI455_PrimaryEmailRecord() As Global.CALNENIX.API.CustomerInfo.ICustomerCommunication Implements Global.CALNENIX.API.CustomerInfo.ICustomer.PrimaryEmailRecord
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, and PrimaryUrl throws too.
        ''' </summary>
        Private ReadOnly Property NI456_PrimaryWebRecord() As Global.CALNENIX.API.CustomerInfo.ICustomerCommunication Implements Global.CALNENIX.API.CustomerInfo.ICustomer.PrimaryWebRecord
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, and ConstantCommTypeMobile throws too.
        ''' </summary>
        Private ReadOnly Property NI457_MobilePhoneRecord() As Global.CALNENIX.API.CustomerInfo.ICustomerCommunication Implements Global.CALNENIX.API.CustomerInfo.ICustomer.MobilePhoneRecord
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only Boolean throws on every read.
        ''' </summary>
        Private ReadOnly Property NI458_ConstantPrimaryFlag() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ConstantPrimaryFlag
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read instead of returning an address detail.
        ''' </summary>
        Private ReadOnly Property NI459_FundRaisingDonorPreferredAddress() As Global.CALNENIX.API.CustomerInfo.ICustomerAddressDetail Implements Global.CALNENIX.API.CustomerInfo.ICustomer.FundRaisingDonorPreferredAddress
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This settable Decimal throws on get and on set, and
        ''' TotalPledgeAmountForOrderHistoryRecords throws too.
        ''' </summary>
        Private Property NI460_TotalNonPledgeAmountForOrderHistoryRecords() As Decimal Implements Global.CALNENIX.API.CustomerInfo.ICustomer.TotalNonPledgeAmountForOrderHistoryRecords
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Decimal)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This settable Decimal throws on both accessors.
        ''' </summary>
        Private Property NI461_TotalPledgeAmountForOrderHistoryRecords() As Decimal Implements Global.CALNENIX.API.CustomerInfo.ICustomer.TotalPledgeAmountForOrderHistoryRecords
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Decimal)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This settable Decimal throws both ways, like TotalBalanceForOrderHistoryRecords.
        ''' </summary>
        Private Property NI462_TotalBalancePlusTotalDeferredForOrderHistoryRecords() As Decimal Implements Global.CALNENIX.API.CustomerInfo.ICustomer.TotalBalancePlusTotalDeferredForOrderHistoryRecords
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Decimal)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This settable Decimal throws on get and on set.
        ''' </summary>
        Private Property NI463_TotalDeferredPledgeAmountForOrderHistoryRecords() As Decimal Implements Global.CALNENIX.API.CustomerInfo.ICustomer.TotalDeferredPledgeAmountForOrderHistoryRecords
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Decimal)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This read-only Boolean throws, and Nickname and FirstName throw too, so no comparison
        ''' happens.
        ''' </summary>
        Private ReadOnly Property NI464_IsNickNameSameAsFirstName() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.IsNickNameSameAsFirstName
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, and AddConstituentRole and DeleteConstituentRole above throw
        ''' too.
        ''' </summary>
        Private ReadOnly Property NI465_ConstituentRoles() As Global.CALNENIX.API.CustomerInfo.ICustomerConstituentRoles Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ConstituentRoles
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only String throws, and ConstituentOtherRoles throws too.
        ''' </summary>
        Private ReadOnly Property NI466_ConstituentPrimaryRole() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ConstituentPrimaryRole
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only String throws on every read.
        ''' </summary>
        Private ReadOnly Property NI467_ConstituentOtherRoles() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ConstituentOtherRoles
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only ICodeList throws instead of returning role codes.
        ''' </summary>
        Private ReadOnly Property NI468_ConstituentRoleCodeList() As Global.CALNENIX.API.Core.ICodeList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ConstituentRoleCodeList
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This property throws on get and on set, and the sub id, info and caption members below
        ''' throw too.
        ''' </summary>
        Private Property NI469_PrimaryFamilyContactMasterCustomerId() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.PrimaryFamilyContactMasterCustomerId
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This Integer throws on get and on set.
        ''' </summary>
        Private Property NI470_PrimaryFamilyContactSubCustomerId() As Integer Implements Global.CALNENIX.API.CustomerInfo.ICustomer.PrimaryFamilyContactSubCustomerId
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Integer)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Typed as ICustomer, this getter throws on read.
        ''' </summary>
        Private ReadOnly Property NI471_PrimaryFamilyContactInfo() As Global.CALNENIX.API.CustomerInfo.ICustomer Implements Global.CALNENIX.API.CustomerInfo.ICustomer.PrimaryFamilyContactInfo
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only Boolean throws instead of comparing any expiration date.
        ''' </summary>
        Private ReadOnly Property NI472_IsLastMembershipNotExpired() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.IsLastMembershipNotExpired
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This DataView getter throws, and AssignedFamilyMembers throws too.
        ''' </summary>
        Private ReadOnly Property NI473_UnAssignedFamilyMembers() As Global.System.Data.DataView Implements Global.CALNENIX.API.CustomerInfo.ICustomer.UnAssignedFamilyMembers
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This DataView getter throws on every read.
        ''' </summary>
        Private ReadOnly Property NI474_AssignedFamilyMembers() As Global.System.Data.DataView Implements Global.CALNENIX.API.CustomerInfo.ICustomer.AssignedFamilyMembers
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This ICodeList getter throws on read.
        ''' </summary>
        Private ReadOnly Property NI475_AllFamilyMembersList() As Global.CALNENIX.API.Core.ICodeList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.AllFamilyMembersList
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This String throws on get and on set, and PrimaryFamilyContactCaption throws too.
        ''' </summary>
        Private Property NI476_PrimaryFamilyContact() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.PrimaryFamilyContact
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This read-only caption String throws on every read.
        ''' </summary>
        Private ReadOnly Property NI477_PrimaryFamilyContactCaption() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.PrimaryFamilyContactCaption
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, like Employees.
        ''' </summary>
        Private ReadOnly Property NI478_EmployeesforMatchingGiftPlan() As Global.CALNENIX.API.CustomerInfo.ICustomers Implements Global.CALNENIX.API.CustomerInfo.ICustomer.EmployeesforMatchingGiftPlan
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' Typed as ICustomer, this getter throws on read, like PrimaryEmployer.
        ''' </summary>
        Private ReadOnly Property NI479_MatchingGiftPlanPrimaryEmployer() As Global.CALNENIX.API.CustomerInfo.ICustomer Implements Global.CALNENIX.API.CustomerInfo.ICustomer.MatchingGiftPlanPrimaryEmployer
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only String throws, and Alert throws too.
        ''' </summary>
        Private ReadOnly Property NI480_CustomerAlertMessage() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CustomerAlertMessage
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read instead of returning an ICustomerAlert.
        ''' </summary>
        Private ReadOnly Property NI481_Alert() As Global.CALNENIX.API.CustomerInfo.ICustomerAlert Implements Global.CALNENIX.API.CustomerInfo.ICustomer.Alert
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, and AbstractReviewerSubmissions throws too.
        ''' </summary>
        Private ReadOnly Property NI482_AbstractSubmissions() As Global.CALNENIX.API.AbstractInfo.IAbstractAuthorSubmissionsViewList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.AbstractSubmissions
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read instead of returning a view list.
        ''' </summary>
        Private ReadOnly Property NI483_AbstractReviewerSubmissions() As Global.CALNENIX.API.AbstractInfo.IAbstractReviewerSubmissionsViewList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.AbstractReviewerSubmissions
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This settable ICodeList throws on get and on set, like DefaultLanguageCode.
        ''' </summary>
        Private Property NI484_PreferredLanguageCodeList() As Global.CALNENIX.API.Core.ICodeList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.PreferredLanguageCodeList
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.CALNENIX.API.Core.ICodeList)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This getter throws on read, and CustomerScore and CustomerScoreRollup throw too.
        ''' </summary>
        Private ReadOnly Property NI485_CustomerBalance() As Global.CALNENIX.API.CustomerInfo.ICustomerBalanceInfo Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CustomerBalance
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read instead of returning score info.
        ''' </summary>
        Private ReadOnly Property NI486_CustomerScore() As Global.CALNENIX.API.CustomerInfo.ICustomerScoreInfo Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CustomerScore
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only String throws, and CreateSSOWebUserRecord above throws too.
        ''' </summary>
        Private ReadOnly Property NI487_SSOWebUserID() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.SSOWebUserID
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only String throws, and AffiliateManagementCaption throws too.
        ''' </summary>
        Private ReadOnly Property NI488_AffiliateManagementValue() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.AffiliateManagementValue
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only String throws on every read.
        ''' </summary>
        Private ReadOnly Property NI489_AffiliateManagementCaption() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.AffiliateManagementCaption
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This flag throws on get and on set, like GuestCheckoutFlag further down.
        ''' </summary>
        Private Property NI490_WebCustomerRegistrationFlag() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.WebCustomerRegistrationFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This getter throws on read instead of returning an IWebUserBillme.
        ''' </summary>
        Private ReadOnly Property NI491_WebBillMeUser() As Global.CALNENIX.API.WebInfo.IWebUserBillme Implements Global.CALNENIX.API.CustomerInfo.ICustomer.WebBillMeUser
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This flag throws on get and on set, and GetSSOLoginManager above throws too.
        ''' </summary>
        Private Property NI492_CreateSSOLoginFlag() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CreateSSOLoginFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This String throws on get and on set, and SSOCustomerTokenNeeded throws too.
        ''' </summary>
        Private Property NI493_SSOCustomerToken() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.SSOCustomerToken
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This read-only Boolean throws, like CanPurchaseMemberProducts.
        ''' </summary>
        Private ReadOnly Property NI494_CustomerQualifiesForMemberBenefit() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CustomerQualifiesForMemberBenefit
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read instead of returning an ICustomerHeaderHelper.
        ''' </summary>
        Private ReadOnly Property NI495_CustomerHeaderHelper() As Global.CALNENIX.API.Core.ICustomerHeaderHelper Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CustomerHeaderHelper
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, and the three read-only communication list filter methods
        ''' above throw too.
        ''' </summary>
        Private ReadOnly Property NI496_ReadonlyPhoneList() As Global.CALNENIX.API.CustomerInfo.ICustomerCommunications Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ReadonlyPhoneList
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, like ReadonlyPhoneList.
        ''' </summary>
        Private ReadOnly Property NI497_ReadonlyEmailList() As Global.CALNENIX.API.CustomerInfo.ICustomerCommunications Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ReadonlyEmailList
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, like ReadonlyPhoneList and ReadonlyEmailList.
        ''' </summary>
        Private ReadOnly Property NI498_ReadonlySocialMediaList() As Global.CALNENIX.API.CustomerInfo.ICustomerCommunications Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ReadonlySocialMediaList
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, and ReadonlyDomainList further down throws too.
        ''' </summary>
        Private ReadOnly Property NI499_ReadonlyFaxList() As Global.CALNENIX.API.CustomerInfo.ICustomerCommunications Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ReadonlyFaxList
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter is typed ICustomerAddressDetails like AddressDetails, and throws on read.
        ''' </summary>
        Private ReadOnly Property NI500_ReadonlyAddressDetailList() As Global.CALNENIX.API.CustomerInfo.ICustomerAddressDetails Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ReadonlyAddressDetailList
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only String throws, like PreferredCommMethodCode.
        ''' </summary>
        Private ReadOnly Property NI501_PreferredCommMethodCodeGroup() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.PreferredCommMethodCodeGroup
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' Typed as ICustomer, this getter throws on read, like ParentCustomer.
        ''' </summary>
        Private ReadOnly Property NI502_ParentCompany() As Global.CALNENIX.API.CustomerInfo.ICustomer Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ParentCompany
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, like MembershipsCurrent.
        ''' </summary>
        Private ReadOnly Property NI503_AllMembershipsCurrent() As Global.CALNENIX.API.OrderInfo.IOrderMembershipInfoViewList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.AllMembershipsCurrent
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, like MembershipsRecentlyExpired.
        ''' </summary>
        Private ReadOnly Property NI504_AllMembershipsRecentlyExpired() As Global.CALNENIX.API.OrderInfo.IOrderMembershipInfoViewList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.AllMembershipsRecentlyExpired
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, like MembershipsWithRenewalRequests.
        ''' </summary>
        Private ReadOnly Property NI505_AllMembershipsWithRenewalRequests() As Global.CALNENIX.API.OrderInfo.IOrderMembershipInfoViewList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.AllMembershipsWithRenewalRequests
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, and SetCutomerActivitiesForDiffrentRoles above throws too,
        ''' so nothing is set or read.
        ''' </summary>
        Private ReadOnly Property NI506_CutomerActivitiesForDiffrentRoles() As Global.CALNENIX.API.CustomerInfo.ICustomerActivities Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CutomerActivitiesForDiffrentRoles
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only ICodeList throws on read.
        ''' </summary>
        Private ReadOnly Property NI507_SubsystemList() As Global.CALNENIX.API.Core.ICodeList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.SubsystemList
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, like Certifications.
        ''' </summary>
        Private ReadOnly Property NI508_AllCertifications() As Global.CALNENIX.API.CertificationInfo.ICertificationCustomerCertifications Implements Global.CALNENIX.API.CustomerInfo.ICustomer.AllCertifications
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only String throws, and HouseholdName and HouseholdInfo throw too.
        ''' </summary>
        Private ReadOnly Property NI509_HouseholdID() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.HouseholdID
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This read-only String throws on read.
        ''' </summary>
        Private ReadOnly Property NI510_HouseholdName() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.HouseholdName
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read instead of returning an ICustomerHousehold.
        ''' </summary>
        Private ReadOnly Property NI511_HouseholdInfo() As Global.CALNENIX.API.CustomerInfo.ICustomerHousehold Implements Global.CALNENIX.API.CustomerInfo.ICustomer.HouseholdInfo
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This flag throws on get and on set, like IncludeInDirectoryFlag.
        ''' </summary>
        Private Property NI512_IncludeInWebMobileDirectoryFlag() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.IncludeInWebMobileDirectoryFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This getter throws on read instead of returning an ICustomerBiography.
        ''' </summary>
        Private ReadOnly Property NI513_Biography() As Global.CALNENIX.API.CustomerInfo.ICustomerBiography Implements Global.CALNENIX.API.CustomerInfo.ICustomer.Biography
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This String throws on get and on set.
        ''' </summary>
        Private Property NI514_AdditionalRequestCommand() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.AdditionalRequestCommand
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' GuestCheckoutFlag throws on get and on set, whatever Boolean is assigned.
        ''' </summary>
        Private Property NI515_GuestCheckoutFlag() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.GuestCheckoutFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This getter throws on read, like the other Readonly communication lists.
        ''' </summary>
        Private ReadOnly Property NI516_ReadonlyDomainList() As Global.CALNENIX.API.CustomerInfo.ICustomerCommunications Implements Global.CALNENIX.API.CustomerInfo.ICustomer.ReadonlyDomainList
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This flag throws on get and on set, like SSOCustomerToken.
        ''' </summary>
        Private Property NI517_SSOCustomerTokenNeeded() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.SSOCustomerTokenNeeded
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This getter throws on read instead of returning social scores.
        ''' </summary>
        Private ReadOnly Property NI518_SocialScoreList() As Global.CALNENIX.API.CustomerInfo.ICustomerSocialScores Implements Global.CALNENIX.API.CustomerInfo.ICustomer.SocialScoreList
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, and CustomerScore throws too.
        ''' </summary>
        Private ReadOnly Property NI519_CRM360ScoreMultiplier() As Global.CALNENIX.API.CustomerInfo.ICustomerCRM360ScoreMultiplier Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CRM360ScoreMultiplier
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, and TaxExemptId throws on both accessors.
        ''' </summary>
        Private ReadOnly Property NI520_TaxExemptInfoList() As Global.CALNENIX.API.CustomerInfo.ICustomerTaxExemptInfoList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.TaxExemptInfoList
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, and OrderDetailEftPaymentRejectedList throws too.
        ''' </summary>
        Private ReadOnly Property NI521_CustomerEFTInfo() As Global.CALNENIX.API.CustomerInfo.ICustomerEftInfoList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CustomerEFTInfo
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read instead of returning a view list.
        ''' </summary>
        Private ReadOnly Property NI522_OrderDetailEftPaymentRejectedList() As Global.CALNENIX.API.OrderInfo.IOrderDetailEftRejectedPaymentViewList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.OrderDetailEftPaymentRejectedList
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, like the other ICustomerActivities getters.
        ''' </summary>
        Private ReadOnly Property NI523_AllEmpActivities() As Global.CALNENIX.API.CustomerInfo.ICustomerActivities Implements Global.CALNENIX.API.CustomerInfo.ICustomer.AllEmpActivities
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, and SavedCreditCardRemoved throws on both accessors.
        ''' </summary>
        Private ReadOnly Property NI524_SavedCreditCards() As Global.CALNENIX.API.CustomerInfo.ICustomerOrderCreditCardDetailViewList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.SavedCreditCards
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This flag throws on get and on set, whatever Boolean is assigned.
        ''' </summary>
        Private Property NI525_SavedCreditCardRemoved() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.SavedCreditCardRemoved
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This flag throws on get and on set, like the other SSO members.
        ''' </summary>
        Private Property NI526_SSONewCustomerChoosePassword() As Boolean Implements Global.CALNENIX.API.CustomerInfo.ICustomer.SSONewCustomerChoosePassword
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This getter throws on read instead of returning card info.
        ''' </summary>
        Private ReadOnly Property NI527_OrderDetailCCInfoList() As Global.CALNENIX.API.OrderInfo.IOrderDetailCCInfoList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.OrderDetailCCInfoList
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, like CustomerScore.
        ''' </summary>
        Private ReadOnly Property NI528_CustomerScoreRollup() As Global.CALNENIX.API.CustomerInfo.ICustomerScoreRollupInfo Implements Global.CALNENIX.API.CustomerInfo.ICustomer.CustomerScoreRollup
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Private Property NI529_SalesforceExternalId() As String Implements Global.CALNENIX.API.CustomerInfo.ICustomer.SalesforceExternalId
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This Long id throws on get and on set.
        ''' </summary>
        Private Property NI530_SelectedActivityId() As Long Implements Global.CALNENIX.API.CustomerInfo.ICustomer.SelectedActivityId
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Long)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' This getter throws on read, and CustomerOptIns throws too.
        ''' </summary>
        Private ReadOnly Property NI531_GDPRConsentOptInOptOut() As Global.CALNENIX.API.ApplicationInfo.IApplicationGdprMasterConsentOptInOptOuts Implements Global.CALNENIX.API.CustomerInfo.ICustomer.GDPRConsentOptInOptOut
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, and AllCoupons, of the same type, throws too.
        ''' </summary>
        Private ReadOnly Property NI532_AvailableCoupons() As Global.CALNENIX.API.CustomerInfo.ICustomerCouponWithAmountViewList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.AvailableCoupons
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This getter throws on read, like Coupons and UtilizedCoupons.
        ''' </summary>
        Private ReadOnly Property NI533_AllCoupons() As Global.CALNENIX.API.CustomerInfo.ICustomerCouponWithAmountViewList Implements Global.CALNENIX.API.CustomerInfo.ICustomer.AllCoupons
            Get
                Throw New NotImplementedException()
            End Get
        End Property

#End Region

    End Class

End Namespace
