Imports CALNENIX.API.Core

Namespace ApplicationInfo
    ''' <summary>
    ''' Collection of quick help entries. Fill takes application, region name and language, all as
    ''' plain strings.
    ''' </summary>
    Public Interface IApplicationQuickHelpList
        Inherits IBusinessObjectCollection

        ReadOnly Property Item(
            ByVal nIndex As Integer
        ) As IApplicationQuickHelp

        Function CreateNew() As IApplicationQuickHelp
        Function AddNew() As IApplicationQuickHelp
        Function Add(
            ByVal Item As IApplicationQuickHelp
        ) As Integer

        Sub Remove(
            ByVal Item As IApplicationQuickHelp
        )

        ''' <summary>
        ''' All three keys are Strings; Language is not an ICode here.
        ''' </summary>
        Sub Fill(
            ByVal Application As String,
            ByVal RegionName As String,
            ByVal Language As String
        )

    End Interface


    ''' <summary>
    ''' Help text for one region of one application in one language. Language and RegionName are
    ''' plain Strings, and RegionDescription is separate from RegionName. The audit fields are
    ''' read-only, and ConcurrencyId is a Long.
    ''' </summary>
    Public Interface IApplicationQuickHelp
        Inherits IBusinessObject

#Region " Public Interface "

#Region " Properties "

        ''' <summary>
        ''' Gets/Sets the Application of the Quick Help.
        ''' </summary>
        Property Application() As String

        ''' <summary>
        ''' Gets/Sets the Region Name of the Quick Help.
        ''' </summary>
        Property RegionName() As String

        ''' <summary>
        ''' Gets/Sets Language.
        ''' </summary>
        Property Language() As String


        ''' <summary>
        ''' Gets/Sets the Description of the Region .
        ''' </summary>
        Property RegionDescription() As String

        ''' <summary>
        ''' Gets/Sets the Help Text.
        ''' </summary>
        Property HelpText() As String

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


#End Region

#End Region

    End Interface

End Namespace
