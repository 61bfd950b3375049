' Declares GDPR-related records and their typed lists. They cover master retention references with
' a customer's contact and address fields, data tables with their columns, and per-customer
' histories of updates, exports and inquiries. They also cover consent opt-in/opt-out records with
' their own change history. Every list has a shadowing default indexer, CreateNew, AddNew, Add and
' Remove, and all but the columns list declare a Fill by record id. Ids are Strings except in the
' two consent interfaces. ConcurrencyId is a String everywhere except on the master consent
' record.
Imports CALNENIX.API.Core

Namespace ApplicationInfo
#Region " IApplicationGdprMasterRetentionReferences "
    Public Interface IApplicationGdprMasterRetentionReferences
        Inherits IBusinessObjectCollection
        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As IApplicationGdprMasterRetentionReference
        Overloads Function CreateNew() As IApplicationGdprMasterRetentionReference
        Shadows Function AddNew() As IApplicationGdprMasterRetentionReference

        Function Add(ByVal Item As IApplicationGdprMasterRetentionReference) As Integer
        Overloads Sub Remove(ByVal Item As IApplicationGdprMasterRetentionReference)
        Overloads Sub Fill(ByVal ApplicationGdprMasterRetentionReferenceId As String)
    End Interface

    Public Interface IApplicationGdprMasterRetentionReference
        Inherits IBusinessObject
        ''' <summary>
        ''' SubCustomerId is a String on this record, while the consent record uses an Integer under
        ''' the same name, so values passed between them need conversion.
        ''' </summary>
        Property ApplicationGdprMasterRetentionReferenceId() As String
        Property MasterCustomerId() As String
        Property SubCustomerId() As String
        Property EmailAddress() As String
        ''' <summary>
        ''' The address lines, city, state, postal code, first name and last name are plain settable
        ''' Strings with no ICode lookups.
        ''' </summary>
        Property Address1() As String
        Property Address2() As String
        Property Address3() As String
        Property Address4() As String
        Property City() As String
        Property State() As String
        Property PostalCode() As String
        Property FirstName() As String
        Property LastName() As String
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As DateTime
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As DateTime
        ''' <summary>
        ''' ConcurrencyId is typed String here rather than Long as on the other ApplicationInfo
        ''' records, so comparisons stay string-based.
        ''' </summary>
        ReadOnly Property ConcurrencyId() As String
    End Interface
#End Region

