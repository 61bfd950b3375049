' Declares the typed collection of IApplicationType items over IBusinessObjectCollection, with
' indexed access, creation, add, remove and a Fill taking subsystem and type.
Option Explicit On
Option Strict On

Namespace ApplicationInfo
	''' <summary>
	''' Business collection of IApplicationType objects
	''' </summary>
	''' <remarks>
	''' </remarks>
	''' <history>
	''' 	9/12/2006	Created
	''' </history>
    Public Interface IApplicationTypes
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IApplicationType
        Function CreateNew() As IApplicationType
        Function AddNew() As IApplicationType
        Function Add(ByVal Item As IApplicationType) As Integer
        Sub Remove(ByVal Item As IApplicationType)
        ''' <summary>
        ''' Fill takes Subsystem as a String, while IApplicationType exposes Subsystem both as an
        ''' ICode and as SubsystemString.
        ''' </summary>
        Sub Fill(ByVal Subsystem As String, ByVal Type As String)

    End Interface

End Namespace
