' Declares the collection of fund raising appeals, filled by OrganizationId, OrganizationUnitId
' and Appeal, the key properties of IFundRaisingAppeal.
Imports CALNENIX.API.Core

Namespace FundRaisingInfo
    Public Interface IFundRaisingAppeals
        Inherits IBusinessObjectCollection

        ''' <summary>
        ''' Shadows hides every inherited member named Item or AddNew, whatever its parameters.
        ''' Overloads on Add and Remove hides only the inherited member with the same signature.
        ''' </summary>
        Shadows ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingAppeal
        Function CreateNew() As IFundRaisingAppeal
        Shadows Function AddNew() As IFundRaisingAppeal
        Overloads Function Add(ByVal Item As IFundRaisingAppeal) As Integer
        Overloads Sub Remove(ByVal Item As IFundRaisingAppeal)

        Overloads Sub Fill(ByVal OrganizationId As String, _
                           ByVal OrganizationUnitId As String, _
                           ByVal Appeal As String)

    End Interface

End Namespace