#Region " IApplicationGdprDataTable "
    Public Interface IApplicationGdprDataTables
        Inherits IBusinessObjectCollection
        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As IApplicationGdprDataTable
        Overloads Function CreateNew() As IApplicationGdprDataTable
        Shadows Function AddNew() As IApplicationGdprDataTable
        Function Add(ByVal Item As IApplicationGdprDataTable) As Integer
        Overloads Sub Remove(ByVal Item As IApplicationGdprDataTable)
        Overloads Sub Fill(ByVal ApplicationGdprDataTableId As String)
    End Interface

    Public Interface IApplicationGdprDataTable
        Inherits IBusinessObject
        ''' <summary>
        ''' ApplicationGdprDataTableId is the value the list's Fill takes.
        ''' </summary>
        Property ApplicationGdprDataTableId() As String
        Property TableName() As String
        ''' <summary>
        ''' ActionCode and IncludeInReportFlag are both Strings. The flag is not a Boolean here, so
        ''' callers must agree with the implementation on its text values.
        ''' </summary>
        Property ActionCode() As String
        Property IncludeInReportFlag() As String
        Property McidColumnName() As String
        Property ScidColumnName() As String
        ReadOnly Property AddedOn() As DateTime
        ReadOnly Property AddedBy() As String
        ReadOnly Property ChangedOn() As DateTime
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ConcurrencyId() As String
        ''' <summary>
        ''' Columnes is read-only and returns this table's column collection, so columns are added
        ''' through that collection.
        ''' </summary>
        ReadOnly Property Columnes() As IApplicationGdprDataColumnes
    End Interface
#End Region

#Region " IApplicationGdprDataColumnes "
    Public Interface IApplicationGdprDataColumnes
        Inherits IBusinessObjectCollection
        ''' <summary>
        ''' The element type here is IApplicationGdprDataColumns. The collection declares only the
        ''' indexer, CreateNew, AddNew, Add and Remove.
        ''' </summary>
        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As IApplicationGdprDataColumns
        Overloads Function CreateNew() As IApplicationGdprDataColumns
        Shadows Function AddNew() As IApplicationGdprDataColumns

        Function Add(ByVal Item As IApplicationGdprDataColumns) As Integer
        Overloads Sub Remove(ByVal Item As IApplicationGdprDataColumns)
    End Interface
#End Region

#Region " IApplicationGdprDataUpdateHistory "
    Public Interface IApplicationGdprDataUpdateHistories
        Inherits IBusinessObjectCollection
        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As IApplicationGdprDataUpdateHistory
        Overloads Function CreateNew() As IApplicationGdprDataUpdateHistory
        Shadows Function AddNew() As IApplicationGdprDataUpdateHistory
        Function Add(ByVal Item As IApplicationGdprDataUpdateHistory) As Integer
        Overloads Sub Remove(ByVal Item As IApplicationGdprDataUpdateHistory)
        Overloads Sub Fill(ByVal ApplicationGdprDataUpdateHistoryId As String)
    End Interface

    Public Interface IApplicationGdprDataUpdateHistory
        Inherits IBusinessObject
        ''' <summary>
        ''' An update history row keeps the record id, the customer pair, request and fulfilment
        ''' dates, and PreviousData and UpdatedData as Strings.
        ''' </summary>
        Property ApplicationGdprDataUpdateHistoryId() As String
        Property MasterCustomerId() As String
        Property SubCustomerId() As String
        ''' <summary>
        ''' DateRequested and DateFulfilled are non-nullable DateTime values, so a request not yet
        ''' fulfilled still carries some DateTime in DateFulfilled.
        ''' </summary>
        Property DateRequested() As DateTime
        Property DateFulfilled() As DateTime
        Property PreviousData() As String
        Property UpdatedData() As String
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As DateTime
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As DateTime
        ReadOnly Property ConcurrencyId() As String
    End Interface
#End Region

#Region " IApplicationGdprDataExportHistory "
    Public Interface IApplicationGdprDataExportHistories
        Inherits IBusinessObjectCollection
        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As IApplicationGdprDataExportHistory
        Overloads Function CreateNew() As IApplicationGdprDataExportHistory
        Shadows Function AddNew() As IApplicationGdprDataExportHistory
        Function Add(ByVal Item As IApplicationGdprDataExportHistory) As Integer
        Overloads Sub Remove(ByVal Item As IApplicationGdprDataExportHistory)
        Overloads Sub Fill(ByVal ApplicationGdprDataExportHistoryId As String)
    End Interface

    Public Interface IApplicationGdprDataExportHistory
        Inherits IBusinessObject
        ''' <summary>
        ''' Export history has the same key, customer and date fields as update history but no data
        ''' columns.
        ''' </summary>
        Property ApplicationGdprDataExportHistoryId() As String
        Property MasterCustomerId() As String
        Property SubCustomerId() As String
        Property DateRequested() As DateTime
        Property DateFulfilled() As DateTime
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As DateTime
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As DateTime
        ReadOnly Property ConcurrencyId() As String
    End Interface
#End Region

#Region " IApplicationGdprDataInquiryHistory "
    Public Interface IApplicationGdprDataInquiryHistories
        Inherits IBusinessObjectCollection
        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As IApplicationGdprDataInquiryHistory
        Overloads Function CreateNew() As IApplicationGdprDataInquiryHistory
        Shadows Function AddNew() As IApplicationGdprDataInquiryHistory
        Function Add(ByVal Item As IApplicationGdprDataInquiryHistory) As Integer
        Overloads Sub Remove(ByVal Item As IApplicationGdprDataInquiryHistory)
        Overloads Sub Fill(ByVal ApplicationGdprDataInquiryHistoryId As String)
    End Interface

    Public Interface IApplicationGdprDataInquiryHistory
        Inherits IBusinessObject
        ''' <summary>
        ''' Inquiry history matches export history field for field.
        ''' </summary>
        Property ApplicationGdprDataInquiryHistoryId() As String
        Property MasterCustomerId() As String
        Property SubCustomerId() As String
        Property DateRequested() As DateTime
        Property DateFulfilled() As DateTime
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As DateTime
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As DateTime
        ReadOnly Property ConcurrencyId() As String
    End Interface
