' One recognition level an award can grant. It has a level code, description, Decimal awarded
' amount, Int32 quantity, sort order and comments. DeleteRecognitionLevel is declared on the item
' itself, not on the collection.
#Region " Imports "

Imports CALNENIX.API.Core

#End Region

Namespace AwardInfo
#Region " IAwardProgramRecognition "

    Public Interface IAwardProgramRecognition : Inherits IBusinessObject

        Property OrganizationId As String

        Property OrganizationUnitId As String

        Property AwardRecognitionId As Int64

        Property AwardId As Int64

        Property RecognitionLevelCode As ICode

        Property RecognitionLevelCodeString As String

        Property Description As String

        ''' <summary>
        ''' Decimal money amount; AwardQuantity below is a separate Int32 count.
        ''' </summary>
        Property AwardedAmount As Decimal

        ReadOnly Property AddedBy As String

        ReadOnly Property AddedOn As DateTime

        ReadOnly Property ChangedBy As String

        ReadOnly Property ChangedOn As DateTime
        ReadOnly Property ConcurrencyId As Int64

        Property Comments As String

        Property AwardQuantity As Int32

        Property SortOrder As Int32

        ''' <summary>
        ''' Parameterless Sub on the item, distinct from Remove on IAwardProgramRecognitions.
        ''' </summary>
        Sub DeleteRecognitionLevel()

    End Interface

#End Region

End Namespace
