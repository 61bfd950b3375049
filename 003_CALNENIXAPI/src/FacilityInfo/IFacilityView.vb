' Declares a view of a facility in which no member has a setter, so nothing can be changed through
' it. The facility and its contact are each named by a String master id paired with an Integer sub
' id. FacilityInfo returns an ICustomer for the facility.
Namespace FacilityInfo
Public Interface IFacilityView
        Inherits CALNENIX.API.Core.IBusinessObject

        ReadOnly Property FacilityMasterCustomer() As String
        ReadOnly Property FacilitySubCustomer() As Integer
        ReadOnly Property LabelName() As String
        ReadOnly Property Address1() As String
        ReadOnly Property City() As String
        ReadOnly Property State() As String
        ReadOnly Property PostalCode() As String
        ReadOnly Property ContactMasterCustomer() As String
        ReadOnly Property ContactSubCustomer() As Integer
        ReadOnly Property ContactName() As String
        ReadOnly Property ActiveFlag() As Boolean
        ReadOnly Property InternalSchedulingFlag() As Boolean

        ReadOnly Property FacilityInfo() As CALNENIX.API.CustomerInfo.ICustomer
        ReadOnly Property ContactSearchName() As String
        ReadOnly Property SearchName() As String

    End Interface
End Namespace
