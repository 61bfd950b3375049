' Declares a record that ties a CE credit type to a state within one organization and organization
' unit, plus a typed collection. The collection's Fill takes the organization pair, credit type,
' country and state as strings.
Imports CALNENIX.API.Core

Namespace TranscriptInfo
    Public Interface ITranscriptCETypeMapping
        Inherits IBusinessObject
        Property OrganizationId As String
        Property OrganizationUnitId As String
        Property CECreditTypeCode As ICode
        Property CECreditTypeCodeString As String
        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn As Date
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn As Date
        ReadOnly Property ConcurrencyId As Long
        Property StateCode As ICode
        Property StateCodeString As String
        ''' <summary>
        ''' CountryCode is a read-only plain String with no ICode partner, so callers cannot set it
        ''' here even though Fill accepts it.
        ''' </summary>
        ReadOnly Property CountryCode As String
    End Interface

    Public Interface ITranscriptCETypeMappings
        Inherits IBusinessObjectCollection
        Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As ITranscriptCETypeMapping

        Function CreateNew() As ITranscriptCETypeMapping
        Function AddNew() As ITranscriptCETypeMapping
        Overloads Function Add(ByVal Item As ITranscriptCETypeMapping) As Integer
        Overloads Sub Remove(ByVal Item As ITranscriptCETypeMapping)

        ''' <summary>
        ''' Country comes before state, matching a country-then-state lookup order.
        ''' </summary>
        Overloads Sub Fill(ByVal OrganizationId As String,
            ByVal OrganizationUnitId As String,
            ByVal CECreditTypeCode As String,
            ByVal CountryCode As String,
            ByVal StateCode As String
        )

    End Interface

End Namespace
