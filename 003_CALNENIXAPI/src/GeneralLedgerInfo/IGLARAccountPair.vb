' Defines a pairing of an ARAccount with a PPLAccount, scoped by organization, organization unit,
' company number, subsystem and purpose, and the collection that holds such pairs. Fill takes five
' String keys: OrganizationId, OrganizationUnitId, Subsystem, ARAccount and PPLAccount.
Imports System.Data.Common
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo
Imports System.Data.OleDb

Namespace GeneralLedgerInfo

    Public Interface IGLARAccountPair
        Inherits IBusinessObject


        Property OrganizationId() As String

        Property OrganizationUnitId() As String

        ReadOnly Property AddedBy() As String

        ReadOnly Property AddedOn() As Date

        ReadOnly Property ChangedBy() As String

        ReadOnly Property ChangedOn() As Date

        ReadOnly Property ConcurrencyId() As Long

        Property Purpose() As String

        Property CompanyNumber() As ICode

        Property CompanyNumberString() As String

        Property ARAccount() As ICode

        Property ARAccountString() As String

        Property PPLAccount() As ICode

        Property PPLAccountString() As String

        ''' <summary>
        ''' ARAccountInfo and PPLAccountInfo are read-only and return an IGLAccountMaster for each
        ''' account. The ICode and String forms above them are settable.
        ''' </summary>
        ReadOnly Property ARAccountInfo() As IGLAccountMaster

        ReadOnly Property PPLAccountInfo() As IGLAccountMaster

        Property Subsystem() As ICode

        Property SubsystemString() As String

    End Interface

    Public Interface IGLARAccountPairs
        Inherits IBusinessObjectCollection


        Default ReadOnly Property Item(ByVal nIndex As Integer) As IGLARAccountPair

        Function CreateNew() As IGLARAccountPair

        Function AddNew() As IGLARAccountPair

        Function Add(ByVal Item As IGLARAccountPair) As Integer

        Sub Remove(ByVal Item As IGLARAccountPair)

        ''' <summary>
        ''' CompanyNumber and Purpose are not among Fill's keys, although both are settable on the
        ''' pair.
        ''' </summary>
        Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal Subsystem As String, ByVal ARAccount As String, ByVal PPLAccount As String)

    End Interface

End Namespace
