' Declares the typed collection of IApplicationSubcode items over IBusinessObjectCollection, with
' indexed access, creation, add, remove and a Fill taking subsystem, type, code and subcode.
Option Explicit On
Option Strict On

Namespace ApplicationInfo
	''' <summary>
	''' Business collection of IApplicationSubcode objects
	''' </summary>
	''' <remarks>
	''' </remarks>
	''' <history>
	''' 	9/12/2006	Created
	''' </history>
    Public Interface IApplicationSubcodes
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IApplicationSubcode
        Function CreateNew() As IApplicationSubcode
        Function AddNew() As IApplicationSubcode
        Function Add(ByVal Item As IApplicationSubcode) As Integer
        Sub Remove(ByVal Item As IApplicationSubcode)
        ''' <summary>
        ''' Fill's four String parameters follow the order in which IApplicationSubcode declares the
        ''' matching properties: Subsystem, Type, Code, Subcode.
        ''' </summary>
        Sub Fill(ByVal Subsystem As String, ByVal Type As String, ByVal Code As String, ByVal Subcode As String)

    End Interface

End Namespace
