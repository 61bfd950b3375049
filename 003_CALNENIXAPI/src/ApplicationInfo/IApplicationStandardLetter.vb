' Declares the contract for a standard letter record: descriptive and flag properties, read-only
' audit and concurrency fields, and code properties paired with String forms. It also declares
' three file operations: preview download, server upload and server delete. Callers see only these
' members; the class that implements them decides how they behave.
Option Explicit On
Option Strict On

Namespace ApplicationInfo

	''' <summary>
	''' Interface definition For ApplicationStandardLetter
	''' </summary>
	''' <remarks>
	''' </remarks>
    Public Interface IApplicationStandardLetter
        Inherits CALNENIX.API.Core.IBusinessObject

        Property LetterTypeCode() As CALNENIX.API.Core.ICode           'will only have values for Subsystem = C=M,F=M,G=M 
        Property LetterTypeCodeString() As String
        Property FileName() As String
        Property LetterDescription() As String
        Property ActiveFlag() As Boolean
        Property PersonalizedFlag() As Boolean
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ''' <summary>
        ''' ConcurrencyId is read-only here, so code working through this interface can read it but
        ''' never assign it.
        ''' </summary>
        ReadOnly Property ConcurrencyId As Long
        ReadOnly Property CustomerActivities As CALNENIX.API.CustomerInfo.ICustomerActivities
        Property LetterId As String
        Property ViewName() As CALNENIX.API.Core.ICode
        Property ViewNameString() As String
        ReadOnly Property CanChangeFile() As Boolean
        Property OrganizationUnitId() As String
        Property OrganizationId() As String
        Property Subsystem As CALNENIX.API.Core.ICode
        Property SubsystemString As String
        Property UpdateLastUsedAcsFlag As Boolean
        Property FullLocalPath As String

        ''' <summary>
        ''' DowloadFileForPreview returns a String, while the two file methods below return Boolean.
        ''' Keep the spelling as it stands when calling, since the member name is part of the
        ''' interface.
        ''' </summary>
        Function DowloadFileForPreview() As String
        Function DeleteFileFromServer() As Boolean
        Function UploadFileOnTheServer() As Boolean
    End Interface

End Namespace
