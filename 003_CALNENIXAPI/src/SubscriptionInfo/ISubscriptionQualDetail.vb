' Declares a qualification detail record and a typed collection of such records. A detail carries
' a customer (master id and sub id), a product and a qualification date, and reaches its parent
' through the read-only SubscriptionQualMasterInfo. The collection's Fill takes those same key
' fields plus section, section code and sub code as strings.
Imports CALNENIX.API.Core

Namespace SubscriptionInfo
    Public Interface ISubscriptionQualDetail
        Inherits IBusinessObject
        Property MasterCustomerId As String
        Property SubCustomerId As Integer
        Property ProductId As Long
        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn As Date
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn As Date
        ReadOnly Property ConcurrencyId As Long
        Property QualificationDate As Date
        Property QualificationBatch As String
        ''' <summary>
        ''' Section, section code and section sub code form three levels. Each has an ICode form and
        ''' a String form, and Fill receives all three as strings.
        ''' </summary>
        Property QualificationSection As ICode
        Property QualificationSectionString As String
        Property QualificationSectionCode As ICode
        Property QualificationSectionCodeString As String
        Property QualificationSectionSubCode As ICode
        Property QualificationSectionSubCodeString As String
        ''' <summary>
        ''' No setter is declared, so callers cannot repoint a detail to another master through this
        ''' contract.
        ''' </summary>
        ReadOnly Property SubscriptionQualMasterInfo As ISubscriptionQualMaster

        ''' <summary>
        ''' Takes no arguments and returns nothing, so it works only with values the implementation
        ''' can already reach.
        ''' </summary>
        Sub SetSubscriptionQualDetailTypeCode()
    End Interface

    Public Interface ISubscriptionQualDetails
        Inherits IBusinessObjectCollection
        Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As ISubscriptionQualDetail

        Function CreateNew() As ISubscriptionQualDetail
        Function AddNew() As ISubscriptionQualDetail
        Overloads Function Add(ByVal Item As ISubscriptionQualDetail) As Integer
        Overloads Sub Remove(ByVal Item As ISubscriptionQualDetail)

        ''' <summary>
        ''' The argument order is the key order: customer (master id, then sub id), product, date,
        ''' then the three section levels.
        ''' </summary>
        Overloads Sub Fill(
            ByVal MasterCustomerId As String,
            ByVal SubCustomerId As Integer,
            ByVal ProductId As Long,
            ByVal QualificationDate As Date,
            ByVal QualificationSection As String,
            ByVal QualificationSectionCode As String,
            ByVal QualificationSectionSubCode As String
        )

    End Interface

End Namespace
