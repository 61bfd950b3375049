' Contract linking one order line, identified by OrderNumber and OrderLineNumber, to an award
' nominee nomination id. The read-only audit members are redeclared from IBusinessObject.
Imports CALNENIX.API.Core

Namespace OrderInfo
    Public Interface IOrderDetailAwardNomination
        Inherits IBusinessObject

#Region "Properties"

        Property OrderNumber As String
        Property OrderLineNumber As Decimal
        Property AwardNomineeNominationId As Long
        Overloads ReadOnly Property AddedBy As String
        Overloads ReadOnly Property AddedOn As System.DateTime
        Overloads ReadOnly Property ChangedBy As String
        Overloads ReadOnly Property ChangedOn As DateTime
        Overloads ReadOnly Property ConcurrencyId As Long


#End Region

    End Interface

End Namespace
