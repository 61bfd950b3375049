' Defines the contract for an activity's text record and its typed collection; ICustomerActivity
' returns one through its read-only Text property.
Option Explicit On
Option Strict On 

Namespace CustomerInfo

    Public Interface ICustomerActivityText
        Inherits CALNENIX.API.Core.IBusinessObject

        '--> file object fields
        Property CustomerActivityId() As Long
        ''' <summary>
        ''' ActivityText is a String, like ICustomerActivity.ActivityText.
        ''' </summary>
        Property ActivityText() As String

    End Interface

    Public Interface ICustomerActivityTextList
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

        '--> properties
        Shadows ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerActivityText

        '--> methods
        Function CreateNew() As ICustomerActivityText
        Function AddNew() As ICustomerActivityText
        Function Add(ByVal Item As ICustomerActivityText) As Integer
        Shadows Sub Remove(ByVal Item As ICustomerActivityText) 'this is to remove from the array (not db)
        ''' <summary>
        ''' Fill takes CustomerActivityId, the only key the text item declares.
        ''' </summary>
        Sub Fill(ByVal CustomerActivityId As Long)

    End Interface

End Namespace
