' Declares the typed collection of relationship view rows. Fill takes two String ids, for the
' registrant and the related registrant, so callers holding Long registrant ids convert them to
' text first; for example, 42 becomes "42".
Imports CALNENIX.API.Core
Imports System.Data.SqlClient
Namespace FundRaisingInfo

    Public Interface IFundRaisingEventRelationshipViewList
        Inherits IBusinessObjectCollection

#Region " Properties "

        Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingEventRelationshipView

#End Region 'Properties

#Region " Methods "

        Overloads Function CreateNew() As IFundRaisingEventRelationshipView
        Overloads Function AddNew() As IFundRaisingEventRelationshipView
        Overloads Function Add(ByVal Item As IFundRaisingEventRelationshipView) As Integer
        Overloads Sub Remove(ByVal Item As IFundRaisingEventRelationshipView)
        Overloads Sub Fill(ByVal RegistrantId As String, ByVal RelatedRegistrantId As String)

#End Region 'Methods

    End Interface

End Namespace
