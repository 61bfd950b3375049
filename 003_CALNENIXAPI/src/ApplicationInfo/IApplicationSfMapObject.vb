Imports CALNENIX.API.Core

Namespace ApplicationInfo

    ''' <summary>
    ''' Collection of sync maps. Fill has only optional arguments.
    ''' </summary>
    Public Interface IApplicationSfMaps
        Inherits Core.IBusinessObjectCollection

        ReadOnly Property Item(
            ByVal nIndex As Integer
        ) As IApplicationSfMap

        Function CreateNew(
        ) As IApplicationSfMap

        Function AddNew(
        ) As IApplicationSfMap

        Function Add(
            ByVal Item As IApplicationSfMap
        ) As Integer

        Sub Remove(
            ByVal Item As IApplicationSfMap
        )

        ''' <summary>
        ''' When omitted, ApplicationSfMapId is Nothing, which for a Long is 0, and both names are
        ''' empty strings. So Fill() is the same call as Fill(0, "", ""), and an id of 0 cannot be
        ''' told apart from an omitted id. The two name arguments carry an n prefix although they
        ''' are Strings.
        ''' </summary>
        Sub Fill(
            Optional ByVal ApplicationSfMapId As Long = Nothing,
            Optional ByVal nMapName As String = "",
            Optional ByVal nModelName As String = ""
        )

    End Interface

    ''' <summary>
    ''' One sync map. ModelDetails returns its map objects as IApplicationSfMapObjects and is
    ''' read-only. LastRunDate, ActiveFlag and SourceOfTruthCode are settable, and SourceOfTruthCode
    ''' has a string twin. The audit fields are read-only, and ConcurrencyId is a Long.
    ''' </summary>
    Public Interface IApplicationSfMap
        Inherits Core.IBusinessObject

#Region " Public Interface "

        ''' <summary>
        ''' Gets/sets the Object Id.
        ''' </summary>
        Property ApplicationSfMapId() As Long

        ''' <summary>
        ''' Gets/sets the Sf Map Name.
        ''' </summary>
        Property MapName() As String

        ''' <summary>
        ''' Gets/Sets the Application Sf Mapping Type Code List.
        ''' </summary>
        Property MappingSourceType() As ICode

        ''' <summary>
        ''' Gets/Sets the Application Sf Mapping Type Code List String.
        ''' </summary>
        Property MappingSourceTypeString() As String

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
        ReadOnly Property ConcurrencyId() As Long

        '------ Business Objects -----------

        ''' <summary>
        ''' Gets the collection of Sf Map Model Objects.
        ''' </summary>
        ReadOnly Property ModelDetails() As IApplicationSfMapObjects

        ''' <summary>
        ''' Gets/Sets the Application Last Run Date.
        ''' </summary>
        Property LastRunDate() As DateTime

        ''' <summary>
        ''' Gets/sets the SourceOfTruth.
        ''' </summary>
        Property SourceOfTruthCode() As ICode

        ''' <summary>
        ''' Gets/sets the SourceOfTruth string.
        ''' </summary>
        Property SourceOfTruthCodeString() As String

        ''' <summary>
        ''' Gets/sets ActiveFlag.
        ''' </summary>
        Property ActiveFlag() As Boolean

#End Region

    End Interface

    ''' <summary>
    ''' One object within a map. ApplicationSfMapId holds the Long id of its map. Field mappings,
    ''' defaults and delete rules hang off it as read-only members. Defaults come three ways
    ''' (MilerelDefaultDetails, SalesforceDefaultDetails and DefaultDetails), all of the same
    ''' collection type. Delete rules come as the DeleteRules collection plus the single items
    ''' MilerelDeleteRule and SalesforceDeleteRule. ConstantMilerel and ConstantSalesforce are
    ''' read-only strings. MilerelMatchField and SalesforceMatchField are plain strings, and
    ''' MatchingActiveFlag is a separate settable Boolean. ObjectRelationshipType,
    ''' ObjectRelationshipCode and ObjectReciprocalCode are Strings, not ICode values. ConcurrencyId
    ''' is a Long.
    ''' </summary>
    Public Interface IApplicationSfMapObject
        Inherits Core.IBusinessObject

