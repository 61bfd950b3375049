' Maps rows of APP_PARAMETER to ApplicationParameter objects and loads them into
' ApplicationParameters. DescribeParameter holds the table description: InitializeSchema applies
' it to the collection's Schema, and NewSchema gives a standalone ApplicationParameter its own
' copy, so Getter and Setter resolve the same names either way. Fill with subsystem and parameter
' name resets the collection's Filter, sets both conditions and runs the base Fill. Each returned
' row becomes an object of the class CollectionRegistry.MostDerived picks for
' ApplicationParameter, created through CustomisedTypes.CreateItem.
Imports System.Runtime.Serialization
Imports CALNENIX.API.ApplicationInfo
Imports CALNENIX.API.Core

Namespace Generated.ApplicationInfo

    ''' <summary>
    ''' One application parameter: a row of APP_PARAMETER, a named value of a subsystem.
    ''' </summary>
    <Serializable()>
    Partial Public Class ApplicationParameter
        Inherits BusinessObject

        Public Sub New()
            ' Gives the object its own Schema from DescribeParameter, so an object created alone
            ' maps its properties in the same way as one loaded by the collection.
            MyBase.New(ApplicationParameters.NewSchema())
        End Sub

        Public Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)
        End Sub

        Public Sub New(ByVal Container As IBusinessObjectCollection)
            ' CustomisedTypes.CreateItem invokes this signature when it is given no row.
            MyBase.New(Container)
        End Sub

        Public Sub New(ByVal Container As IBusinessObjectCollection, ByVal Row As DataRow)
            ' CustomisedTypes.CreateItem invokes this signature for each row the collection loads.
            MyBase.New(Container, Row)
        End Sub

        Public Sub New(ByVal Schema As ISchema)
            MyBase.New(Schema)
        End Sub

        Public Property SubsystemString As String Implements IApplicationParameter.SubsystemString
            Get
                ' String.Empty replaces a Nothing value here and in ParameterName, ParameterValue,
                ' Description and Comments.
                Return If(CStr(Getter("SubsystemString")), String.Empty)
            End Get
            Set(ByVal value As String)
                Setter("SubsystemString", value)
            End Set
        End Property

        Public Property Subsystem As ICode Implements IApplicationParameter.Subsystem
            Get
                ' Each read makes a new PropertyCode. Its Code and its Description both read
                ' SubsystemString, and setting its Code writes SubsystemString.
                Return New Generated.PropertyCode(Function() SubsystemString, Sub(v) SubsystemString = v)
            End Get
            Set(ByVal value As ICode)
                ' A Nothing code sets SubsystemString to Nothing, which then reads back as
                ' String.Empty.
                SubsystemString = If(value Is Nothing, Nothing, value.Code)
            End Set
        End Property

        Public Property ParameterName As String Implements IApplicationParameter.ParameterName
            Get
                Return If(CStr(Getter("ParameterName")), String.Empty)
            End Get
            Set(ByVal value As String)
                Setter("ParameterName", value)
            End Set
        End Property

        Public Property ParameterValue As String Implements IApplicationParameter.ParameterValue
            Get
                Return If(CStr(Getter("ParameterValue")), String.Empty)
            End Get
            Set(ByVal value As String)
                Setter("ParameterValue", value)
            End Set
        End Property

        Public Property Description As String Implements IApplicationParameter.Description
            Get
                Return If(CStr(Getter("Description")), String.Empty)
            End Get
            Set(ByVal value As String)
                Setter("Description", value)
            End Set
        End Property

        Public Property Comments As String Implements IApplicationParameter.Comments
            Get
                Return If(CStr(Getter("Comments")), String.Empty)
            End Get
            Set(ByVal value As String)
                Setter("Comments", value)
            End Set
        End Property

    End Class

    ''' <summary>
    ''' The application parameters of APP_PARAMETER, filled by filter or by subsystem and name.
    ''' </summary>
    <Serializable()>
    Partial Public Class ApplicationParameters
        Inherits BusinessObjectCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)
        End Sub

        Public Sub New(ByVal OrgId As String, ByVal OrgUnitId As String)
            MyBase.New(OrgId, OrgUnitId)
        End Sub

        Public Sub New(ByVal Name As String, ByVal ParentObject As IBusinessObject)
            MyBase.New(Name, ParentObject)
        End Sub

        Private Shared Sub DescribeParameter(ByVal Schema As Schema)
            Schema.TableName = "APP_PARAMETER"
            Schema.Add(New StringValuePropertyInfo With {.Name = "SubsystemString", .ColumnName = "SUBSYSTEM", .IsKey = True})
            ' Second name for the SUBSYSTEM column, and the one Fill puts into the filter.
            Schema.Add(New StringValuePropertyInfo With {.Name = "Subsystem", .ColumnName = "SUBSYSTEM"})
            ' SubsystemString and ParameterName are the two key properties of this table
            ' description.
            Schema.Add(New StringValuePropertyInfo With {.Name = "ParameterName", .ColumnName = "PARAMETER_NAME", .IsKey = True})
            Schema.Add(New StringValuePropertyInfo With {.Name = "ParameterValue", .ColumnName = "PARAMETER_VALUE"})
        End Sub

        Friend Shared Function NewSchema() As Schema
            Dim Schema As New Schema
            DescribeParameter(Schema)
            Return Schema
        End Function

        Protected Overrides Sub InitializeSchema()
            ' Applies the same description as NewSchema to the collection's own Schema.
            DescribeParameter(Schema)
        End Sub

        Protected Overrides Function CreateItem(ByVal Row As DataRow) As BusinessObject
            ' Hands the row to CustomisedTypes, which creates the most derived
            ' ApplicationParameter class through its (container, row) constructor.
            Return CustomisedTypes.CreateItem(GetType(ApplicationParameter), Me, Row)
        End Function

        Default Public Shadows ReadOnly Property Item(ByVal nIndex As Integer) As IApplicationParameter Implements IApplicationParameters.Item
            Get
                ' Throws InvalidCastException if the stored object does not implement
                ' IApplicationParameter.
                Return DirectCast(MyBase.Item(nIndex), IApplicationParameter)
            End Get
        End Property

        Public Overloads Sub Fill(ByVal Subsystem As String, ByVal ParameterName As String) Implements IApplicationParameters.Fill
            ' Clears earlier conditions, so only the two below apply.
            Filter.Reset()
            Filter.Add("Subsystem", Subsystem)
            ' ParameterName is added even when it is empty, unlike Code in ApplicationCodes.Fill,
            ' so both conditions always go into the filter.
            Filter.Add("ParameterName", ParameterName)
            Fill()
        End Sub

    End Class

End Namespace
