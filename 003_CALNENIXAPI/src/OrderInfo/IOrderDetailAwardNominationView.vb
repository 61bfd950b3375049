' Read-only view of an order line's award nomination plus the nominee's name, together with its
' typed collection. No view member has a setter. The list's Fill takes the same OrderNumber and
' OrderLineNumber pair as IOrderDetailAwardNominations.Fill.
Imports CALNENIX.API.Core

Namespace OrderInfo
    Public Interface IOrderDetailAwardNominationView
        Inherits IBusinessObject

#Region "Properties"

        ReadOnly Property OrderNumber As String
        ReadOnly Property OrderLineNumber As Decimal
        ReadOnly Property AwardNomineeNominationId As Long
        ''' <summary>
        ''' The only member here that IOrderDetailAwardNomination does not also declare.
        ''' </summary>
        ReadOnly Property NomineeLastFirstName As String

#End Region

    End Interface

    Public Interface IOrderDetailAwardNominationViewList
        Inherits IBusinessObjectCollection

#Region "Properties"

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IOrderDetailAwardNominationView

#End Region

#Region "Methods"

        Overloads Function CreateNew() As IOrderDetailAwardNominationView
        Overloads Function AddNew() As IOrderDetailAwardNominationView

        Overloads Function Add(ByVal Item As IOrderDetailAwardNominationView) As Integer

        Overloads Sub Remove(ByVal Item As IOrderDetailAwardNominationView)

        Overloads Sub Fill(ByVal OrderNumber As String,
                           ByVal OrderLineNumber As Decimal)

#End Region

    End Interface

End Namespace
