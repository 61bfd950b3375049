' Declares the typed collection contract for standard letters, extending the core business
' collection with indexed access, creation, adding, removing and a Fill taking letter,
' organization and organization unit identifiers.
Option Explicit On
Option Strict On

Namespace ApplicationInfo
    ''' <summary>
    ''' Business collection of ApplicationStandardLetter objects
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    ''' <history>
    ''' 	6/4/2019	Created
    ''' </history>
    Public Interface IApplicationStandardLetters
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IApplicationStandardLetter
        Function CreateNew() As IApplicationStandardLetter
        Function AddNew() As IApplicationStandardLetter
        Function Add(ByVal Item As IApplicationStandardLetter) As Integer
        Sub Remove(ByVal Item As IApplicationStandardLetter)
        ''' <summary>
        ''' Unlike the single Long id taken by the SF map collection's Fill, this Fill takes three
        ''' String identifiers.
        ''' </summary>
        Sub Fill(ByVal LetterId As String, ByVal OrganizationId As String, ByVal OrganizationUnitId As String)

    End Interface

End Namespace
