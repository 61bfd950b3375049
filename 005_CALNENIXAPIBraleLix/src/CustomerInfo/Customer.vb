' Extends the user-level Customer by checking three user-defined string fields as they are set.
' Each checking setter stores the value first. It then calls InvalidValueIssue.Assert with the
' negated result of the check, so the object keeps the value that was entered and the issue is
' asserted only when the check fails. A fourth override only passes its value through.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.Validation
Imports System.ComponentModel
Imports CALNENIX.Shared
Imports System.Runtime.Serialization

Namespace CustomerInfo


  <Serializable()> _
  Public Class Customer
    Inherits CALNENIX.API.User.CustomerInfo.Customer

#Region "Constructors"
    Public Sub New(ByVal info As SerializationInfo, _
                 ByVal context As StreamingContext)
      MyBase.New(info, context)
    End Sub
    Public Sub New()
      MyBase.New()
    End Sub
    Public Sub New(ByVal Container As IBusinessObjectCollection)
      MyBase.New(Container)
    End Sub
    Public Sub New(ByVal Container As IBusinessObjectCollection, _
                  ByVal Row As DataRow)
      MyBase.New(Container, Row)
    End Sub
    Public Sub New(ByVal Schema As ISchema)
      MyBase.New(Schema)
    End Sub
#End Region

#Region "Properties"
    Public Overrides Property UserDefinedYearPractice() As String
      Get
        Return MyBase.UserDefinedYearPractice
      End Get
      Set(ByVal value As String)
        Dim bValid As Boolean = False
        Dim lValue As Long
        ' AndAlso binds tighter than OrElse, so a value is valid when it is empty, or when it is
        ' exactly four characters that Long.TryParse accepts. For example, '1998' passes while
        ' '98' and '19a8' fail.
        If value.Length = 0 OrElse value.Length > 0 AndAlso value.Length = 4 AndAlso Long.TryParse(value, lValue) Then bValid = True
        MyBase.UserDefinedYearPractice = value
        InvalidValueIssue.Assert(Not bValid, Me, "UserDefinedPracticeYear", "Invalid value of Practice Year")
      End Set
    End Property

    Public Overrides Property UserDefinedAmaNumber() As String
      Get
        Return MyBase.UserDefinedAmaNumber
      End Get
      Set(ByVal value As String)
        Dim bValid As Boolean = False
        Dim lValue As Long
        ' A value is valid when it is empty, or when it is shorter than 24 characters and
        ' Long.TryParse accepts it. A Long holds at most 19 digits, so '12345' passes while a
        ' 20-digit string fails.
        If value.Length = 0 OrElse value.Length < 24 AndAlso Long.TryParse(value, lValue) Then bValid = True
        MyBase.UserDefinedAmaNumber = value
        InvalidValueIssue.Assert(Not bValid, Me, "UserDefinedAmaNumber", "Invalid value of AMA Number. Limit is 24.")
      End Set
    End Property

    Public Overrides Property UserDefinedNpiNumber() As String
      Get
        Return MyBase.UserDefinedNpiNumber
      End Get
      Set(ByVal value As String)
        Dim bValid As Boolean = False
        Dim lValue As Long
        ' Applies the same rule as the AMA number: empty, or under 24 characters and parsable as a
        ' Long.
        If value.Length = 0 OrElse value.Length < 24 AndAlso Long.TryParse(value, lValue) Then bValid = True
        MyBase.UserDefinedNpiNumber = value
        InvalidValueIssue.Assert(Not bValid, Me, "UserDefinedNpiNumber", "Invalid value of NPI Number. Limit is 24.")
      End Set
    End Property

    Public Overrides Property UserDefinedFundRaisingSuggestedAmount() As Decimal
      Get
        Return MyBase.UserDefinedFundRaisingSuggestedAmount
      End Get
      Set(ByVal value As Decimal)
        ' Passes the value straight to the base with no check.
        MyBase.UserDefinedFundRaisingSuggestedAmount = value
      End Set
    End Property
#End Region

  End Class
End Namespace
