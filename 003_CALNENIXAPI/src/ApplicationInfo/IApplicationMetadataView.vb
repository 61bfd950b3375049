' Declares one reporting view made up of an application and view name, a description, two
' reporting filter flags and audit fields. It also exposes the view's columns, its related
' metadata query columns and persona security application, plus a SynchronizeWithDB method that
' returns a Boolean.
Imports CALNENIX.API.Core
Imports CALNENIX.API.MetaDataInfo
Imports CALNENIX.API.PersonaSecurityInfo

Namespace ApplicationInfo

    '-----------------------------------------------------------------------------
    ''' <Summary>
    ''' IApplicationMetadataView represents a view name of a group of columns that can
    ''' participate in Ad-Hoc reporting and Extended Fields.
    ''' </Summary>
    '-----------------------------------------------------------------------------
    Public Interface IApplicationMetadataView
        Inherits IBusinessObject

#Region " Properties "
        Property Application() As String
        Property ViewName() As String
        Property Description() As String
        Property ReportingFilter1Flag() As Boolean
        Property ReportingFilter2Flag() As Boolean
        '
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
        '
#End Region

#Region " Objects "

        ''' <summary>
        ''' Columns holds IApplicationMetadataViewColumn objects, and each of these carries its own
        ''' Application and ViewName properties.
        ''' </summary>
        ReadOnly Property Columns() As IApplicationMetadataViewColumns
        ReadOnly Property MetaQueryViewColumns() As IMetadataQueryViewColumns
        ReadOnly Property PersonaSecutiryApplicaiton() As IPersonaSecurityApplication

#End Region

#Region " Methods "

        ''' <summary>
        ''' The result is a Boolean, the only outcome this contract gives callers to check.
        ''' </summary>
        Function SynchronizeWithDB() As Boolean

#End Region

    End Interface

End Namespace
