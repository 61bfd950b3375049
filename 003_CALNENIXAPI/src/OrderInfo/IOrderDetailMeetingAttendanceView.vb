' Describes a read-only view of one order line's meeting attendance. It combines order keys, the
' product and its parent product, the ship-to customer, attendee names, rate data, employer,
' grade, course and exam data, and meeting dates. Every member is ReadOnly, so callers can only
' read a row. IOrderDetailMeetingAttendanceViewList indexes and fills rows of this type.
Imports CALNENIX.API.Core

Namespace OrderInfo

Public Interface IOrderDetailMeetingAttendanceView
    Inherits IBusinessObject


    ReadOnly Property OrganizationId As String 
    ReadOnly Property OrganizationUnitId As String
    ReadOnly Property OrderNumber As String
    ReadOnly Property OrderLineNumber As Decimal
    ReadOnly Property ProductId As Long
    ReadOnly Property ProductCode As String
    ReadOnly Property ParentProduct As String
    
    ReadOnly Property ShipMasterCustomerId As String
    ReadOnly Property ShipSubCustomerId As Integer
    ReadOnly Property Productshortname As String
    ReadOnly Property Parentshortname As String
    ReadOnly Property FirstName As String
    ReadOnly Property LastName As String
    ReadOnly Property LastFirstName As String

       ReadOnly Property AttendanceFlag As Boolean
    ''' <summary>
    ''' Each ICode member in this view has a String member with the same name plus "String":
    ''' RateStructure, RateCode, ProductTypeCode and GradeCode.
    ''' </summary>
    ReadOnly Property RateStructure As ICode
    ReadOnly Property RateStructureString As String
    ReadOnly Property RateCode As ICode
    ReadOnly Property RateCodeString As String
    ReadOnly Property Employer As String
    ReadOnly Property Orderdate As Date
  
    ReadOnly Property Balancedue As String
    ReadOnly Property Ordernumber_lineno As String
    ReadOnly Property Registrantid As String
    ReadOnly Property Employerid As String

    ReadOnly Property ProductTypeCode As ICode
    ReadOnly Property ProductTypeCodeString As String

    ReadOnly Property TranscriptCreatedFlag As Boolean
    ReadOnly Property StartDate As Date
    ReadOnly Property EndDate As Date
    ReadOnly Property TestCode As String
    ReadOnly Property MtgStartDate As Date
    ReadOnly Property MtgEndDate As Date

    ReadOnly Property GradeCode As ICode
    ReadOnly Property GradeCodeString As String
    ReadOnly Property CourseCode As String
    ReadOnly Property ProgramTitle As String
    ReadOnly Property ExamID As String
    ReadOnly Property ProgramID As String
    ReadOnly Property LocationName As String

    ReadOnly Property ExamCode As String
    ''' <summary>
    ''' OrderInfo and ProductInfo link the flat row to the full IOrderDetail and
    ''' ProductInfo.IProduct business objects.
    ''' </summary>
    ReadOnly Property OrderInfo() As IOrderDetail
    ReadOnly Property ProductInfo As ProductInfo.IProduct

End Interface
End Namespace
