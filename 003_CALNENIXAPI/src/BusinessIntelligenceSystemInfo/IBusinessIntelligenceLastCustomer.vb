' Declares a record that ties one order to a customer and a product, with audit fields. Its
' collection is indexed by position and filled by the read-only Int64 control key.
Imports CALNENIX.API.Core
Namespace BusinessIntelligenceSystemInfo
Public Interface IBusinessIntelligenceLastCustomer
    Inherits IBusinessObject

    ReadOnly Property ControlKey As Int64
    Property OrderNumber As String
    Property OrderDate As Date
    ''' <summary>
    ''' The amount is Decimal, so currency values stay exact instead of taking binary floating-point
    ''' rounding.
    ''' </summary>
    Property BaseTotalAmount As Decimal
    Property ParentProduct As String
    Property ProductCode As String
    Property MasterCustomerId As String
    Property SubCustomerId As Int32
    Property LastFirstName As String
    ReadOnly Property AddedBy As String
    ReadOnly Property AddedOn As DateTime
    ReadOnly Property ChangedBy As String
    ReadOnly Property ChangedOn As DateTime
    ReadOnly Property ConcurrencyId As Int64

End Interface

''' <summary>
''' 1. Brief: This class collection holds information about BusinessIntelligenceLastCustomers
''' 2. Collection Filtering Parameters
''' List of the Parameters and their job
'''     ControlKey= Control key
''' </summary>
''' <remarks></remarks>
Public Interface IBusinessIntelligenceLastCustomers
    Inherits IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IBusinessIntelligenceLastCustomer
    Function CreateNew() As IBusinessIntelligenceLastCustomer
    Function AddNew() As IBusinessIntelligenceLastCustomer
    Function Add(ByVal Item As IBusinessIntelligenceLastCustomer) As Integer
    Sub Remove(ByVal Item As IBusinessIntelligenceLastCustomer)
    ''' <summary>
    ''' The control key is the only filter. Callers cannot assign it on a record through this
    ''' interface, because ControlKey is ReadOnly.
    ''' </summary>
    Sub Fill(ControlKey As Long)

End Interface
End Namespace
