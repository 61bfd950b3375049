' Declares a record that pairs an order method code with a qualification method code for one
' organization and organization unit, tagged by a record type, plus a typed collection. The
' collection's Fill takes the organization pair, the order method and the record type, but not the
' qualification method.
Imports CALNENIX.API.Core

Namespace SubscriptionInfo
    Public Interface ISubscriptionQualMethodMapping
        Inherits IBusinessObject
        Property OrganizationId As String
        Property OrganizationUnitId As String
        ''' <summary>
        ''' OrderMethodCode is the input side of the mapping and QualificationMethodCode the output
        ''' side. Each has an ICode form and a String form.
        ''' </summary>
        Property OrderMethodCode As ICode
        Property OrderMethodCodeString As String
        Property QualificationMethodCode As ICode
        Property QualificationMethodCodeString As String
        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn As Date
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn As Date
        ReadOnly Property ConcurrencyId As Long
        Property RecordType As ICode
        Property RecordTypeString As String
    End Interface

    Public Interface ISubscriptionQualMethodMappings
        Inherits IBusinessObjectCollection
        Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As ISubscriptionQualMethodMapping

        Function CreateNew() As ISubscriptionQualMethodMapping
        Function AddNew() As ISubscriptionQualMethodMapping
        Overloads Function Add(ByVal Item As ISubscriptionQualMethodMapping) As Integer
        Overloads Sub Remove(ByVal Item As ISubscriptionQualMethodMapping)

        ''' <summary>
        ''' QualificationMethodCode is not among the arguments, so it is not part of what Fill is
        ''' given.
        ''' </summary>
        Overloads Sub Fill(
            ByVal OrganizationId As String,
            ByVal OrganizationUnitId As String,
            ByVal OrderMethodCode As String,
            ByVal RecordType As String
        )

    End Interface

End Namespace
