' Declares the collection of recognition structures with an Integer-indexed ItemById and
' CreateNew, AddNew, Add and Remove members. Fill is keyed by organization, unit and structure
' string, the same three values that IFundRaisingRecognitionLevels.Fill starts with.
Imports CALNENIX.API.Core

Namespace FundRaisingInfo


  Public Interface IFundRaisingRecognitionStructures
    Inherits IBusinessObjectCollection

    Default ReadOnly Property ItemById(nIndex As Integer) As IFundRaisingRecognitionStructure
    Function CreateNew() As IFundRaisingRecognitionStructure
    Function AddNew() As IFundRaisingRecognitionStructure
    Overloads Function Add(Item As IFundRaisingRecognitionStructure) As Integer
    Overloads Sub Remove(Item As IFundRaisingRecognitionStructure)

    Sub Fill(
     OrganizationId As String,
     OrganizationUnitId As String,
     RecognitionStructure As String
)

  End Interface

End Namespace
