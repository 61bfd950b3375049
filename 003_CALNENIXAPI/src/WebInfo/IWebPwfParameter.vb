' Settable name and value parameter record with a description and SystemFlag; audit and
' concurrency data are read-only.
Imports CALNENIX.API.Core

Namespace WebInfo

Public Interface IWebPwfParameter
	Inherits IBusinessObject

#Region " Properties "
    Property ParameterId() As Long
    Property ParameterName() As String
    Property ParameterValue() As String
    Property ParameterDescription() As String
	ReadOnly Property AddedBy() As String
	ReadOnly Property AddedOn() As Date
	ReadOnly Property ChangedBy() As String
	ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Long
    Property SystemFlag() As Boolean
#End Region

End Interface

End Namespace
