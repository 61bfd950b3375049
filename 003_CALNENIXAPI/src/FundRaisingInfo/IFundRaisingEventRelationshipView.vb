' Declares a read-only relationship row between a registrant and a related person, with name
' parts, a relationship type, relationship and reciprocal codes, and an event name.
Imports CALNENIX.API.Core

Namespace FundRaisingInfo
    Public Interface IFundRaisingEventRelationshipView
        Inherits IBusinessObject

#Region " Properties "

        ''' <summary>
        ''' Both registrant ids are Strings here, unlike the Long FundRaisingEventRegistrantId used
        ''' elsewhere, so a Long id must be turned into text to match them.
        ''' </summary>
        ReadOnly Property RegistrantId() As String
        ReadOnly Property RelatedRegistrantId() As String
        ReadOnly Property RelatedCustomerId() As String
        ReadOnly Property RelatedSubId() As Integer
        ReadOnly Property FamilyMemberName() As String
        ReadOnly Property NamePrefix() As String
        ReadOnly Property FirstName() As String
        ReadOnly Property MiddleName() As String
        ReadOnly Property LastName() As String
        ReadOnly Property RelationshipType() As String
        ReadOnly Property RelationshipCode() As String
        ReadOnly Property ReciprocalCode() As String
        ReadOnly Property EventName() As String
#End Region 'Properties

    End Interface

End Namespace
