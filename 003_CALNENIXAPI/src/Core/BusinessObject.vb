Imports System.ComponentModel
Imports System.Reflection
Imports System.Runtime.Serialization
Imports CALNENIX.Enumerations

Namespace Core

    ''' <summary>
    ''' A business object backed by one DataRow. Properties read and write the row's columns through
    ''' Getter and Setter, named as the schema of the object's collection says (or by the column
    ''' naming rule of Schema). An object made without a collection keeps a table of its own.
    ''' </summary>
    <Serializable()>
    Public MustInherit Class BusinessObject
        Implements IBusinessObject, INotifyPropertyChanged, ISerializable

        Private _Guid As System.Guid = System.Guid.NewGuid()
        Private _State As BusinessObjectState
        Private ReadOnly _ValidationIssues As New Validation.IssuesCollection
        Private _Container As BusinessObjectCollection
        Private _Row As DataRow
        Private _Schema As ISchema
        Private _BusinessContext As BusinessContext

        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

#Region " Constructors "

        ''' <summary>
        ''' A new object of no collection.
        ''' </summary>
        Protected Sub New()
            Me.New(CType(Nothing, ISchema))
        End Sub

        ''' <summary>
        ''' A new object of no collection, with the given schema.
        ''' </summary>
        Protected Sub New(ByVal Schema As ISchema)
            _Schema = Schema
            Dim Table As New DataTable(If(Schema Is Nothing, Nothing, Schema.TableName))
            AddSchemaColumns(Table, TryCast(Schema, Core.Schema))
            _Row = Table.NewRow()
            Table.Rows.Add(_Row)
            _State = BusinessObjectState.Added
            BuildRow()
        End Sub

        ''' <summary>
        ''' A new object of Container, in a new row of the container's table; it is one of the container's
        ''' items before its row is built.
        ''' </summary>
        Protected Sub New(ByVal Container As IBusinessObjectCollection)
            _Container = DirectCast(Container, BusinessObjectCollection)
            _Row = _Container.NewRow(Me)
            _State = BusinessObjectState.Added
            BuildRow()
        End Sub

        ''' <summary>
        ''' An object of Container for a row read from the database.
        ''' </summary>
        Protected Sub New(ByVal Container As IBusinessObjectCollection, ByVal Row As DataRow)
            _Container = DirectCast(Container, BusinessObjectCollection)
            _Row = Row
            _State = BusinessObjectState.Unchanged
        End Sub

        Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            _Guid = DirectCast(info.GetValue("Guid", GetType(System.Guid)), System.Guid)
            _State = CType(info.GetInt16("ObjectState"), BusinessObjectState)
            Dim Table As DataTable = DirectCast(info.GetValue("Row", GetType(DataTable)), DataTable)
            _Row = Table.Rows(0)
        End Sub

        Public Overridable Sub GetObjectData(ByVal info As SerializationInfo, ByVal context As StreamingContext) Implements ISerializable.GetObjectData
            Dim Table As DataTable = _Row.Table.Clone()
            Table.ImportRow(_Row)
            info.AddValue("Guid", _Guid)
            info.AddValue("ObjectState", CShort(_State))
            info.AddValue("Row", Table)
        End Sub

        Friend Shared Sub AddSchemaColumns(ByVal Table As DataTable, ByVal Schema As Core.Schema)
            If Schema Is Nothing Then Return
            For Each Info As PropertyInfoBase In Schema.Properties
                Dim ColumnName As String = Schema.GetColumnName(Info.Name)
                If Not Table.Columns.Contains(ColumnName) Then Table.Columns.Add(ColumnName, If(Info.Type, GetType(Object)))
            Next
        End Sub

#End Region

