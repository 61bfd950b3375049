' Declares the collection for IFacilityView items. Its Fill takes fourteen values, one for each
' view property except FacilityInfo, but in a different order from the view's declarations.
Imports CALNENIX.API.Core
Namespace FacilityInfo
    Public Interface IFacilityViewList
        Inherits IBusinessObjectCollection

        Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IFacilityView
        Function CreateNew() As IFacilityView
        Overloads Function AddNew() As IFacilityView
        Overloads Function Add(ByVal Item As IFacilityView) As Integer
        Overloads Sub Remove(ByVal Item As IFacilityView)

        ''' <summary>
        ''' Arguments are positional. ContactSubCustomer comes second and FacilitySubCustomer
        ''' seventh, both Integer, and ActiveFlag and InternalSchedulingFlag sit side by side as
        ''' Booleans, so swapping either pair still compiles.
        ''' </summary>
        Overloads Sub Fill(ByVal FacilityMasterCustomer As String, _
                           ByVal ContactSubCustomer As Integer, _
                           ByVal ContactName As String, _
                           ByVal ActiveFlag As Boolean, _
                           ByVal InternalSchedulingFlag As Boolean, _
                           ByVal ContactSearchName As String, _
                           ByVal FacilitySubCustomer As Integer, _
                           ByVal LabelName As String, _
                           ByVal SearchName As String, _
                           ByVal Address1 As String, _
                           ByVal City As String, _
                           ByVal State As String, _
                           ByVal PostalCode As String, _
                           ByVal ContactMasterCustomer As String)
    End Interface
End Namespace
