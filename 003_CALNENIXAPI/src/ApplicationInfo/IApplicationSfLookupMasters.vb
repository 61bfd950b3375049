Namespace ApplicationInfo

    ''' <summary>
    ''' Collection of lookup masters. Fill takes the Long ApplicationSfLookupMasterId.
    ''' </summary>
    Public Interface IApplicationSfLookupMasters
        Inherits Core.IBusinessObjectCollection

        ReadOnly Property Item(
            ByVal nIndex As Integer
        ) As IApplicationSfLookupMaster

        Function CreateNew() As IApplicationSfLookupMaster
        Function AddNew() As IApplicationSfLookupMaster
        Function Add(
            ByVal Item As IApplicationSfLookupMaster
        ) As Integer

        Sub Remove(
            ByVal Item As IApplicationSfLookupMaster
        )

        Sub Fill(
            ByVal ApplicationSfLookupMasterId As Long
        )

    End Interface

    ''' <summary>
    ''' A named lookup. Details returns its detail rows, each of which points back through Parent
    ''' and through ApplicationSfLookupMasterId. ActiveFlag is settable. ConcurrencyId is a String.
    ''' </summary>
    Public Interface IApplicationSfLookupMaster
        Inherits Core.IBusinessObject

#Region " Public Interface "

        ''' <summary>
        ''' Gets/sets the Object Id.
        ''' </summary>
        Property ApplicationSfLookupMasterId() As Long

        ''' <summary>
        ''' Gets/sets LookupName.
        ''' </summary>
        Property LookupName() As String

        ''' <summary>
        ''' Gets/Sets the LookupDescription of a Picklist.
        ''' </summary>
        Property LookupDescription() As String

        ''' <summary>
        ''' Gets/Sets the Active Flag of the Lookup.
        ''' </summary>
        Property ActiveFlag() As Boolean

        ''' <summary>
        ''' Gets the Id of the user who added this record.
        ''' </summary>
        ReadOnly Property AddedBy() As String

        ''' <summary>
        ''' Get the date and time at which this current 
        ''' version of this record was added.
        ''' </summary>
        ReadOnly Property AddedOn() As DateTime

        ''' <summary>
        ''' Get the Id of the user logged on when this current 
        ''' version of this record was saved.
        ''' </summary>
        ReadOnly Property ChangedBy() As String

        ''' <summary>
        ''' Get the date and time at which this current 
        ''' version of this record was saved.
        ''' </summary>
        ReadOnly Property ChangedOn() As DateTime

        ''' <summary>
        ''' Get the concurrency Id of this record.
        ''' </summary>
        ReadOnly Property ConcurrencyId() As String

        ''' <summary>
        ''' Gets the collection of Lookup Details.
        ''' </summary>
        ReadOnly Property Details() As IApplicationSfLookupDetails


#End Region

    End Interface

End Namespace
