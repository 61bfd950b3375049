' Typed collection of IReportingApplicationFileUserGroupPrivilegeView rows, narrowing the
' inherited business-object collection so that indexing, creating, adding and removing all deal in
' view rows.
Imports CALNENIX.API.PersonaDataInfo
Imports CALNENIX.API.Core
Imports CALNENIX.API.PersonaSecurityInfo
Imports CALNENIX.API.ReportingInfo
Imports Microsoft.VisualBasic

Namespace ReportingInfo

Public Interface IReportingApplicationFileUserGroupPrivilegeViewList
    Inherits CALNENIX.API.Core.IBusinessObjectCollection
#Region "Default Itemn Property"
    ''' <summary>
    ''' Default lets callers write list(i) instead of list.Item(i), and Overloads hides only a
    ''' same-signature inherited Item rather than every inherited Item.
    ''' </summary>
    Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IReportingApplicationFileUserGroupPrivilegeView
#End Region

#Region "Public Functions"
    Function CreateNew() As IReportingApplicationFileUserGroupPrivilegeView
    Function AddNew() As IReportingApplicationFileUserGroupPrivilegeView
    Function Add(ByVal Item As IReportingApplicationFileUserGroupPrivilegeView) As Integer
    Sub Remove(ByVal Item As IReportingApplicationFileUserGroupPrivilegeView)

#End Region


End Interface
End Namespace
