' Small shared declarations: a holder class that cannot be instantiated and only nests the
' ICreditCard interface, a code and description pair, an ordered list of those pairs, and a string
' collection of checked object keys. It ends with empty interfaces that tag business objects and
' collections by kind. The collection interfaces can serve as contracts for
' CollectionRegistry.GetCollectionType, which finds the most derived class implementing them.
Imports System.Collections.ObjectModel

Namespace Core

    ''' <summary>
    ''' Credit card processing. ICreditCard is the card a receipt, voucher or customer hands to it.
    ''' </summary>
    Public NotInheritable Class ICCProcessingInterface

        ''' <summary>
        ''' The private constructor leaves the class only as a container for the nested interface.
        ''' </summary>
        Private Sub New()
        End Sub

        Public Interface ICreditCard
        End Interface

    End Class

    ''' <summary>
    ''' One code of a code list.
    ''' </summary>
    <Serializable()>
    Public Class Code
        Implements ICode

        ''' <summary>
        ''' Code can be reassigned after construction, while Description is fixed then.
        ''' </summary>
        Private _Code As String
        Private ReadOnly _Description As String

        Public Sub New(ByVal Code As String, ByVal Description As String)
            _Code = Code
            _Description = Description
        End Sub

        Public Property Code As String Implements ICode.Code
            Get
                Return _Code
            End Get
            Set(ByVal value As String)
                _Code = value
            End Set
        End Property

        Public ReadOnly Property Description As String Implements ICode.Description
            Get
                Return _Description
            End Get
        End Property

    End Class

    ''' <summary>
    ''' The codes a property may take, in the order they were added.
    ''' </summary>
    <Serializable()>
    Public Class CodeList
        Implements ICodeList

        ''' <summary>
        ''' Codes are neither checked nor merged, so adding the same code twice yields two entries,
        ''' and the order of addition is preserved.
        ''' </summary>
        Private ReadOnly _Codes As New List(Of ICode)

        Public Sub Add(ByVal Code As String, ByVal Description As String)
            _Codes.Add(New Code(Code, Description))
        End Sub

        Public ReadOnly Property Count As Integer Implements ICodeList.Count
            Get
                Return _Codes.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal nIndex As Integer) As ICode Implements ICodeList.Item
            Get
                ' An index outside 0 to Count-1 throws ArgumentOutOfRangeException from the list.
                Return _Codes(nIndex)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            ' The enumerator yields ICode items and throws InvalidOperationException if Add runs
            ' during enumeration.
            Return _Codes.GetEnumerator()
        End Function

    End Class

    ''' <summary>
    ''' The keys of the objects a user checked in a list.
    ''' </summary>
    <Serializable()>
    Public Class ObjectKey
        Inherits Collection(Of String)
    End Class

    ''' <summary>
    ''' These are empty interfaces: implementing one only marks a class's kind.
    ''' </summary>
    Public Interface ICustomerHeaderHelper
    End Interface

    Public Interface IReturn
        Inherits IBusinessObject
    End Interface

    Public Interface IOrderBalanceWriteoff
        Inherits IBusinessObject
    End Interface

    Public Interface IOrderFinancialAnalysis
        Inherits IBusinessObject
    End Interface

    Public Interface IPurchaseAnalysis
        Inherits IBusinessObject
    End Interface

    Public Interface IDiscounts
        Inherits IBusinessObjectCollection
    End Interface

    Public Interface IShippingMaintenanceOrders
        Inherits IBusinessObjectCollection
    End Interface

    Public Interface IOrderTransactionAnalysisList
        Inherits IBusinessObjectCollection
    End Interface

    Public Interface ISpeedDonationEntryMasters
        Inherits IBusinessObjectCollection
    End Interface

End Namespace