#Region " IBusinessObject "

        Public ReadOnly Property Guid As System.Guid Implements IBusinessObject.Guid
            Get
                Return _Guid
            End Get
        End Property

        Public ReadOnly Property ObjectState As BusinessObjectState Implements IBusinessObject.ObjectState
            Get
                Return _State
            End Get
        End Property

        Public ReadOnly Property ValidationIssues As Validation.IIssuesCollection Implements IBusinessObject.ValidationIssues
            Get
                Return _ValidationIssues
            End Get
        End Property

        Public ReadOnly Property Container As IBusinessObjectCollection Implements IBusinessObject.Container
            Get
                Return _Container
            End Get
        End Property

        Public ReadOnly Property ParentObject As IBusinessObject Implements IBusinessObject.ParentObject
            Get
                If _Container Is Nothing Then Return Nothing
                Return _Container.ParentObject
            End Get
        End Property

        Public ReadOnly Property SourceRow As DataRow Implements IBusinessObject.SourceRow
            Get
                Return _Row
            End Get
        End Property

        ''' <summary>
        ''' The values of the schema's key properties joined by "|", or the Guid when it has none.
        ''' </summary>
        Public ReadOnly Property UniqueKey As String Implements IBusinessObject.UniqueKey
            Get
                Dim Keys As IList(Of PropertyInfoBase) = Nothing
                Dim OwnSchema As Core.Schema = TryCast(Schema, Core.Schema)
                If OwnSchema IsNot Nothing Then Keys = OwnSchema.KeyProperties
                If Keys Is Nothing OrElse Keys.Count = 0 Then Return _Guid.ToString()
                Return String.Join("|", Keys.Select(Function(k) Convert.ToString(Getter(k.Name), Globalization.CultureInfo.InvariantCulture)).ToArray())
            End Get
        End Property

        ''' <summary>
        ''' The value of the public property PropertyName, or else of the column it maps to.
        ''' </summary>
        Public Function GetPropertyValue(ByVal PropertyName As String) As Object Implements IBusinessObject.GetPropertyValue
            Dim Info As PropertyInfo = Me.GetType().GetProperty(PropertyName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
            If Info IsNot Nothing AndAlso Info.CanRead AndAlso Info.GetIndexParameters().Length = 0 Then
                Return Info.GetValue(Me, Nothing)
            End If
            Return Getter(PropertyName)
        End Function

        Public Function GetCollection(ByVal NamespaceName As NamespaceEnum, ByVal CollectionName As String) As IBusinessObjectCollection Implements IBusinessObject.GetCollection
            Return CollectionRegistry.CreateCollection(NamespaceName, CollectionName, BusinessContext)
        End Function

#End Region

        ''' <summary>
        ''' A collection to read from; the same as GetCollection.
        ''' </summary>
        Public Function GetCollectionReadOnly(ByVal NamespaceName As NamespaceEnum, ByVal CollectionName As String) As IBusinessObjectCollection
            Return GetCollection(NamespaceName, CollectionName)
        End Function

        ''' <summary>
        ''' The context of the object's collection, or App.Context.
        ''' </summary>
        Public Property BusinessContext As BusinessContext
            Get
                If _BusinessContext IsNot Nothing Then Return _BusinessContext
                If _Container IsNot Nothing Then Return _Container.BusinessContext
                Return Global.App.Context
            End Get
            Set(ByVal value As BusinessContext)
                _BusinessContext = value
            End Set
        End Property

        Protected ReadOnly Property Schema As ISchema
            Get
                If _Container IsNot Nothing Then Return _Container.Schema
                Return _Schema
            End Get
        End Property

#Region " Values "

        Private Function ColumnOf(ByVal PropertyName As String) As String
            Dim OwnSchema As Core.Schema = TryCast(Schema, Core.Schema)
            If OwnSchema Is Nothing Then Return Core.Schema.ToColumnName(PropertyName)
            Return OwnSchema.GetColumnName(PropertyName)
        End Function

        Private Function InfoOf(ByVal PropertyName As String) As PropertyInfoBase
            If Schema Is Nothing Then Return Nothing
            Return Schema.GetPropertyInfo(PropertyName)
        End Function

        ''' <summary>
        ''' The value of the column PropertyName maps to; Nothing for DBNull or a column the row lacks.
        ''' </summary>
        Protected Function Getter(ByVal PropertyName As String) As Object
            Dim ColumnName As String = ColumnOf(PropertyName)
            If Not _Row.Table.Columns.Contains(ColumnName) Then Return Nothing
            Dim Value As Object = _Row(ColumnName)
            Dim Info As PropertyInfoBase = InfoOf(PropertyName)
            If Info IsNot Nothing Then Return Info.ToPropertyValue(Value)
            If Convert.IsDBNull(Value) Then Return Nothing
            Return Value
        End Function

        ''' <summary>
        ''' Stores Value in the column PropertyName maps to (adding the column to a row that lacks it),
        ''' marks an unchanged object modified and raises PropertyChanged.
        ''' </summary>
        Protected Sub Setter(ByVal PropertyName As String, ByVal Value As Object)
            Dim ColumnName As String = ColumnOf(PropertyName)
            Dim Info As PropertyInfoBase = InfoOf(PropertyName)
            If Not _Row.Table.Columns.Contains(ColumnName) Then
                Dim ColumnType As Type = GetType(Object)
                If Info IsNot Nothing AndAlso Info.Type IsNot Nothing Then ColumnType = Info.Type
                _Row.Table.Columns.Add(ColumnName, ColumnType)
            End If
            If Info IsNot Nothing Then
                _Row(ColumnName) = Info.ToColumnValue(Value)
            ElseIf Value Is Nothing Then
                _Row(ColumnName) = DBNull.Value
            Else
                _Row(ColumnName) = Value
            End If
            MarkModified()
            NotifyPropertyChanged(PropertyName)
        End Sub

        ''' <summary>
        ''' Empties the column PropertyName maps to.
        ''' </summary>
        Public Sub SetNull(ByVal PropertyName As String)
            Dim ColumnName As String = ColumnOf(PropertyName)
            If Not _Row.Table.Columns.Contains(ColumnName) Then Return
            _Row(ColumnName) = DBNull.Value
            MarkModified()
        End Sub

        Private Sub MarkModified()
            If _State = BusinessObjectState.Unchanged Then _State = BusinessObjectState.Modified
        End Sub

        Friend Sub MarkDeleted()
            _State = BusinessObjectState.Deleted
        End Sub

        Protected Sub NotifyPropertyChanged(ByVal PropertyName As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(PropertyName))
        End Sub

#End Region

#Region " Rules "

        ''' <summary>
        ''' Checks the object's rules and files what breaks them in ValidationIssues. The Validate of a class
        ''' calls this one first: the issues the last Validate filed go, and those its rules raise again come back.
        ''' </summary>
        Public Overridable Sub Validate()
            _ValidationIssues.BeginValidate()
        End Sub

        ''' <summary>
        ''' Gives a new object's row its starting values.
        ''' </summary>
        Protected Overridable Sub BuildRow()
        End Sub

        Public Overridable ReadOnly Property CanDelete As Boolean
            Get
                Return True
            End Get
        End Property

#End Region

    End Class

End Namespace
