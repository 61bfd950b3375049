' Declares a period dimension record and its collection: each record has a read-only Int64 key,
' editable calendar parts with month and quarter names, and audit fields. The collection is
' indexed by position and filled by that same key.
Imports CALNENIX.API.Core
Namespace BusinessIntelligenceSystemInfo
Public Interface IBusinessIntelligenceDimPeriod
    Inherits IBusinessObject

    ''' <summary>
    ''' Callers can only read the key through this interface. Fill below takes it as Long, which is
    ''' the same 64-bit type.
    ''' </summary>
    ReadOnly Property PeriodKey As Int64
    ''' <summary>
    ''' The calendar parts are Decimal, not Integer, so callers need a conversion wherever they use
    ''' them as whole numbers.
    ''' </summary>
    Property Year As Decimal
    Property Quarter As Decimal
    Property Month As Decimal
    Property Day As Decimal
    Property MonthShortName As String
    Property MonthFullName As String
    Property QuarterName As String
    ReadOnly Property AddedBy As String
    ReadOnly Property AddedOn As DateTime
    ReadOnly Property ChangedBy As String
    ReadOnly Property ChangedOn As DateTime
    ReadOnly Property ConcurrencyId As Int64

End Interface

''' <summary>
''' 1. Brief: This class collection holds information about BusinessIntelligenceDimPeriods
''' 2. Collection Filtering Parameters
''' List of the Parameters and their job
'''     PeriodKey= Period key
''' </summary>
''' <remarks></remarks>
Public Interface IBusinessIntelligenceDimPeriods
    Inherits IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IBusinessIntelligenceDimPeriod
    Function CreateNew() As IBusinessIntelligenceDimPeriod
    Function AddNew() As IBusinessIntelligenceDimPeriod
    Function Add(ByVal Item As IBusinessIntelligenceDimPeriod) As Integer
    Sub Remove(ByVal Item As IBusinessIntelligenceDimPeriod)
    Sub Fill(PeriodKey As Long)

End Interface
End Namespace
