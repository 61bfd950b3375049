' Contract for a web widget with a name, an active flag and script text. WidgetParentId has the
' same Long type as WidgetId, and WebWidgets exposes a nested IWebWidgets collection.
Imports CALNENIX.API.Core
Imports System


Namespace WebInfo

' <summary>
' Provides interface for a business object.
' </summary>
Public Interface IWebWidget
    Inherits IBusinessObject

    Property WidgetId() As Long
    Property WidgetParentId() As Long
    Property WidgetName() As String
    Property ActiveFlag() As Boolean
    Property WidgetScript() As String
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Long
    ''' <summary>
    ''' The nested collection's Fill takes a single WidgetId.
    ''' </summary>
    ReadOnly Property WebWidgets() As IWebWidgets
End Interface
End Namespace