#Region " Public Interface "

        ''' <summary>
        ''' Gets/sets the Application Sf Object Id.
        ''' </summary>
        Property ApplicationSfMapObjectId() As Long

        ''' <summary>
        ''' Gets/sets the Application Sf Map Id.
        ''' </summary>
        Property ApplicationSfMapId() As Long

        ''' <summary>
        ''' Gets/Sets the Object Sync Type Code.
        ''' </summary>
        Property ObjectSyncTypeCode() As ICode

        ''' <summary>
        ''' Gets/Sets the Object Sync Type Code String.
        ''' </summary>
        Property ObjectSyncTypeCodeString() As String

        ''' <summary>
        ''' Gets/Sets MilerelObjectName.
        ''' </summary>
        Property MilerelObjectName() As String

        ''' <summary>
        ''' Gets/Sets the Salesforce Object Name.
        ''' </summary>
        Property SalesforceObjectName() As String

        ''' <summary>
        ''' Gets/Sets MilerelObjectFilter.
        ''' </summary>
        Property MilerelObjectFilter() As String

        ''' <summary>
        ''' Gets/Sets the Salesforce Object Filter.
        ''' </summary>
        Property SalesforceObjectFilter() As String

        ''' <summary>
        ''' Gets/Sets the Active Flag.
        ''' </summary>
        Property ActiveFlag() As Boolean

        ''' <summary>
        ''' Gets/Sets the DisplayOrder.
        ''' </summary>
        Property DisplayOrder() As Int32

        ''' <summary>
        ''' Gets/Sets the Comment.
        ''' </summary>
        Property Comment() As String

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
        ReadOnly Property ConcurrencyId() As Long

        ''' <summary>
        ''' Gets the collection of Field mappings.
        ''' </summary>
        ReadOnly Property FieldDetails() As IApplicationSfMapObjectFields

        ''' <summary>
        ''' Gets MilerelDefaultDetails.
        ''' </summary>
        ReadOnly Property MilerelDefaultDetails() As IApplicationSfMapObjectDefaults

        ''' <summary>
        ''' Gets ConstantMilerel.
        ''' </summary>
        ReadOnly Property ConstantMilerel() As String

        ''' <summary>
        ''' Gets ConstantSalesforce.
        ''' </summary>
        ReadOnly Property ConstantSalesforce() As String

        ''' <summary>
        ''' Gets/Sets the Object Map Name.
        ''' </summary>
        Property ObjectMapName() As String

        ''' <summary>
        ''' Gets the Salesforce default details.
        ''' </summary>
        ReadOnly Property SalesforceDefaultDetails() As IApplicationSfMapObjectDefaults

        ''' <summary>
        ''' Gets the collection of default details.
        ''' </summary>
        ReadOnly Property DefaultDetails() As IApplicationSfMapObjectDefaults

        ''' <summary>
        ''' Gets the collection of delete rules.
        ''' </summary>
        ReadOnly Property DeleteRules() As IApplicationSfMapObjectDeletes

        ''' <summary>
        ''' Gets MilerelDeleteRule.
        ''' </summary>
        ReadOnly Property MilerelDeleteRule() As IApplicationSfMapObjectDelete

        ''' <summary>
        ''' Gets the Salesforce delete rule.
        ''' </summary>
        ReadOnly Property SalesforceDeleteRule() As IApplicationSfMapObjectDelete

        ''' <summary>
        ''' Gets/Sets MilerelMatchField.
        ''' </summary>
        Property MilerelMatchField() As String

        ''' <summary>
        ''' Gets/Sets the Salesforce Match Field.
        ''' </summary>
        Property SalesforceMatchField() As String

        ''' <summary>
        ''' Gets/Sets the Matching Active Flag.
        ''' </summary>
        Property MatchingActiveFlag() As Boolean

        ''' <summary>
        ''' Gets/Sets the Object Relationship Type.
        ''' </summary>
        Property ObjectRelationshipType() As String

        ''' <summary>
        ''' Gets/Sets the Object Relationship Code.
        ''' </summary>
        Property ObjectRelationshipCode() As String

        ''' <summary>
        ''' Gets/Sets the Object Reciprocal Code.
        ''' </summary>
        Property ObjectReciprocalCode() As String

        ''' <summary>
        ''' Neither method takes an argument, so a move of several places needs repeated calls.
        ''' DisplayOrder is also settable directly as an Int32.
        ''' </summary>
        Sub MoveSortOrderUp()
        Sub MoveSortOrderDown()

#End Region

    End Interface

    ''' <summary>
    ''' Collection of default values for a map object.
    ''' </summary>
    Public Interface IApplicationSfMapObjectDefaults
        Inherits Core.IBusinessObjectCollection
        ReadOnly Property Item(
            ByVal nIndex As Integer
        ) As IApplicationSfMapObjectDefault

        Function CreateNew(
        ) As IApplicationSfMapObjectDefault
        Function AddNew(
        ) As IApplicationSfMapObjectDefault
        Function Add(
            ByVal Item As IApplicationSfMapObjectDefault
        ) As Integer

        Sub Remove(
            ByVal Item As IApplicationSfMapObjectDefault
        )


        ''' <summary>
        ''' The argument is the Long id of one default, not the id of the map object.
        ''' </summary>
        Sub Fill(
            ByVal ApplicationSfMapObjectDefaultId As Long
        )

    End Interface

    ''' <summary>
    ''' One default field value for a map object, linked by ApplicationSfMapObjectId.
    ''' ObjectFieldValue is a String whatever the field holds. ObjectLocationTypeCode and
    ''' ObjectFieldTypeCode each have a string twin. DisplayOrder is an Int32 and can also be
    ''' changed through the move methods. The audit fields are read-only, and ConcurrencyId is a
    ''' Long.
    ''' </summary>
    Public Interface IApplicationSfMapObjectDefault
        Inherits Core.IBusinessObject

