' Declares a read-only view linking a customer to a product. It carries product id, parent, short
' name, subsystem and product code, plus the relation code, an evaluation, relation status, grade
' and the organization ids.
Imports CALNENIX.API.Core

Namespace CustomerInfo

    Public Interface ICustomerProductRelationshipsView
        Inherits IBusinessObject

        ' Properties
        ReadOnly Property ProductId() As Long
        ReadOnly Property ParentProduct() As String
        ReadOnly Property ShortName() As String
        ReadOnly Property Subsystem() As String
        ReadOnly Property ProductCode() As String
        ReadOnly Property MasterCustomerId() As String
        ReadOnly Property SubCustomerId() As Integer
        ''' <summary>
        ''' The relation, relation status and grade codes each come as an ICode and a String twin.
        ''' </summary>
        ReadOnly Property CusrelationCode() As ICode
        ReadOnly Property CusrelationCodeString() As String
        ReadOnly Property Evaluation() As String
        ReadOnly Property RelationStatusCode() As ICode
        ReadOnly Property RelationStatusCodeString() As String
        ReadOnly Property GradeCode() As ICode
        ReadOnly Property GradeCodeString() As String
        ReadOnly Property OrganizationId() As String
        ReadOnly Property OrganizationUnitId() As String

    End Interface


End Namespace
