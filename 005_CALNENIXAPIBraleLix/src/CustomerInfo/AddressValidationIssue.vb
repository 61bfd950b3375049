' Raises an address-validation yes/no issue on a business object and builds the keys that identify
' it. Add first looks for an entry stored under the fixed name "AddressValidationIssue". Only when
' none exists does it build a new issue from the address id, error text, pre-message, validation
' response and a derived key, and add it to the object's ValidationIssues. GetKey joins the
' object's Guid, this type's full name and that same derived key. GetKey and Add therefore both
' depend on GetAdditionalKey, and a change there moves every key built here.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.ValidationIssues
Imports CALNENIX.API.Core.Validation
Imports CALNENIX.RemotingMessages.Components.AddressValidation

Namespace CustomerInfo
    <Serializable()>
    Partial Public Class AddressValidationIssue
        Inherits CALNENIX.API.Core.Validation.YesNoIssue

        ''' <summary>
        ''' User-side address values, held beside the System* set below. Both sets are plain
        ''' auto-properties with no checks, so empty or Nothing values pass through unchanged.
        ''' </summary>
        Public Property UserAddress1 As String
        Public Property UserAddress2 As String
        Public Property UserAddress3 As String
        Public Property UserAddress4 As String
        Public Property UserAddressCity As String
        Public Property UserAddressState As String
        Public Property UserAddressPostalCode As String
        Public Property UserMakeDeliverable As String
        Public Property UserOverrideCode As String
        Public Property UserSelectionMade As String

        Public Property SystemAddress1 As String
        Public Property SystemAddress2 As String
        Public Property SystemAddress3 As String
        Public Property SystemAddress4 As String
        Public Property SystemAddressCity As String
        Public Property SystemAddressState As String
        Public Property SystemAddressPostalCode As String
        Public Property SystemAddressPostalErrorCode As String
        Public Property SystemAddressPostalErrorDescr As String
        Public Property SystemAddressExceptionMessage As String

        ''' -------------------------------------------------------------------------
        ''' <summary>
        ''' Returns the unique key associated with this issue
        ''' </summary>
        ''' <param name="BusinessObject">Business object to which the issue applies</param>
        ''' <param name="cusAddressId">address id</param>
        ''' <returns>Key</returns>
        ''' -------------------------------------------------------------------------
        Public Overloads Shared Function GetKey(BusinessObject As CALNENIX.API.Core.IBusinessObject, ByVal cusAddressId As String) As String
            ' Example: Guid G, address id "17" and a parent that is an ICustomer give "G:<full
            ' type name>:17:API.CustomerInfo.ICustomer".
            Return String.Format("{0}:{1}:{2}", BusinessObject.Guid, GetType(AddressValidationIssue).FullName, GetAdditionalKey(BusinessObject, cusAddressId))
        End Function

        Public Shared Sub Add(ByVal oBusinessObject As CALNENIX.API.Core.IBusinessObject, ByVal UniqueKey As String, ByVal cusAddressId As String, ByVal errorDescr As String, ByVal preMessage As String, ByVal oResponse As ValidateAddressResponse)
            Dim exists As Boolean
            Dim issue As AddressValidationIssue

            Dim key As String = GetAdditionalKey(oBusinessObject, cusAddressId)

            ' An existing entry is reused as it is: none of the new arguments are applied to it,
            ' and it is not added a second time.
            exists = oBusinessObject.ValidationIssues.Contains("AddressValidationIssue")
            If exists Then
                issue = DirectCast(oBusinessObject.ValidationIssues.Item("AddressValidationIssue"), AddressValidationIssue)
            Else
                issue = New AddressValidationIssue(oBusinessObject, cusAddressId, errorDescr, preMessage, oResponse, key)
            End If

            If Not exists Then
                oBusinessObject.ValidationIssues.Add(issue)
            End If

        End Sub

        ''' <summary>
        ''' Tells the same address id apart by the parent's type. A parent of any other type, or no
        ''' parent at all, falls back to the bare id.
        ''' </summary>
        Private Shared Function GetAdditionalKey(oBusinessObject As CALNENIX.API.Core.IBusinessObject, ByVal cusAddressId As String) As String
            'Following code is meant to differentiate the two unique addresses by the BO
            Dim key As String = String.Empty

            If oBusinessObject.ParentObject IsNot Nothing Then
                If TypeOf oBusinessObject.ParentObject Is CALNENIX.API.CustomerInfo.ICustomer Then
                    key = String.Format("{0}:{1}", cusAddressId, "API.CustomerInfo.ICustomer")
                ElseIf TypeOf oBusinessObject.ParentObject Is CALNENIX.API.CustomerInfo.ICustomerAddressDetail Then
                    key = String.Format("{0}:{1}", cusAddressId, "API.CustomerInfo.ICustomerAddressDetail")
                End If
            End If

            ' Reached when no parent type matched. The key is then just cusAddressId, so an empty
            ' id gives an empty extra key part.
            If String.IsNullOrEmpty(key) Then
                key = cusAddressId
            End If

            Return key

        End Function

    End Class


End Namespace
