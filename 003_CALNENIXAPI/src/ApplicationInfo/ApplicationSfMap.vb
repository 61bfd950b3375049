Option Explicit On
Option Strict On


'' SF Mapping objects
Namespace ApplicationInfo

	''' <summary>
	''' Business collection of IApplicationSfMapObject objects
	''' </summary>
	''' <remarks>
	''' </remarks>
	''' <history>
	''' 	6/26/2018	Created
	''' </history>
    Public Interface IApplicationSfMapObjects
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

        ''' <summary>
        ''' Item, CreateNew, AddNew, Add and Remove all work on IApplicationSfMapObject; Fill takes
        ''' one Long id.
        ''' </summary>
        Default ReadOnly Property Item(ByVal nIndex As Integer) As IApplicationSfMapObject
        Function CreateNew() As IApplicationSfMapObject
        Function AddNew() As IApplicationSfMapObject
        Function Add(ByVal Item As IApplicationSfMapObject) As Integer
        Sub Remove(ByVal Item As IApplicationSfMapObject)
        Sub Fill(ByVal ApplicationSfMapObjectId As Long)

    End Interface

    ' IApplicationSfMaps is built from IApplicationSfMapObject.vb, beside IApplicationSfMap; this copy stays out of the build.
#If False Then
    ''' <summary>
    ''' Business collection of IApplicationSfMap objects
    ''' </summary>
    Public Interface IApplicationSfMaps
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

        ''' <summary>
        ''' This second collection in the same file holds IApplicationSfMap items and is filled by
        ''' its own Long id.
        ''' </summary>
        Default ReadOnly Property Item(ByVal nIndex As Integer) As IApplicationSfMap
        Function CreateNew() As IApplicationSfMap
        Function AddNew() As IApplicationSfMap
        Function Add(ByVal Item As IApplicationSfMap) As Integer
        Sub Remove(ByVal Item As IApplicationSfMap)
        Sub Fill(ByVal ApplicationSfMapId As Long)

    End Interface
#End If

End Namespace
