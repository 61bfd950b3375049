Imports CALNENIX.API.Core

Namespace ApplicationInfo

    ''' <summary>
    ''' Collection of schema definitions. Fill takes an ObjectName string.
    ''' </summary>
    Public Interface IApplicationSchemaDefinitions
        Inherits IBusinessObjectCollection

        ReadOnly Property Item(
            ByVal nIndex As Integer
        ) As IApplicationSchemaDefinition

        Function CreateNew() As IApplicationSchemaDefinition
        Function AddNew() As IApplicationSchemaDefinition
        Function Add(
            ByVal Item As IApplicationSchemaDefinition
        ) As Integer

        Sub Remove(
            ByVal Item As IApplicationSchemaDefinition
        )

        ''' <summary>
        ''' ObjectName is the only key this call accepts, so ObjectType cannot narrow the load.
        ''' </summary>
        Sub Fill(
            ByVal ObjectName As String
        )

    End Interface


    ''' <summary>
    ''' Describes one schema object by name and type. ObjectType and UsedByModules are plain
    ''' Strings, not ICode values, and CustomFlag is a settable Boolean. The audit fields are
    ''' read-only, and ConcurrencyId is a Long.
    ''' </summary>
    Public Interface IApplicationSchemaDefinition
        Inherits IBusinessObject

        ''' <summary>
        ''' Gets/Sets Object Name.
        ''' </summary>
        ''' <value></value>
        ''' <remarks></remarks>
        Property ObjectName() As String

        ''' <summary>
        ''' Gets/Sets Object Type.
        ''' </summary>
        ''' <value></value>
        ''' <remarks></remarks>
        Property ObjectType() As String

        ''' <summary>
        ''' Gets/sets Object Description.
        ''' </summary>
        ''' <value></value>
        ''' <remarks></remarks>
        Property ObjectDescription() As String

        ''' <summary>
        ''' Gets/Sets Purpose.
        ''' </summary>
        ''' <value></value>
        ''' <remarks></remarks>
        Property Purpose() As String


        ''' <summary>
        ''' Gets/Sets Used By Modules.
        ''' </summary>
        ''' <value></value>
        ''' <remarks></remarks>
        Property UsedByModules() As String

        ''' <summary>
        ''' Gets/Sets Custom Flag.
        ''' </summary>
        ''' <value></value>
        ''' <remarks></remarks>
        Property CustomFlag() As Boolean

        ''' <summary>
        ''' Gets the Id of the user who added this record.
        ''' </summary>
        ReadOnly Property AddedBy() As String

        ''' <summary>
        ''' Get the date and time at which this current version of this record
        ''' was added.
        ''' </summary>
        ReadOnly Property AddedOn() As DateTime

        ''' <summary>
        ''' Get the Id of the user logged on when this current version of this 
        ''' record was saved.
        ''' </summary>
        ReadOnly Property ChangedBy() As String

        ''' <summary>
        ''' Get the date and time at which this current version of this record
        ''' was saved.
        ''' </summary>
        ReadOnly Property ChangedOn() As DateTime

        ''' <summary>
        ''' Get the concurrency Id of this record.
        ''' </summary>
        ReadOnly Property ConcurrencyId() As Long

    End Interface

End Namespace
