' Keeps user-defined registration category definitions for the current organization in a
' contiguous sort order, and supports reordering and lookups on them. The collection filters on
' the business context's organization and unit, fills, and sorts by SortOrder. It renumbers after
' each removal and reloads itself after a collection reset. The helper moves one definition to a
' new position by shifting its neighbours, and records or clears a sort-number issue on the
' collection. Shared members cache the definitions and criteria collections under one lock, read
' the category period parameters, and ask a stored procedure which category a customer qualifies
' for.
Imports System.Data.Common
Imports CALNENIX.API.Core
Imports CALNENIX.DataAccess
Imports CALNENIX.Enumerations
Imports CALNENIX.API.Base.ProductInfo
Imports CALNENIX.API.User.UserDefinedInfo
Imports CALNENIX.API.BraleLix.CustomerInfo
Imports CALNENIX.API.BraleLix.UserDefinedInfo
Imports CALNENIX.SqlObjects
Imports System.Runtime.Serialization
Imports System.ComponentModel
Namespace UserDefinedInfo

  ''' <summary>
  ''' Collection Implementation for IRegistrationCategory
  ''' </summary>
  ''' <seealso cref="IUserDefinedRegCategoryDefinitions"/>
  <Serializable()>
  Public Class UserDefinedRegCategoryDefinitions : Inherits User.UserDefinedInfo.UserDefinedRegCategoryDefinitions

#Region "Constructors"
    Public Sub New()
      MyBase.New()
    End Sub
    ''' <summary>
    ''' Loads immediately, without forcing and keeping any existing filter; the filter values come
    ''' from BusinessContext, not from the OrgId and OrgUnitId arguments.
    ''' </summary>
    Public Sub New(ByVal OrgId As String, ByVal OrgUnitId As String)
      MyBase.New(OrgId, OrgUnitId)
      FillRegistrationCategoriesForCurrentOrganization(False, False)
    End Sub

    Public Sub New(ByVal Name As String, ByVal ParentObject As IBusinessObject)
      MyBase.New(Name, ParentObject)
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

#Region "Methods"
    ''' <summary>
    ''' Renumbering after every removal keeps SortOrder at 1..Count, the range ValidateSortNumber
    ''' accepts. For example, removing SortOrder 2 from 1,2,3 leaves 1,3, which becomes 1,2.
    ''' </summary>
    Protected Overrides Sub RemoveItem(ByVal index As Integer)
      MyBase.RemoveItem(index)

      ReSetSortNumberForCategories()
    End Sub
    ''' <summary>
    ''' Sorting first makes the list position match the old relative order, so assigning index + 1
    ''' closes the gaps without reordering items.
    ''' </summary>
    Private Sub ReSetSortNumberForCategories()
      'code to resort the SortOrder if the categories are Trimmed or Reset
      Me.Sort("SortOrder", ListSortDirection.Ascending)
      For i As Integer = 0 To Me.Count - 1
        Me(i).SortOrder = i + 1
      Next

    End Sub
    Protected Overridable Sub FillRegistrationCategoriesForCurrentOrganization(ByVal ForceFill As Boolean, ByVal ResetFilter As Boolean)
      ' A forced reload clears the previous filter first, so only the organization conditions
      ' added below apply.
      If ResetFilter Then
        Me.Filter.Reset()
      End If
      'Add our filters so that only the Registration Categories for the current organization 
      'are returned.
      Me.Filter.Add("OrganizationId", BusinessContext.OrgId)
      Me.Filter.Add("OrganizationUnitId", BusinessContext.OrgUnitId)
      Me.FillMode = CollectionFillModeEnum.ExactQueryDeferred
      If ForceFill Then
        Me.Fill(False, True, False)
      Else
        Me.Fill()
      End If
      ' Sorting after the fill makes index order match ascending SortOrder, which
      ' ReSetSortNumberForCategories and the helper's range checks assume.
      Me.Sort("SortOrder", ListSortDirection.Ascending)
    End Sub

#End Region

