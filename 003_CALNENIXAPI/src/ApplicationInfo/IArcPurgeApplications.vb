' Declares the typed collection of IArcPurgeApplication items over IBusinessObjectCollection, with
' indexed access, creation, add, remove and a Fill keyed by application name.
Option Explicit On
Option Strict On

Namespace ApplicationInfo
	''' <summary>
	''' Business collection of IArcPurgeApplication objects
	''' </summary>
	''' <remarks>
	''' </remarks>
	''' <history>
	''' Created
	''' </history>
    Public Interface IArcPurgeApplications
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IArcPurgeApplication
        Function CreateNew() As IArcPurgeApplication
        Function AddNew() As IArcPurgeApplication
        Function Add(ByVal Item As IArcPurgeApplication) As Integer
        Sub Remove(ByVal Item As IArcPurgeApplication)
        ''' <summary>
        ''' The Fill parameter shares its name and String type with
        ''' IArcPurgeApplication.ApplicationName.
        ''' </summary>
        Sub Fill(ByVal ApplicationName As String)

    End Interface

End Namespace
