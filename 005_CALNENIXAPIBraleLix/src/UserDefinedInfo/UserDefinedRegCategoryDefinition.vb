' Defines a registration-category definition business object. When a new row is built, it is
' stamped with the current organization and unit and placed last in its container's SortOrder
' sequence. It also cannot be deleted while it still has criteria attached.
Imports System.Data.Common
Imports System.Runtime.Serialization
Imports CALNENIX.API.Base.ProductInfo
Imports CALNENIX.API.Core
Imports CALNENIX.API.User.UserDefinedInfo
Imports CALNENIX.API.BraleLix.ProductInfo
Imports CALNENIX.Enumerations.ProductInfo
Imports CALNENIX.Classes.StringParser


Namespace UserDefinedInfo

#Region "Implementation Class"

  <Serializable()>
  Public Class UserDefinedRegCategoryDefinition : Inherits User.UserDefinedInfo.UserDefinedRegCategoryDefinition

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


#Region " Validation "

    Public Overrides Sub Validate()
      MyBase.Validate()

    End Sub


    ''' <summary>
    ''' Any attached criteria make this false even when the base allows deletion; a false from the
    ''' base stays false.
    ''' </summary>
    Public Overrides ReadOnly Property CanDelete As Boolean
      Get
        Dim retVal As Boolean = MyBase.CanDelete

        If UserDefinedRegCategoryDefinitionCriterias.Count > 0 Then
          retVal = False
        End If

        Return retVal
      End Get
    End Property



#End Region

#Region "Overriden"

    ''' <summary>
    ''' The organization is taken from BusinessContext rather than from the caller, and SortOrder is
    ''' set through MyBase so it starts at the container's end.
    ''' </summary>
    Protected Overrides Sub BuildRow()
      MyBase.BuildRow()
      OrganizationId = BusinessContext.OrgId
      OrganizationUnitId = BusinessContext.OrgUnitId
      MyBase.SortOrder = GetSortOrder()

    End Sub


#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Sorts the container, then uses its current Count as the number, or 1 when the container is
    ''' empty.
    ''' </summary>
    Private Function GetSortOrder() As Integer
      If CType(Container, IUserDefinedRegCategoryDefinitions).Count > 0 Then
        Container.Sort("SortOrder", System.ComponentModel.ListSortDirection.Ascending)
        Return CType(Container, IUserDefinedRegCategoryDefinitions).Count
      Else
        Return 1
      End If
    End Function

#End Region


  End Class

#End Region

End Namespace
