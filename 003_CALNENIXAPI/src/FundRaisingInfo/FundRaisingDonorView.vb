' Declares a read-only view of one donor's contact details and giving summary, keyed by master
' customer id and sub-customer number, and a list contract filled for that same key pair.
Imports CALNENIX.API.Core

Namespace FundRaisingInfo
    Public Interface IFundRaisingDonorView
        Inherits IBusinessObject

        ''' <summary>
        ''' Every property here is read-only, so a donor row cannot be changed through this
        ''' interface.
        ''' </summary>
        ReadOnly Property MasterCustomerId As String
        ReadOnly Property SubCustomerId As Integer
        ReadOnly Property FirstName As String
        ReadOnly Property LastName As String
        ReadOnly Property SearchName As String
        ReadOnly Property Address1 As String
        ReadOnly Property City As String
        ReadOnly Property State As String
        ReadOnly Property Zip As String
        ''' <summary>
        ''' The gift count and the amounts LargestGift, AvgGift and TotalToDate are typed String, so
        ''' callers must parse them before arithmetic; only FirstGift and LastGift are Dates.
        ''' </summary>
        ReadOnly Property NumberOfGifts As String
        ReadOnly Property FirstGift As Date
        ReadOnly Property LastGift As Date
        ReadOnly Property LargestGift As String
        ReadOnly Property AvgGift As String
        ReadOnly Property TotalToDate As String
    End Interface
    Public Interface IFundRaisingDonorViewList
        Inherits IBusinessObjectCollection
        Default ReadOnly Property Item(nIndex As Integer) As IFundRaisingDonorView
        Function CreateNew() As IFundRaisingDonorView
        Function AddNew() As IFundRaisingDonorView
        Function Add(Item As IFundRaisingDonorView) As Integer
        Sub Remove(Item As IFundRaisingDonorView)
        Sub Fill(MasterCustomerId As String, SubCustomerId As Integer)
    End Interface
End Namespace
