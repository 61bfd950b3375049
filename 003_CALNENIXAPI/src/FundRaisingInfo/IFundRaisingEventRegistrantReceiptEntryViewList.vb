' Declares the typed collection of receipt entry view rows, read by Integer position. Fill takes a
' registrant id as a Long, matching the FundRaisingEventRegistrantId property of each row.
Imports CALNENIX.API.Core
Imports System.Data.SqlClient

Namespace FundRaisingInfo

    Public Interface IFundRaisingEventRegistrantReceiptEntryViewList
        Inherits IBusinessObjectCollection

#Region " Properties "

        Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingEventRegistrantReceiptEntryView

#End Region 'Properties

#Region " Methods "

        Overloads Function CreateNew() As IFundRaisingEventRegistrantReceiptEntryView
        Overloads Function AddNew() As IFundRaisingEventRegistrantReceiptEntryView
        Overloads Function Add(ByVal Item As IFundRaisingEventRegistrantReceiptEntryView) As Integer
        Overloads Sub Remove(ByVal Item As IFundRaisingEventRegistrantReceiptEntryView)
        Overloads Sub Fill(ByVal FundRaisingEventRegistrantId As Long)

#End Region 'Methods

    End Interface

End Namespace