#End Region

#Region " IApplicationGdprMasterConsentOptInOptOut "
    Public Interface IApplicationGdprMasterConsentOptInOptOuts
        Inherits IBusinessObjectCollection
        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As IApplicationGdprMasterConsentOptInOptOut
        Overloads Function CreateNew() As IApplicationGdprMasterConsentOptInOptOut
        Shadows Function AddNew() As IApplicationGdprMasterConsentOptInOptOut
        Function Add(ByVal Item As IApplicationGdprMasterConsentOptInOptOut) As Integer
        Overloads Sub Remove(ByVal Item As IApplicationGdprMasterConsentOptInOptOut)
        ''' <summary>
        ''' This list's Fill takes an Integer id, unlike the String-keyed GDPR lists above.
        ''' </summary>
        Overloads Sub Fill(ByVal ApplicationGdprMasterConsentOptInOptOutId As Integer)
    End Interface

    Public Interface IApplicationGdprMasterConsentOptInOptOut
        Inherits IBusinessObject
        ''' <summary>
        ''' Ties a customer and data category to an OptInOptOutFlag Boolean. OptInDate and
        ''' OptOutDate are separate DateTime fields that can each be set on their own.
        ''' </summary>
        Property ApplicationGdprMasterConsentOptInOptOutId() As Integer
        Property MasterCustomerId() As String
        Property SubCustomerId() As Integer
        Property DataCategory() As Core.ICode
        Property DataCategoryString() As String
        Property OptInOptOutFlag() As Boolean
        Property OptInDate() As DateTime
        Property OptOutDate() As DateTime
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As DateTime
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As DateTime
        ''' <summary>
        ''' ConcurrencyId is an Integer here, unlike the String ConcurrencyId on the history rows
        ''' under this record.
        ''' </summary>
        ReadOnly Property ConcurrencyId() As Integer
        ''' <summary>
        ''' ConsentOptInOptOutHistories returns this record's history collection. It and HelpText
        ''' are both read-only.
        ''' </summary>
        ReadOnly Property ConsentOptInOptOutHistories() As IApplicationGdprConsentOptInOptOutHistories
        ReadOnly Property HelpText() As String
    End Interface

    Public Interface IApplicationGdprConsentOptInOptOutHistories
        Inherits IBusinessObjectCollection
        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As IApplicationGdprConsentOptInOptOutHistory
        Overloads Function CreateNew() As IApplicationGdprConsentOptInOptOutHistory
        Shadows Function AddNew() As IApplicationGdprConsentOptInOptOutHistory
        Function Add(ByVal Item As IApplicationGdprConsentOptInOptOutHistory) As Integer
        Overloads Sub Remove(ByVal Item As IApplicationGdprConsentOptInOptOutHistory)
        Overloads Sub Fill(ByVal ApplicationGdprConsentOptInOptOutHistoryId As Integer)
    End Interface

    Public Interface IApplicationGdprConsentOptInOptOutHistory
        Inherits IBusinessObject
        ''' <summary>
        ''' Callers cannot assign the history row's own id through this interface.
        ''' ApplicationGdprMasterConsentOptInOptOutId is settable and links the row to its master
        ''' consent record.
        ''' </summary>
        ReadOnly Property ApplicationGdprConsentOptInOptOutHistoryId() As Integer
        Property ApplicationGdprMasterConsentOptInOptOutId() As Integer
        ''' <summary>
        ''' PreviousData and UpdatedData are Strings, the same shape as in the GDPR update history.
        ''' </summary>
        Property PreviousData() As String
        Property UpdatedData() As String
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As DateTime
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As DateTime
        ReadOnly Property ConcurrencyId() As String
    End Interface

#End Region

End Namespace