#Region "Event Handlers"
    ''' <summary>
    ''' Handles AfterCollectionReset
    ''' </summary>
    Private Sub RegistrationCategories_AfterCollectionReset() Handles MyBase.AfterCollectionReset
      ' After a reset, the collection refills from the data source for the current organization,
      ' with its filter rebuilt.
      FillRegistrationCategoriesForCurrentOrganization(True, True)
    End Sub

#End Region
  End Class

  ''' <summary>
  ''' Reorders one definition within its container and serves shared lookups of definitions,
  ''' criteria, period and customer qualification.
  ''' </summary>
  <Serializable()>
  Public Class RegistrationCategoryHelper

#Region "Member Variables"
    ''' <summary>
    ''' Both fields are set by MoveSortOrder. MoveSortOrderUp and MoveSortOrderDown read them, so
    ''' callers that use those methods directly must set both properties first.
    ''' </summary>
    Private _RegCategoryDefinitions As IUserDefinedRegCategoryDefinitions
    Private _RegCategoryDefinition As IUserDefinedRegCategoryDefinition
#End Region

#Region "Constructors"

#End Region

#Region "Properties"
    Public Property RegCategoryDefinitions As IUserDefinedRegCategoryDefinitions
      Get
        Return _RegCategoryDefinitions
      End Get
      Set(ByVal value As IUserDefinedRegCategoryDefinitions)
        _RegCategoryDefinitions = value
      End Set
    End Property

    Public Property RegCategoryDefinition As IUserDefinedRegCategoryDefinition
      Get
        Return _RegCategoryDefinition
      End Get
      Set(ByVal value As IUserDefinedRegCategoryDefinition)
        _RegCategoryDefinition = value
      End Set
    End Property

#End Region

    ''' <summary>
    ''' Picks the direction by comparing positions. For example, moving SortOrder 4 to 2 calls
    ''' MoveSortOrderUp(2): items at 2 and 3 become 3 and 4, and the moved item becomes 2. The
    ''' owning collection is taken from the definition's Container.
    ''' </summary>
    Public Sub MoveSortOrder(ByVal MoveTo As Integer, ByVal oRegCategoryDefinition As IUserDefinedRegCategoryDefinition)
      RegCategoryDefinitions = DirectCast(oRegCategoryDefinition.Container, IUserDefinedRegCategoryDefinitions)
      RegCategoryDefinition = oRegCategoryDefinition

      If RegCategoryDefinition.SortOrder > MoveTo Then
        MoveSortOrderUp(MoveTo)
      ElseIf RegCategoryDefinition.SortOrder < MoveTo Then
        MoveSortOrderDown(MoveTo)
      Else
        RegCategoryDefinition.SortOrder = MoveTo
      End If
    End Sub

    Public Sub MoveSortOrderUp(Optional ByVal ChangeSortNumber As Integer = -1)

      ' The old position is captured before any item changes, because it bounds the range of items
      ' to shift.
      Dim RowSortNumber As Integer = RegCategoryDefinition.SortOrder

      ' The default of -1 means one step up. At position 1 it stays -1, so validation fails and an
      ' issue is logged instead of a move.
      If ChangeSortNumber = -1 AndAlso RegCategoryDefinition.SortOrder <> 1 Then
        ChangeSortNumber = RegCategoryDefinition.SortOrder - 1
      End If

      ' Validating before the loop leaves every item untouched when the target is out of range.
      If Not ValidateSortNumber(ChangeSortNumber) Then
        Return
      End If

      For I As Integer = 0 To RegCategoryDefinitions.Count - 1

        Dim CurCategory As IUserDefinedRegCategoryDefinition = RegCategoryDefinitions(I)
        If RegCategoryDefinition.UniqueKey <> CurCategory.UniqueKey Then

          ' Only items from the target up to, but not including, the old position move down one
          ' place, which frees the target slot.
          If CurCategory.SortOrder < RowSortNumber AndAlso CurCategory.SortOrder >= ChangeSortNumber Then
            CurCategory.SortOrder += 1
          End If

        End If

        CurCategory = Nothing
      Next

      ' A single-item collection is always pinned to 1.
      If RegCategoryDefinitions.Count = 1 Then
        RegCategoryDefinition.SortOrder = 1
      Else
        RegCategoryDefinition.SortOrder = ChangeSortNumber
      End If
    End Sub
    Public Sub MoveSortOrderDown(Optional ByVal ChangeSortNumber As Integer = -1)

      Dim RowSortNumber As Integer = RegCategoryDefinition.SortOrder


      ' The default of -1 means one step down. At the last position it stays -1 and fails
      ' validation.
      If ChangeSortNumber = -1 AndAlso RegCategoryDefinition.SortOrder <> RegCategoryDefinitions.Count Then
        ChangeSortNumber = RegCategoryDefinition.SortOrder + 1
      End If

      If Not ValidateSortNumber(ChangeSortNumber) Then
        Return
      End If

      For I As Integer = 0 To RegCategoryDefinitions.Count - 1

        Dim CurRegistrationCategory As IUserDefinedRegCategoryDefinition = RegCategoryDefinitions(I)
        If RegCategoryDefinition.UniqueKey <> CurRegistrationCategory.UniqueKey Then
          ' Items after the old position, up to and including the target, shift up. For example,
          ' moving 2 to 4 turns items 3 and 4 into 2 and 3.
          If CurRegistrationCategory.SortOrder > RowSortNumber AndAlso CurRegistrationCategory.SortOrder <= ChangeSortNumber Then
            CurRegistrationCategory.SortOrder -= 1
          End If
        End If

        CurRegistrationCategory = Nothing
      Next

      If RegCategoryDefinitions.Count = 1 Then
        RegCategoryDefinition.SortOrder = 1
      Else
        RegCategoryDefinition.SortOrder = ChangeSortNumber
      End If

    End Sub

    ''' <summary>
    ''' Accepts only 1..Count. A rejected number adds an InvalidSortNumberIssue for the moved
    ''' definition. An accepted one removes any earlier issue under the same key, so a later valid
    ''' move clears a previous failure.
    ''' </summary>
    Private Function ValidateSortNumber(ByVal SortNumber As Integer) As Boolean

      If SortNumber > RegCategoryDefinitions.Count OrElse SortNumber < 1 Then
        RegCategoryDefinitions.ValidationIssues.Add(New InvalidSortNumberIssue(RegCategoryDefinition, CStr(SortNumber)))
        Return False
      End If

      Dim Key As String = InvalidSortNumberIssue.GetKey(RegCategoryDefinition)
      If RegCategoryDefinitions.ValidationIssues.Contains(Key) Then
        RegCategoryDefinitions.ValidationIssues.Remove(Key)
      End If

      Return True
    End Function

    ''' <summary>
    ''' Returns "category,description" from the first qualifying row, or a fixed message when the
    ''' procedure returns Nothing.
    ''' </summary>
    Public Function CreateOrUpdateCustomerRegistrationCategory(ByVal oCustomer As Customer) As String
      Dim RegistraionCategoryDescription As String = String.Empty
      Dim dsQualifiedRegistrationCategory As DataSet = GetQualifiedCustomerRegistrationCategory(oCustomer)

      If Not dsQualifiedRegistrationCategory Is Nothing AndAlso dsQualifiedRegistrationCategory.Tables(0).Rows.Count > 0 Then
        RegistraionCategoryDescription = String.Concat(dsQualifiedRegistrationCategory.Tables(0).Rows(0)("REGISTRATION_CATEGORY"), ",", dsQualifiedRegistrationCategory.Tables(0).Rows(0)("CATEGORY_DESCRIPTION"))
      Else
        RegistraionCategoryDescription = "Not qualified for any registration category"
      End If
      Return RegistraionCategoryDescription
    End Function

    ''' <summary>
    ''' Returns the start and end period values as strings, each empty when its parameter row is
    ''' absent. If a name repeats, the last row read wins.
    ''' </summary>
    Shared Function GetRegistrationCategoryPeriod() As Tuple(Of String, String)
      Dim dsRegistrationCategoryPeriod As DataSet
      Dim SimpleRequest As SimpleRequest
      Dim SDate As String, EDate As String
      Dim oRow As DataRow
      SyncLock SyncRoot

        SimpleRequest = Nothing
        dsRegistrationCategoryPeriod = Nothing
        SDate = String.Empty
        EDate = String.Empty
        ' The LIKE pattern may match more parameters than needed; the loop copies only the two
        ' exact names.
        SimpleRequest = New SimpleRequest("APP_PARAM", " SELECT PARAMETER_VALUE,PARAMETER_NAME FROM APP_PARAMETER WHERE PARAMETER_NAME Like '%USR_REG_CATEGORY_%' ")
        dsRegistrationCategoryPeriod = ReturnDataTableQuery(SimpleRequest)

        If (Not dsRegistrationCategoryPeriod Is Nothing) AndAlso (dsRegistrationCategoryPeriod.Tables(0).Rows.Count > 0) Then
          For Each oRow In dsRegistrationCategoryPeriod.Tables(0).Rows
            If oRow("PARAMETER_NAME").ToString() = "USR_REG_CATEGORY_START_PERIOD" Then
              SDate = oRow("PARAMETER_VALUE").ToString()
            End If
            If oRow("PARAMETER_NAME").ToString() = "USR_REG_CATEGORY_END_PERIOD" Then
              EDate = oRow("PARAMETER_VALUE").ToString()
            End If
          Next
        End If
        Return New Tuple(Of String, String)(SDate, EDate)
      End SyncLock
    End Function

    ''' <summary>
    ''' Returns the unpacked DataSet from App.GetData. Exceptions propagate after the Finally block
    ''' runs.
    ''' </summary>
    Private Shared Function ReturnDataTableQuery(pSelectRequest As SimpleRequest) As DataSet


      Dim oResultSet As CALNENIX.Interfaces.IResultSet = Nothing
      Dim oRequestSet As RequestSet = Nothing
      Dim dstTempDataSet As DataSet
      Try

        oRequestSet = New RequestSet()
        oResultSet = App.GetData(pSelectRequest)
        dstTempDataSet = oResultSet.Unpack

      Finally

        If Not oRequestSet Is Nothing Then

          oRequestSet.Clear()
          oRequestSet = Nothing

        End If

      End Try


      Return dstTempDataSet

    End Function

    Private Function GetQualifiedCustomerRegistrationCategory(ByVal oCustomer As Customer) As DataSet

      ' The procedure receives the customer's org unit, master and sub customer ids, and a
      ' test-mode flag fixed to "Y".
      Dim ocustomerdataSR As IStoredProcedureRequest = New StoredProcedureRequest("usp_UserGetQualifiedRegistrationCategory")

      '-------------------------------------------------------
      ' Add parameters depending on the Stored Procedure
      '-----------------------------------------------------
      Dim parameters As IStoredProcedureParameterItems = ocustomerdataSR.InvocationParameters

      parameters.Add(New StoredProcedureParameterItem("ip_org_unit_id", oCustomer.BusinessContext.OrgUnitId,
                                                      ParameterDirection.Input))
      parameters.Add(New StoredProcedureParameterItem("ip_master_customer_id", oCustomer.MasterCustomerId,
                                                      ParameterDirection.Input))
      parameters.Add(New StoredProcedureParameterItem("ip_sub_customer_id", oCustomer.SubCustomerId,
                                                           ParameterDirection.Input))
      parameters.Add(New StoredProcedureParameterItem("ip_IsTestMode", "Y",
                                                           ParameterDirection.Input))

      ' Only the local reference is dropped; the items stay in the request's InvocationParameters.
      parameters = Nothing

      Dim oResults As IQueryResult = App.Execute(ocustomerdataSR)

      ' Returns Nothing both on failure and on an empty first table, so callers need only a
      ' Nothing check.
      If oResults.Success AndAlso oResults.DataSet.Tables(0).Rows.Count > 0 Then

        Return oResults.DataSet
      Else
        Return Nothing
      End If

    End Function

    ''' <summary>
    ''' Builds the shared collection once under SyncRoot. The first caller's OrgId and OrgUnitId
    ''' become its filter, and later calls return that same instance whatever context they pass.
    ''' </summary>
    Public Shared Function RegistrationDefinitions(ByVal BusinessContext As BusinessContext) As IUserDefinedRegCategoryDefinitions

      SyncLock SyncRoot

        If _RegistrationDefinitions Is Nothing Then

          _RegistrationDefinitions = CType(GetCollection(BusinessContext.OrgId, BusinessContext.OrgUnitId, NamespaceEnum.UserDefinedInfo, "UserDefinedRegCategoryDefinitions"), IUserDefinedRegCategoryDefinitions)
          _RegistrationDefinitions.Filter.Add("OrganizationId", BusinessContext.OrgId)
          _RegistrationDefinitions.Filter.Add("OrganizationUnitId", BusinessContext.OrgUnitId)
          _RegistrationDefinitions.Fill()
        End If

        Return _RegistrationDefinitions

      End SyncLock

    End Function
    ''' <summary>
    ''' One lock guards all shared caches. SyncLock is re-entrant on the same thread, so
    ''' SortPriority can call RegistrationDefinitions while holding it.
    ''' </summary>
    Public Shared ReadOnly Property SyncRoot() As Object
      Get
        Return _SyncRoot

      End Get
    End Property

    ''' <summary>
    ''' Cached on the same pattern as RegistrationDefinitions: filtered and filled once, then
    ''' reused.
    ''' </summary>
    Public Shared Function RegistrationDefinitionCriterias(ByVal BusinessContext As BusinessContext) As IUserDefinedRegCategoryDefinitionCriterias

      SyncLock SyncRoot
        If _RegistrationDefinitionCriterias Is Nothing Then

          _RegistrationDefinitionCriterias = CType(GetCollection(BusinessContext.OrgId, BusinessContext.OrgUnitId, NamespaceEnum.UserDefinedInfo, "UserDefinedRegCategoryDefinitionCriterias"), IUserDefinedRegCategoryDefinitionCriterias)
          _RegistrationDefinitionCriterias.Filter.Add("OrganizationId", BusinessContext.OrgId)
          _RegistrationDefinitionCriterias.Filter.Add("OrganizationUnitId", BusinessContext.OrgUnitId)
          _RegistrationDefinitionCriterias.Fill()
        End If

        Return _RegistrationDefinitionCriterias

      End SyncLock

    End Function
    ''' <summary>
    ''' Returns the SortOrder of the definition whose RegistrationCategory equals RegCategory, or 0
    ''' when the collection is empty or has no match.
    ''' </summary>
    Shared Function SortPriority(ByVal BusinessContext As BusinessContext, ByVal RegCategory As String) As Integer

      SyncLock SyncRoot
        Dim intSortOrder As Integer = 0
        Dim oQualifyingRegCategory As IUserDefinedRegCategoryDefinition
        ' The value is typed Object, so Count and FindObject are resolved by late binding at run
        ' time.
        Dim oRegDefTemplate As Object = RegistrationDefinitions(BusinessContext)

        If oRegDefTemplate.Count > 0 Then
          oQualifyingRegCategory = CType(oRegDefTemplate.FindObject("RegistrationCategory", RegCategory), IUserDefinedRegCategoryDefinition)
          If Not oQualifyingRegCategory Is Nothing Then
            intSortOrder = oQualifyingRegCategory.SortOrder
          End If
        End If

        Return intSortOrder

      End SyncLock


    End Function

#Region "Member variables"
    Private Shared _RegistrationDefinitions As IUserDefinedRegCategoryDefinitions
    Private Shared _RegistrationDefinitionCriterias As IUserDefinedRegCategoryDefinitionCriterias
    Private Shared _SyncRoot As Object = New Object()
    Private Shared _BusinessContext As BusinessContext

#End Region
  End Class

End Namespace
