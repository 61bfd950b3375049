' Declares the typed collection of IAwardCustomerHistoryView items over IBusinessObjectCollection,
' with indexed access, creation, add, remove and a six-argument Fill.
Option Explicit On
Option Strict On

Namespace AwardInfo
	''' <summary>
	''' Business collection of IAwardCustomerHistoryView objects
	''' </summary>
	Public Interface IAwardCustomerHistoryViewList
		Inherits CALNENIX.API.Core.IBusinessObjectCollection

		Default ReadOnly Property Item(ByVal nIndex As Integer) As IAwardCustomerHistoryView
		Function CreateNew() As IAwardCustomerHistoryView
        Function AddNew() As IAwardCustomerHistoryView
        Function Add(ByVal Item As IAwardCustomerHistoryView) As Integer
        Sub Remove(ByVal Item As IAwardCustomerHistoryView)
        ''' <summary>
        ''' RecognitionLevelCode is passed as a plain String here, though the view also exposes it
        ''' as an ICode.
        ''' </summary>
        Sub Fill(ByVal AwardId As Long, ByVal MasterCustomerId As String, ByVal SubCustomerId As Integer, ByVal NomineeId As Long, ByVal RecognitionLevelCode As String, ByVal Status As String)

    End Interface

End Namespace
