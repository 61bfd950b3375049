' Defines a registration-category criteria business object. A new row gets its begin and end dates
' from the registration period app parameters, a fixed demographic code and the current org unit
' as its member organization. Validate checks the date pair. The MemberProduct and MemberGroup
' setters search the product catalogue and raise InvalidProductIssue when no active, valid,
' available membership product matches.
Imports System.Runtime.Serialization
Imports CALNENIX.API.Core
Imports CALNENIX.API.Base
Imports CALNENIX.API.Base.ProductInfo
Imports CALNENIX.API.ProductInfo
Imports CALNENIX.API.BraleLix.ProductInfo
Imports CALNENIX.Enumerations
Imports CALNENIX.Enumerations.ProductInfo
Imports CALNENIX.Classes.StringParser

Namespace UserDefinedInfo

#Region "Implementation Class"

  <Serializable()>
  Public Class UserDefinedRegCategoryDefinitionCriteria : Inherits User.UserDefinedInfo.UserDefinedRegCategoryDefinitionCriteria

#Region "Constructors"
    ''' <summary>
    ''' Realizes a new instance of this business object class.
    ''' </summary>
    Public Sub New()
      MyBase.New()
    End Sub
    Public Sub New(ByVal Container As IBusinessObjectCollection)
      MyBase.New(Container)
    End Sub
    Public Sub New(ByVal Container As IBusinessObjectCollection, ByVal Row As DataRow)
      MyBase.New(Container, Row)
    End Sub
    Public Sub New(ByVal Schema As ISchema)
      MyBase.New(Schema)
    End Sub
#End Region

#Region "Serialization Constructor"
    ''' <summary>
    ''' Implements the serialization constructor to load a serialized business object.
    ''' </summary>
    ''' <param name="info">SerializationInfo</param>
    ''' <param name="context">StreamingContext</param>
    Public Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
      MyBase.New(info, context)
    End Sub
#End Region


#Region "Validation"

    ''' <summary>
    ''' DateTime.MinValue means "not set". A missing begin date is flagged first. End before begin
    ''' is checked only when an end date is set, so a begin date with no end date passes.
    ''' </summary>
    Public Overrides Sub Validate()
      MyBase.Validate()
      If BeginDate = DateTime.MinValue Then
        InvalidDateIssue.Assert(True, Me, ProductInfoEnumerations.InvalidDateissueType.BeginDateMissing)
      ElseIf EndDate <> DateTime.MinValue AndAlso EndDate < BeginDate Then
        InvalidDateIssue.Assert(True, Me, ProductInfoEnumerations.InvalidDateissueType.EndBeforeBegin)
      End If

    End Sub

#End Region

#Region "Properties"

#End Region

#Region "Methods"


#End Region

#Region "Shared Factory Methods"


#End Region

#Region "Overriden"

    Protected Overrides Sub BuildRow()
      MyBase.BuildRow()
      ' An empty parameter leaves the date as the base built it. Text is converted with CType
      ' under the current culture, and text that is not a date throws InvalidCastException.
      Dim PeriodDates As Tuple(Of String, String) = RegistrationCategoryHelper.GetRegistrationCategoryPeriod()

      If PeriodDates.Item1.Length() > 0 Then
        BeginDate = CType(PeriodDates.Item1, Date)
      End If

      If PeriodDates.Item2.Length() > 0 Then
        EndDate = CType(PeriodDates.Item2, Date)
      End If

      Demographic.Code = "SPEAKER_CODE"
      MemberOrganizationId = BusinessContext.OrgUnitId
    End Sub

#End Region
    Public Overrides Property MemberProduct As String
      Get
        Return MyBase.MemberProduct
      End Get
      Set(ByVal Value As String)
        MyBase.MemberProduct = Value
        ' The value is stored before the check, so an invalid product is kept and only flagged.
        ' MemberGroup is used as the parent product in the search.
        InvalidProductIssue.Assert(Not IsProductValid("MBR", Value, MemberGroup, MemberOrganizationId), Me, MemberGroup)
      End Set
    End Property

    Public Overrides Property MemberGroup As String
      Get
        Return MyBase.MemberGroup
      End Get
      Set(ByVal Value As String)
        MyBase.MemberGroup = Value
        ' Searches with an empty product code, so only the group itself is checked as a parent
        ' product.
        InvalidProductIssue.Assert(Not IsProductValid("MBR", "", Value, MemberOrganizationId), Me, MemberGroup)
      End Set
    End Property

    ''' <summary>
    ''' With neither product nor parent, it returns True without searching. Otherwise it searches by
    ''' code, parent, or both; for parent only outside "MBR", the parent is also used as the code.
    ''' It then adds the org unit (falling back to BusinessContext when empty), availability on or
    ''' before today's server date, valid flag "Y", status "A" and the subsystem. It returns True
    ''' when at least one product is found.
    ''' </summary>
    Private Function IsProductValid(ByVal Subsystem As String, Optional ByVal ProductCode As String = "", Optional ByVal ParentProduct As String = "", Optional ByVal OrganizationUnitId As String = "") As Boolean
      Dim Products As IProducts = CType(GetCollectionReadOnly(NamespaceEnum.ProductInfo, "Products"), IProducts)
      Dim ValidProduct As String = ""

      If ParentProduct.Length = 0 AndAlso ProductCode.Length = 0 Then
        Return True
      ElseIf ParentProduct.Length = 0 AndAlso ProductCode.Length > 0 Then
        Products.SearchObject.Parameters.Add("ProductCode", ProductCode)
        ValidProduct = ProductCode
      ElseIf ParentProduct.Length > 0 AndAlso ProductCode.Length > 0 Then
        Products.SearchObject.Parameters.Add("ParentProduct", ParentProduct)
        Products.SearchObject.Parameters.Add("ProductCode", ProductCode)
        ValidProduct = ParentProduct & ":" & ProductCode
      ElseIf ParentProduct.Length > 0 AndAlso ProductCode.Length = 0 Then
        Products.SearchObject.Parameters.Add("ParentProduct", ParentProduct)
        ValidProduct = ParentProduct
        If Subsystem <> "MBR" Then
          Products.SearchObject.Parameters.Add("ProductCode", ParentProduct)
        End If
      End If

      If OrganizationUnitId.Length = 0 Then
        Products.SearchObject.Parameters.Add("OrganizationUnitId", BusinessContext.OrgUnitId)
      Else
        Products.SearchObject.Parameters.Add("OrganizationUnitId", OrganizationUnitId)
      End If

      ' The server date is passed as text, converted by CStr under the current culture.
      Products.SearchObject.Parameters.Add("AvailableDate", QueryOperatorEnum.LessThanOrEqual, CStr(Global.App.ServerDateTime.Date))
      Products.SearchObject.Parameters.Add("ValidFlag", "Y")
      Products.SearchObject.Parameters.Add("ProductStatusCode", "A")
      Products.SearchObject.Parameters.Add("Subsystem", Subsystem)

      Products.SearchObject.Search()

      Products.SearchObject.FillTarget()

      If Products.Count = 0 Then
        Return False
      End If

      Return True
    End Function
  End Class

#End Region

End Namespace
