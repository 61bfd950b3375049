Namespace ApplicationInfo

    ''' <summary>
    ''' Collection of lookup details. Fill takes the Long id of one detail, not the id of its
    ''' master.
    ''' </summary>
    Public Interface IApplicationSfLookupDetails
        Inherits Core.IBusinessObjectCollection

        ReadOnly Property Item(
            ByVal nIndex As Integer
        ) As IApplicationSfLookupDetail

        Function CreateNew() As IApplicationSfLookupDetail
        Function AddNew() As IApplicationSfLookupDetail
        Function Add(
            ByVal Item As IApplicationSfLookupDetail
        ) As Integer

        Sub Remove(
            ByVal Item As IApplicationSfLookupDetail
        )

        ''' <summary>
        ''' Pass ApplicationSfLookupDetailId here; a master id belongs to
        ''' IApplicationSfLookupMasters.Fill.
        ''' </summary>
        Sub Fill(
            ByVal ApplicationSfLookupDetailId As Long
        )

    End Interface

    ''' <summary>
    ''' One value within a lookup. ApplicationSfLookupMasterId holds the Long id of its master, and
    ''' Parent returns the master object itself. ActiveFlag and DefaultFlag are both settable
    ''' Booleans. ConcurrencyId is a String.
    ''' </summary>
    Public Interface IApplicationSfLookupDetail
        Inherits Core.IBusinessObject

#Region " Public Interface "

        ''' <summary>
        ''' Gets/sets the Object Id.
        ''' </summary>
        Property ApplicationSfLookupDetailId() As Long

        ''' <summary>
        ''' Gets/Sets the ParentObjectId.
        ''' </summary>
        Property ApplicationSfLookupMasterId() As Long

        ''' <summary>
        ''' Gets/Sets the internal code of the LookupDetail.
        ''' </summary>
        Property MilerelCode() As String

        ''' <summary>
        ''' Gets/Sets the SfDescription string of the LookupDetail.
        ''' </summary>
        Property SfDescription() As String

        ''' <summary>
        ''' Gets/Sets the Active Flag of the LookupDetail.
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
        ''' Determines if the field is the default value.
        ''' </summary>
        Property DefaultFlag() As Boolean

        ''' <summary>
        ''' Gets the sales force lookup information.
        ''' </summary>
        ReadOnly Property Parent() As IApplicationSfLookupMaster
#End Region

    End Interface

End Namespace
