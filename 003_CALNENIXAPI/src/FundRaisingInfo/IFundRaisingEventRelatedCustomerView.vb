' Declares a read-only row for a related customer, giving its display name, ids, customer key and
' relationship code pairs. EmailAddress is the only property with a setter.
Imports CALNENIX.API.Core

Namespace FundRaisingInfo

    Public Interface IFundRaisingEventRelatedCustomerView
        Inherits IBusinessObject

#Region " Properties "

        ''' <summary>
        ''' RelatedCustomer is a String here, unlike the ICustomer property of the same name on
        ''' IFundRaisingEventRelatedCustomer.
        ''' </summary>
        ReadOnly Property RelatedCustomer() As String
        ReadOnly Property FundRaisingEventRelatedCustomerId() As Long
        ReadOnly Property FundRaisingEventDetailId() As Long
        ReadOnly Property MasterCustomerId() As String
        ReadOnly Property SubCustomerId() As Integer
        ReadOnly Property RelationshipTypeCode() As ICode
        ReadOnly Property RelationshipTypeCodeString() As String
        ReadOnly Property RelationshipCode() As ICode
        ReadOnly Property RelationshipCodeString() As String

        Property EmailAddress() As String
#End Region 'Properties

    End Interface

End Namespace
