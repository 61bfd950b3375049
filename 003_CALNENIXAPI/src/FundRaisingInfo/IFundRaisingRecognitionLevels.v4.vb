' Declares the collection of recognition levels with an Integer-indexed ItemById and CreateNew,
' AddNew, Add and Remove members. Fill takes five strings in order: organization, unit, structure,
' customer type code and level code.
Imports CALNENIX.API.Core

Namespace FundRaisingInfo


  Public Interface IFundRaisingRecognitionLevels
    Inherits IBusinessObjectCollection

    Default ReadOnly Property ItemById(nIndex As Integer) As IFundRaisingRecognitionLevel
    Function CreateNew() As IFundRaisingRecognitionLevel
    Function AddNew() As IFundRaisingRecognitionLevel
    Overloads Function Add(Item As IFundRaisingRecognitionLevel) As Integer
    Overloads Sub Remove(Item As IFundRaisingRecognitionLevel)

    Sub Fill(
     OrganizationId As String,
     OrganizationUnitId As String,
     RecognitionStructure As String,
     CustomerTypeCode As String,
     RecognitionLevelCode As String
)

  End Interface

End Namespace
