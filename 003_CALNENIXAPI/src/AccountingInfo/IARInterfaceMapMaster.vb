' Declares the header of an accounts-receivable interface file layout and its typed collection.
' The header holds format, delimiter and enclosure codes plus flags. Details returns the field
' mappings, each of which points back through its Master property. ValidateSetup returns a Boolean
' and takes an optional AddValidationIssue flag that defaults to True.
Imports CALNENIX.API.Core

Namespace AccountingInfo
Public Interface IARInterfaceMapMaster
    Inherits IBusinessObject

    Property OrganizationId As String
    Property OrganizationUnitId As String
    Property SetupName As String
    Property InterfaceTypeCode As ICode
    Property InterfaceTypeCodeString As String
    Property FileFormatCode As ICode
    Property FileFormatCodeString As String
    Property DelimiterCode As ICode
    Property DelimiterCodeString As String
    Property EncloseByCode As ICode
    Property EncloseByCodeString As String
    Property MasterDetailFileCode As ICode
    Property MasterDetailFileCodeString As String
    ''' <summary>
    ''' ValidFlag is a Boolean and ValidSetup is a String; both have setters, and this contract does
    ''' not tie either one to ValidateSetup.
    ''' </summary>
    Property ValidFlag As Boolean
    ReadOnly Property AddedBy As String
    ReadOnly Property AddedOn As Date
    ReadOnly Property ChangedBy As String
    ReadOnly Property ChangedOn As Date
    ReadOnly Property ConcurrencyId As Long
    Property APVoucherCrDrFlag As Boolean
    ReadOnly Property Details As IARInterfaceMapDetails
    Property SetupCode As String
    Property ValidSetup As String
    Property CrDrDisplayCode As ICode
    Property CrDrDisplayCodeString As String
    Property SplitExportFileFlag As Boolean

    Overloads Function ValidateSetup(Optional AddValidationIssue As Boolean = True) As Boolean

End Interface

Public Interface IARInterfaceMapMasters
    Inherits IBusinessObjectCollection


    Default ReadOnly Property Item(nIndex As Integer) As IARInterfaceMapMaster
    Function CreateNew() As IARInterfaceMapMaster
    Function AddNew() As IARInterfaceMapMaster
    Function Add(Item As IARInterfaceMapMaster) As Integer
    Sub Remove(Item As IARInterfaceMapMaster)

    ''' <summary>
    ''' SetupCode comes first here, while IARInterfaceMapDetails.Fill puts the organization and unit
    ''' before it.
    ''' </summary>
    Sub Fill(SetupCode As String,
             OrganizationId As String,
             OrganizationUnitId As String)

End Interface
End Namespace
