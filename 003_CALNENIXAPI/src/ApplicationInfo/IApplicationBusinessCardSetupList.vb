Imports System.Data.SqlClient
Imports CALNENIX.API.Core

Namespace ApplicationInfo
    ''' <summary>
    ''' Business card setups. Fill takes only an organization unit id, though each setup also
    ''' carries an OrganizationId.
    ''' </summary>
    Public Interface IApplicationBusinessCardSetupList
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IApplicationBusinessCardSetup

        Function CreateNew() As IApplicationBusinessCardSetup

        Function AddNew() As IApplicationBusinessCardSetup

        Function Add(ByVal Item As IApplicationBusinessCardSetup) As Integer

        Sub Remove(ByVal Item As IApplicationBusinessCardSetup)

        ''' <summary>
        ''' Fill a list of Business Card Setups.
        ''' </summary>
        ''' <param name="OrganizationUnitId">String. The Organization Unit </param>
        Sub Fill(ByVal OrganizationUnitId As String)
    End Interface
End Namespace
