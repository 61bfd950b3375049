' Holds order confirmation text for one subsystem and product class pair, each given as an ICode
' with a String twin.
Imports CALNENIX.API.Core


Namespace ProductInfo
Public Interface IProductClassText
    Inherits IBusinessObject
    Property Subsystem As Core.ICode
    Property SubsystemString As String
    Property ProductClassCode As Core.ICode
    Property ProductClassCodeString As String
    Property OrderConfirmationText As String
    ''' <summary>
    ''' Unlike most sibling records, AddedBy, AddedOn and ConcurrencyId are writable here.
    ''' </summary>
    Property AddedBy As String
    Property AddedOn As Date

    ReadOnly Property ChangedBy As String
    ReadOnly Property ChangedOn As Date

    Property ConcurrencyId As Long
End Interface
End Namespace
