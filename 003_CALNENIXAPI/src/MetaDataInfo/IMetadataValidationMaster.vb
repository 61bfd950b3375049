' Business object for one validation definition, carrying codes in ICode and string form,
' descriptive and generated SQL text, a decimal low and high range, audit stamps and a submitted
' flag.
Imports CALNENIX.API.Core

Namespace MetaDataInfo
	Public Interface IMetadataValidationMaster
		Inherits IBusinessObject

		Property ValidationCode() As ICode
		Property ValidationCodeString() As String
		Property ValidationDescription() As String
		Property TableViewName() As String
		Property ValidationTypeCode() As ICode
		Property ValidationTypeCodeString() As String
		Property GeneratedSql() As String
		Property RangeLow() As Decimal
		Property RangeHigh() As Decimal
		ReadOnly Property AddedBy() As String
		ReadOnly Property AddedOn() As Date
		ReadOnly Property ChangedBy() As String
		ReadOnly Property ChangedOn() As Date
		ReadOnly Property ConcurrencyId() As Long
		''' <summary>
		''' Displays and Querys are read-only references, so callers edit the children through those
		''' collections' own Add and Remove instead of assigning new collections.
		''' </summary>
		ReadOnly Property Displays() As IMetadataValidationDisplays
		ReadOnly Property Querys() As IMetadataValidationQuerys
		Property SubmittedFlag() As Boolean

	End Interface
End Namespace
