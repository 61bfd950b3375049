' Declares the view of a membership product offered for joining: product identifiers, names, web
' descriptions, images, currency lock and questionnaire title. ProductId, the image file names,
' LanguageShort and QuestionnaireTitle are writable. UniqueId is get-only.
Option Strict Off
Imports CALNENIX.API.Core

Namespace WebInfo

    ''' <summary>
    ''' IWebMembershipJoinProductsView Interface
    ''' </summary>
    Public Interface IWebMembershipJoinProductsView
        Inherits IBusinessObject

        Property ProductId() As Long
        ReadOnly Property OrganizationId() As String
        ReadOnly Property OrganizationUnitId() As String
        ReadOnly Property ProductCode() As String
        ReadOnly Property ShortName() As String
        ReadOnly Property WebShortDescription() As String
        ReadOnly Property WebLongDescription() As String
        Property SmallImageFileName() As String
        Property LargeImageFileName() As String
        Property LanguageShort() As String
        ''' <summary>
        ''' UniqueId is a get-only Long distinct from ProductId, and it is the value the list's Fill
        ''' takes.
        ''' </summary>
        ReadOnly Property UniqueId() As Long
        ReadOnly Property LockedForCurrency() As String
        ReadOnly Property AddToCartFlag() As Boolean
        Property QuestionnaireTitle() As String

    End Interface

End Namespace
