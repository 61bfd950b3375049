Namespace FundRaisingInfo
''' <summary>
''' Read-only row that links one household member, named by a master and sub customer ID pair, to a
''' disinterest record by FundRaisingCustomerDisinterestId.
''' </summary>
Public Interface IFundRaisingFundingDisinterestHouseholdMemberView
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
    ''' Gets the disinterest ID.
    ''' </summary>
    ReadOnly Property FundRaisingCustomerDisinterestId As Long

    ''' <summary>
    ''' Gets the customer master customer ID.
    ''' </summary>
    ReadOnly Property MasterCustomerId As String


    ''' <summary>
    ''' Gets the customer sub customer ID.
    ''' </summary>
    ReadOnly Property SubCustomerId As Integer

    ''' <summary>
    ''' Gets the funding disinterest code.
    ''' </summary>
    ReadOnly Property FundingDisinterestCode() As Core.ICode

    ''' <summary>
    ''' String form of FundingDisinterestCode.
    ''' </summary>
    ReadOnly Property FundingDisinterestCodeString() As String

    ''' <summary>
    ''' Comments are read-only here.
    ''' </summary>
    ReadOnly Property Comments() As String


#End Region

End Interface
End Namespace
