Imports System.ComponentModel
Imports CALNENIX.API.Core.Extensions
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.Validation

Namespace UserDefinedInfo
<Serializable()>
Partial Public Class UserDefinedRegistrationCategory
    Inherits User.UserDefinedInfo.UserDefinedRegistrationCategory

    Private _RegistrationCriterias As User.UserDefinedInfo.IUserDefinedRegCategoryDefinitionCriterias

#Region "constructors"
    ' Deserializing constructor.
    Public Sub New(info As Runtime.Serialization.SerializationInfo, context As Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)
    End Sub
    ' New object constructor.
    Public Sub New()
        MyBase.New
    End Sub
    ' New item in list constructor.
    Public Sub New(Container As IBusinessObjectCollection)
        MyBase.New(Container)
    End Sub
    ' /////////////////////////////////////////////////////////
    ' //  o r m   m a p   c o n s t r u c t o r s            //
    ' /////////////////////////////////////////////////////////
    Public Sub New(Container As IBusinessObjectCollection, Row As DataRow)
        MyBase.New(Container, Row)
    End Sub

    ' ////////////////////////////////////////////////////////////
    ' //  g e n e r a t e d   f i e l d   c o n s t r u c t o r  //
    ' ////////////////////////////////////////////////////////////
    Public Sub New(Schema As ISchema)
        MyBase.New(Schema)
    End Sub
#End Region

    ''' <summary>
    ''' The base checks run first. This Assert then raises or clears the multiple-manual-category
    ''' issue, so revalidating after a correction removes the earlier error. The delete issue a read
    ''' of CanDelete filed is cleared, so it does not keep the object invalid.
    ''' </summary>
    Public Overrides Sub Validate()
        MyBase.Validate()
        MultipleManualRegistrationCateoryIssue.Assert(IsMultipleManualCategoriesExists(), Me)
        InvalidRegistrationCategoryDeleteIssue.Assert(False, Me)
    End Sub

#Region "get/set"
    Public Overrides Property RegistrationCategory As String
        Get
            Return MyBase.RegistrationCategory
        End Get
        Set(value As String)
            MyBase.RegistrationCategory = value
            ' Cleared on every set, so a value that was rejected earlier stops reporting once a
            ' valid one is assigned.
            InvalidRegistrationCategoryIssue.Assert(False, Me) 'reset by default
            ' A category is valid only when the registration definitions for this business context
            ' hold a row with that same category.
            If RegistrationCategoryValid(value) = False Then
                InvalidRegistrationCategoryIssue.Assert(True, Me)
                ' The rejected value has already been written to the base. It is nulled and the
                ' change announced again, so bound controls show an empty field.
                SetNull("RegistrationCategory")
                NotifyPropertyChanged("RegistrationCategory")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Reading this property has a side effect: on a system-set row (ManualFlag False) it adds the
    ''' delete issue, under one key however often it is read. Validate removes it again.
    ''' </summary>
    Public Overrides ReadOnly Property CanDelete As Boolean
        Get
            If ManualFlag = False Then
                InvalidRegistrationCategoryDeleteIssue.Assert(True, Me)
                Return False
            Else
                Return True
            End If

        End Get
    End Property

#End Region

#Region "methods"
    ''' <summary>
    ''' Defaults for a new row. Rows built here are always manual, so CanDelete returns True for
    ''' them.
    ''' </summary>
    Protected Overrides Sub BuildRow()
        MyBase.BuildRow()
        'Start Edit BeginDate 
        Me.BeginDate = Global.App.ServerDateTime.Date
        'End Edit BeginDate 
        'Start Edit ManualFlag 
        ManualFlag = True
        'End Edit ManualFlag 

        Dim oDateRange As Tuple(Of String, String) = RegistrationCategoryHelper.GetRegistrationCategoryPeriod()
        ' An empty period start keeps the server date as BeginDate, and an empty period end leaves
        ' EndDate as built. Non-empty values go through CDate, so a string that is not a date
        ' throws InvalidCastException.
        If oDateRange.Item1.Length > 0 Then
            'Start Edit BeginDate 
            Me.BeginDate = CDate(oDateRange.Item1)
            'End Edit BeginDate 
        End If
        If oDateRange.Item2.Length > 0 Then
            'Start Edit EndDate 
            Me.EndDate = CDate(oDateRange.Item2)
            'End Edit EndDate 
        End If
    End Sub

    Private Function RegistrationCategoryValid(RegCategory As String) As Boolean
        Return Not CType(RegistrationCategoryHelper.RegistrationDefinitions(Me.BusinessContext), IBusinessObjectCollection).FindObject("RegistrationCategory", RegCategory) Is Nothing
    End Function

    Private Function IsIssueAlreadyAdded() As Boolean
        If ValidationIssues.Count > 0 Then
            Dim l As IEnumerable = From oIssue As MultipleManualRegistrationCateoryIssue In ValidationIssues Select oIssue
            If l.Cast(Of MultipleManualRegistrationCateoryIssue)().Count > 0 Then
                Return True
            End If
        End If
        Return False
    End Function

#End Region
End Class
End Namespace
