' Defines the contract for one history record of a change to an exhibition booth on an order line,
' pairing the booth's location, number, product, type and dimensions before the change with the
' same values after it.
Imports CALNENIX.API.Core

Namespace OrderInfo

Public Interface IOrderExhibitionBoothHistory
    Inherits IBusinessObject

    Property OrderExhibitionBoothHistoryId As Long
    Property OrderNumber As String
    Property OrderLineNumber As Integer
    Property ChangeDate As Date
    ''' <summary>
    ''' Coded values appear both as an ICode and as a string property, and this interface does not
    ''' tie the two together.
    ''' </summary>
    Property Location As ICode
    Property LocationString As String
    Property BoothNumber As String
    Property BoothProductId As Long
    Property BoothTypeCode As ICode
    Property BoothTypeCodeString As String
    Property Length As Decimal
    Property Width As Decimal
    Property AdjustmentSquareUnits As Decimal
    Property SquareUnits As Decimal

    ''' <summary>
    ''' The New-prefixed properties mirror the group above one for one, giving the booth's state
    ''' after the change.
    ''' </summary>
    Property NewLocation As ICode
    Property NewLocationString As String
    Property NewBoothNumber As String
    Property NewBoothProductId As Long
    Property NewBoothTypeCode As ICode
    Property NewBoothTypeCodeString As String
    Property NewLength As Decimal
    Property NewWidth As Decimal
    Property NewAdjustmentSquareUnits As Decimal
    Property NewSquareUnits As Decimal

    ''' <summary>
    ''' AddedBy and AddedOn have no setters, so code using this interface can read them but not
    ''' assign them.
    ''' </summary>
    ReadOnly Property AddedBy As String
    ReadOnly Property AddedOn As DateTime
    Property ChangeTypeCode As String

    ''' <summary>
    ''' SizeChange is read-only, so its value comes from the implementing class rather than from
    ''' callers.
    ''' </summary>
    ReadOnly Property SizeChange As Decimal

End Interface
End Namespace
