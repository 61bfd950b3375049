Namespace FundRaisingInfo
''' <summary>
''' Read-only row that links one household member, named by a master and sub customer ID pair, to an
''' interest record by FundRaisingCustomerInterestId.
''' </summary>
Public Interface IFundRaisingFundingInterestHouseholdMemberView
    Inherits CALNENIX.API.Core.IBusinessObject

#Region " Properties "

    ''' <summary>
    ''' Gets the customer household member ID.
    ''' </summary>
    ReadOnly Property CustomerHouseholdMemberId As Long


    ''' <summary>
    ''' Gets the customer household ID.
    ''' </summary>
    ReadOnly Property CustomerHouseholdId As String

    ''' <summary>
    ''' Gets the member name.
    ''' </summary>
    ReadOnly Property LastFirstName As String


    ''' <summary>
    ''' Gets the interest ID.
    ''' </summary>
    ReadOnly Property FundRaisingCustomerInterestId As Long

    ''' <summary>
    ''' Gets the customer master customer ID.
    ''' </summary>
    ReadOnly Property MasterCustomerId As String


    ''' <summary>
    ''' Gets the customer sub customer ID.
    ''' </summary>
    ReadOnly Property SubCustomerId As Integer

    ''' <summary>
    ''' Gets the funding interest code.
    ''' </summary>
    ReadOnly Property FundingInterestCode() As Core.ICode

    ''' <summary>
    ''' String form of FundingInterestCode.
    ''' </summary>
    ReadOnly Property FundingInterestCodeString() As String

    ''' <summary>
    ''' Comments are read-only here.
    ''' </summary>
    ReadOnly Property Comments() As String


#End Region

End Interface
End Namespace
