Imports CALNENIX.API.Core

Namespace ApplicationInfo

    ''' <summary>
    ''' Collection of meta views. Fill takes Application and ModelName, the two strings that name a
    ''' view.
    ''' </summary>
    Public Interface IApplicationSfMapMetaViews
        Inherits Core.IBusinessObjectCollection

        ReadOnly Property Item(
            ByVal nIndex As Integer
        ) As IApplicationSfMapMetaView

        Function CreateNew(
        ) As IApplicationSfMapMetaView
        Function AddNew(
        ) As IApplicationSfMapMetaView
        Function Add(
            ByVal Item As IApplicationSfMapMetaView
        ) As Integer

        Sub Remove(
            ByVal Item As IApplicationSfMapMetaView
        )

        Sub Fill(
            ByVal Application As String,
            ByVal ModelName As String
        )

    End Interface

    ''' <summary>
    ''' A view named by Application and ModelName. Unlike most records here, AddedBy, AddedOn,
    ''' ChangedBy, ChangedOn and ConcurrencyId are settable, and ConcurrencyId is an Integer rather
    ''' than a Long or a String. ApplicationSfMapMetaViewColumns is read-only.
    ''' </summary>
    Public Interface IApplicationSfMapMetaView
        Inherits Core.IBusinessObject

#Region " Public Interface "


        ''' <summary>
        ''' Gets/sets the Application.
        ''' </summary>
        Property Application() As String

        ''' <summary>
        ''' Gets/sets the Model Name.
        ''' </summary>
        Property ModelName() As String

        ''' <summary>
        ''' Gets/sets the Description.
        ''' </summary>
        Property Description() As String

        ''' <summary>
        ''' Gets/sets the Available For Query Flag.
        ''' </summary>
        Property AvailableForQueryFlag() As Boolean

        ''' <summary>
        ''' Gets/sets the AddedBy information.
        ''' </summary>
        Property AddedBy() As String

        ''' <summary>
        ''' Gets/sets the AddedOn information.
        ''' </summary>
        Property AddedOn() As DateTime

        ''' <summary>
        ''' Gets/sets the ChangedBy information.
        ''' </summary>
        Property ChangedBy() As String

        ''' <summary>
        ''' Gets/sets the ChangedOn information.
        ''' </summary>
        Property ChangedOn() As DateTime

        ''' <summary>
        ''' Gets/sets the Concurrency Id.
        ''' </summary>
        Property ConcurrencyId() As Integer

        ''' <summary>
        ''' Gets the collection of Sales Force Map Meta View Columns.
        ''' </summary>
        ReadOnly Property ApplicationSfMapMetaViewColumns() As IApplicationSfMapMetaViewColumns


#End Region

    End Interface

    ''' <summary>
    ''' Collection of meta view columns. Fill takes Application, ModelName and ColumnName as
    ''' strings.
    ''' </summary>
    Public Interface IApplicationSfMapMetaViewColumns
        Inherits Core.IBusinessObjectCollection

        ReadOnly Property Item(
            ByVal nIndex As Integer
        ) As IApplicationSfMapMetaViewColumn

        Function CreateNew(
        ) As IApplicationSfMapMetaViewColumn
        Function AddNew(
        ) As IApplicationSfMapMetaViewColumn
        Function Add(
            ByVal Item As IApplicationSfMapMetaViewColumn
        ) As Integer

        Sub Remove(
            ByVal Item As IApplicationSfMapMetaViewColumn
        )

        Sub Fill(
            ByVal Application As String,
            ByVal ModelName As String,
            ByVal ColumnName As String
        )

    End Interface

    ''' <summary>
    ''' One column of a meta view, named by Application, ModelName and ColumnName. The audit fields
    ''' and ConcurrencyId (Int32) are settable. ApplicationSfMapMetaViews returns a single view, not
    ''' a collection, despite its plural name. OperatorCode and DatatypeCode each have a string
    ''' twin.
    ''' </summary>
    Public Interface IApplicationSfMapMetaViewColumn
        Inherits Core.IBusinessObject

#Region " Public Interface "


        ''' <summary>
        ''' Gets/sets the Application.
        ''' </summary>
        Property Application() As String

        ''' <summary>
        ''' Gets/sets the Model Name.
        ''' </summary>
        Property ModelName() As String

        ''' <summary>
        ''' Gets/sets the Column Name.
        ''' </summary>
        Property ColumnName() As String

        ''' <summary>
        ''' Gets/sets the Column Caption.
        ''' </summary>
        Property ColumnCaption() As String


        ''' <summary>
        ''' Gets/sets the display Order.
        ''' </summary>
        Property DisplayOrder() As Int32

        ''' <summary>
        ''' Gets/sets the available for query.
        ''' </summary>
        Property AvailableForQueryFlag() As Boolean

        ''' <summary>
        ''' Gets/sets the AddedBy id.
        ''' </summary>
        Property AddedBy() As String

        ''' <summary>
        ''' Gets/sets the Added On.
        ''' </summary>
        Property AddedOn() As Date


        ''' <summary>
        ''' Gets/sets ChangedBy.
        ''' </summary>
        Property ChangedBy() As String


        ''' <summary>
        ''' Gets/sets ChangedOn.
        ''' </summary>
        Property ChangedOn() As DateTime


        ''' <summary>
        ''' Gets/sets concurrencyid.
        ''' </summary>
        Property ConcurrencyId() As Int32

        ''' <summary>
        ''' Gets/Sets the Application Sf Operator Code.
        ''' </summary>
        Property OperatorCode() As ICode

        ''' <summary>
        ''' Gets/Sets the Application Sf Operator Code String.
        ''' </summary>
        Property OperatorCodeString() As String

        ''' <summary>
        ''' Gets/Sets the DefaultValue.
        ''' </summary>
        Property DefaultValue() As String

        ''' <summary>
        ''' Gets the business information.
        ''' </summary>
        ReadOnly Property ApplicationSfMapMetaViews() As IApplicationSfMapMetaView

        ''' <summary>
        ''' Gets/Sets the Application Sf Datatype Code.
        ''' </summary>
        Property DatatypeCode() As ICode

        ''' <summary>
        ''' Gets/Sets the Application Sf Datatype Code String.
        ''' </summary>
        Property DatatypeCodeString() As String

        ''' <summary>
        ''' Settable Integer, the one member of the column with no summary.
        ''' </summary>
        Property ColumnLength() As Integer

#End Region

    End Interface

End Namespace