#Region " Public Interface "

        ''' <summary>
        ''' Gets/sets the Application Sf Object Default Id.
        ''' </summary>
        Property ApplicationSfMapObjectDefaultId() As Long

        ''' <summary>
        ''' Gets/sets the Application Sf Object Id.
        ''' </summary>
        Property ApplicationSfMapObjectId() As Long

        ''' <summary>
        ''' Gets/Sets the Application Sf Object Mapping Location Type Code.
        ''' </summary>
        Property ObjectLocationTypeCode() As ICode

        ''' <summary>
        ''' Gets/Sets the Application Sf Object Mapping Location Type Code String.
        ''' </summary>
        Property ObjectLocationTypeCodeString() As String

        ''' <summary>
        ''' Gets/Sets the Application Sf Object Field Name.
        ''' </summary>
        Property ObjectFieldName() As String

        ''' <summary>
        ''' Gets/Sets the Application Sf Object Field Value.
        ''' </summary>
        Property ObjectFieldValue() As String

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
        ReadOnly Property ConcurrencyId() As Long

        ''' <summary>
        ''' Gets/Sets DisplayOrder.
        ''' </summary>
        Property DisplayOrder() As Int32

        ''' <summary>
        ''' ICode form of the field type; ObjectFieldTypeCodeString below is its string form.
        ''' </summary>
        Property ObjectFieldTypeCode() As ICode

        Property ObjectFieldTypeCodeString() As String
        ''' <summary>
        ''' Settable Boolean with no summary, like SystemFlag on IApplicationSfMapObjectField.
        ''' </summary>
        Property SystemFlag() As Boolean

        ''' <summary>
        ''' No arguments, so each call moves in one direction only, and larger moves need repeated
        ''' calls.
        ''' </summary>
        Sub MoveSortOrderUp()
        Sub MoveSortOrderDown()

#End Region

    End Interface

    ''' <summary>
    ''' Collection of delete rules for a map object.
    ''' </summary>
    Public Interface IApplicationSfMapObjectDeletes
        Inherits Core.IBusinessObjectCollection
        ReadOnly Property Item(
            ByVal nIndex As Integer
        ) As IApplicationSfMapObjectDelete

        Function CreateNew(
        ) As IApplicationSfMapObjectDelete
        Function AddNew(
        ) As IApplicationSfMapObjectDelete
        Function Add(
            ByVal Item As IApplicationSfMapObjectDelete
        ) As Integer

        Sub Remove(
            ByVal Item As IApplicationSfMapObjectDelete
        )


        ''' <summary>
        ''' The argument is the Long id of one delete rule, not the id of the map object.
        ''' </summary>
        Sub Fill(
            ByVal ApplicationSfMapObjectDeleteId As Long
        )

    End Interface


    ''' <summary>
    ''' One delete rule for a map object. It carries both a location type and an action type, each
    ''' as an ICode and a string, plus a field name and a String field value. Unlike defaults and
    ''' field mappings, it has no DisplayOrder and no move methods. The audit fields are read-only,
    ''' and ConcurrencyId is a Long.
    ''' </summary>
    Public Interface IApplicationSfMapObjectDelete
        Inherits Core.IBusinessObject

#Region " Public Interface "

        ''' <summary>
        ''' Gets/sets the Application Sf Object Delete Id.
        ''' </summary>
        Property ApplicationSfMapObjectDeleteId() As Long

        ''' <summary>
        ''' Gets/sets the Application Sf Object Id.
        ''' </summary>
        Property ApplicationSfMapObjectId() As Long

        ''' <summary>
        ''' Gets/Sets the Application Sf Object Mapping Location Type Code.
        ''' </summary>
        Property ObjectLocationTypeCode() As ICode

        ''' <summary>
        ''' Gets/Sets the Application Sf Object Mapping Location Type Code String.
        ''' </summary>
        Property ObjectLocationTypeCodeString() As String

        ''' <summary>
        ''' Gets/Sets the Application Sf Object Mapping Action Type Code.
        ''' </summary>
        Property ObjectActionTypeCode() As ICode

        ''' <summary>
        ''' Gets/Sets the Application Sf Object Mapping Action Type Code String.
        ''' </summary>
        Property ObjectActionTypeCodeString() As String

        ''' <summary>
        ''' Gets/Sets the Application Sf Object Field Name.
        ''' </summary>
        Property ObjectFieldName() As String

        ''' <summary>
        ''' Gets/Sets the Application Sf Object Field Value.
        ''' </summary>
        Property ObjectFieldValue() As String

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
        ReadOnly Property ConcurrencyId() As Long


#End Region

    End Interface

    ''' <summary>
    ''' Collection of field mappings for a map object.
    ''' </summary>
    Public Interface IApplicationSfMapObjectFields
        Inherits Core.IBusinessObjectCollection
        ReadOnly Property Item(
            ByVal nIndex As Integer
        ) As IApplicationSfMapObjectField

        Function CreateNew(
        ) As IApplicationSfMapObjectField
        Function AddNew(
        ) As IApplicationSfMapObjectField
        Function Add(
            ByVal Item As IApplicationSfMapObjectField
        ) As Integer

        Sub Remove(
            ByVal Item As IApplicationSfMapObjectField
        )


        ''' <summary>
        ''' The argument is the Long id of one field mapping, not the id of the map object.
        ''' </summary>
        Sub Fill(
            ByVal ApplicationSfMapObjectFieldId As Long
        )

    End Interface

    ''' <summary>
    ''' Maps one MilerelFieldName to one SalesforceFieldName, both plain strings.
    ''' FieldActionTypeCode has a string twin. BooleanOppositeSyncFlag, FieldIsBoolean, FieldIsCode,
    ''' MultiSelectFlag, ActiveFlag and SystemFlag are independent settable Booleans, and the
    ''' contract allows any combination of them. ApplicationSfLookupMasterId holds a Long id, and
    ''' SfLookupMaster returns the lookup itself as a read-only member. ConcurrencyId is a Long.
    ''' </summary>
    Public Interface IApplicationSfMapObjectField
        Inherits Core.IBusinessObject

