Imports CALNENIX.API.Core
Namespace BusinessIntelligenceSystemInfo
Public Interface IBusinessIntelligenceDimCategory
    Inherits IBusinessObject

    ''' <summary>
    ''' CategoryKey is a read-only Int64, so it cannot be set through this interface. The goal
    ''' records refer to it through their own CategoryKey of the same type.
    ''' </summary>
    ReadOnly Property CategoryKey As Int64
    Property Category As String
    Property CategoryName As String
    Property CategoryType As String
    ReadOnly Property AddedBy As String
    ReadOnly Property AddedOn As DateTime
    ReadOnly Property ChangedBy As String
    ReadOnly Property ChangedOn As DateTime
    ReadOnly Property ConcurrencyId As Int64

End Interface

''' <summary>
''' 1. Brief: This class collection holds information about BusinessIntelligenceDimCategories
''' 2. Collection Filtering Parameters
''' List of the Parameters and their job
'''     CategoryKey= Category key
''' </summary>
''' <remarks></remarks>
Public Interface IBusinessIntelligenceDimCategories
    Inherits IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IBusinessIntelligenceDimCategory
    Function CreateNew() As IBusinessIntelligenceDimCategory
    Function AddNew() As IBusinessIntelligenceDimCategory
    Function Add(ByVal Item As IBusinessIntelligenceDimCategory) As Integer
    Sub Remove(ByVal Item As IBusinessIntelligenceDimCategory)
    ''' <summary>
    ''' Long is the same type as Int64 in Visual Basic, so this filter matches the CategoryKey
    ''' property.
    ''' </summary>
    Sub Fill(CategoryKey As Long)

End Interface
End Namespace
