' Declares the typed collection of IApplicationSubsystem items over IBusinessObjectCollection,
' with indexed access, creation, add, remove and a Fill keyed by a single subsystem String.
Option Explicit On
Option Strict On

Namespace ApplicationInfo
	''' <summary>
	''' Business collection of IApplicationSubsystem objects
	''' </summary>
	''' <remarks>
	''' </remarks>
	''' <history>
	''' 	9/12/2006	Created
	''' </history>
    Public Interface IApplicationSubsystems
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

        ''' <summary>
        ''' Item is the Default property, so subsystems(i) reads the same as subsystems.Item(i).
        ''' </summary>
        Default ReadOnly Property Item(ByVal nIndex As Integer) As IApplicationSubsystem
        Function CreateNew() As IApplicationSubsystem
        Function AddNew() As IApplicationSubsystem
        Function Add(ByVal Item As IApplicationSubsystem) As Integer
        Sub Remove(ByVal Item As IApplicationSubsystem)
        Sub Fill(ByVal Subsystem As String)

    End Interface

End Namespace
