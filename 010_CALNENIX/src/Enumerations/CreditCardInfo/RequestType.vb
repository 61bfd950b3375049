' Numbers thirteen card request kinds 0 to 12 in declared order, AccountVerification first and
' Inquire last.
Namespace Enumerations.CreditCardInfo
Public Enum RequestType
    AccountVerification
    PreAuth
    PreSale
    PreCredit
    ManualAuth
    PostSale
    Credit
    ReferenceTransaction
    NewCustomerProfile
    UpdateCustomerProfile
    VoidAuth
    VoidCredit
    Inquire
End Enum
End Namespace
