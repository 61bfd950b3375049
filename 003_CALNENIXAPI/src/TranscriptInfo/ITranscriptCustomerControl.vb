' Declares a per-customer transcript control record, scoped to an organization and organization
' unit, that holds counts of official and total transcripts along with service and print dates. A
' typed collection is declared with it. The collection's Fill takes organization, organization
' unit, master customer id and sub customer id.
Imports CALNENIX.API.Core

Namespace TranscriptInfo


    Public Interface ITranscriptCustomerControl
        Inherits IBusinessObject
        Property OrganizationId As String
        Property OrganizationUnitId As String
        Property MasterCustomerId As String
        Property SubCustomerId As Integer
        ''' <summary>
        ''' All three counters are writable Integers. The contract does not require printed counts
        ''' to stay at or below purchased counts.
        ''' </summary>
        Property OfficialTranscriptsPurchased As Integer
        Property OfficialTranscriptsPrinted As Integer
        Property TotalTranscriptsPrinted As Integer
        ''' <summary>
        ''' Both dates are plain Date values. When unset, a Date holds its default rather than
        ''' Nothing as a null.
        ''' </summary>
        Property SubServiceUntilDate As Date
        Property LastPrintDate As Date
        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn As Date
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn As Date
        ReadOnly Property ConcurrencyId As Long

    End Interface

    Public Interface ITranscriptCustomerControls
        Inherits IBusinessObjectCollection
        Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As ITranscriptCustomerControl

        Function CreateNew() As ITranscriptCustomerControl
        Function AddNew() As ITranscriptCustomerControl
        Overloads Function Add(ByVal Item As ITranscriptCustomerControl) As Integer
        Overloads Sub Remove(ByVal Item As ITranscriptCustomerControl)

        ''' <summary>
        ''' The argument order matches the record's key properties: organization pair, then customer
        ''' pair.
        ''' </summary>
        Overloads Sub Fill(ByVal OrganizationId As String,
            ByVal OrganizationUnitId As String,
            ByVal MasterCustomerId As String,
            ByVal SubCustomerId As Integer
        )

    End Interface

End Namespace