#Region " Public Interface "


        ''' <summary>
        ''' Gets/Sets the Application Sf Field Id.
        ''' </summary>
        Property ApplicationSfMapObjectFieldId() As Long

        ''' <summary>
        ''' Gets/Sets the Application Sf Object Id.
        ''' </summary>
        Property ApplicationSfMapObjectId() As Long


        ''' <summary>
        ''' Gets/Sets MilerelFieldName.
        ''' </summary>
        Property MilerelFieldName() As String


        ''' <summary>
        ''' Gets/Sets the Application Sf Object Salesforce Field Name.
        ''' </summary>
        Property SalesforceFieldName() As String

        ''' <summary>
        ''' Gets/Sets the Application Sf Object Mapping Direction Type Code.
        ''' </summary>
        Property FieldActionTypeCode() As ICode

        ''' <summary>
        ''' Gets/Sets the Application Sf Object Mapping Direction Type Code String.
        ''' </summary>
        Property FieldActionTypeCodeString() As String

        ''' <summary>
        ''' Gets/Sets the Application Sf Active Flag.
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
        ReadOnly Property ConcurrencyId() As Long

        ''' <summary>
        ''' Gets/Sets the BooleanOppositeSyncFlag flag.
        ''' </summary>
        Property BooleanOppositeSyncFlag() As Boolean

        ''' <summary>
        ''' Gets/sets the DisplayOrder.
        ''' </summary>
        Property DisplayOrder() As Int32

        ''' <summary>
        ''' Settable Boolean with no summary.
        ''' </summary>
        Property SystemFlag() As Boolean

        ''' <summary>
        ''' No arguments; each call moves in one direction, and DisplayOrder remains directly
        ''' settable as well.
        ''' </summary>
        Sub MoveSortOrderUp()
        Sub MoveSortOrderDown()

        ''' <summary>
        ''' Property that dictates a list of Picklist Values that are associated with the current item in the collection.
        ''' </summary>
        Property MultiSelectFlag() As Boolean


        ''' <summary>
        ''' Both separators are Strings rather than Chars, so a separator may be more than one
        ''' character long. Each side has its own separator.
        ''' </summary>
        Property P360SeparationOperator() As String
        Property SFDCSeparationOperator() As String

        ''' <summary>
        ''' Two independent Booleans, and nothing here keeps both from being True at once.
        ''' </summary>
        Property FieldIsBoolean() As Boolean
        Property FieldIsCode() As Boolean

        ''' <summary>
        ''' Gets/Sets the ApplicationSfLookupMasterId.
        ''' </summary>
        Property ApplicationSfLookupMasterId() As Long

        ''' <summary>
        ''' Gets the Application Sf Lookup Master
        ''' </summary>
        ReadOnly Property SfLookupMaster() As IApplicationSfLookupMaster

#End Region

    End Interface

End Namespace
