' Maps rows of APP_CODE to ApplicationCode objects and loads them into ApplicationCodes.
' DescribeCode is the one table description: InitializeSchema applies it to the collection's
' Schema, and NewSchema gives a standalone ApplicationCode its own copy, so Getter and Setter
' resolve the same property names either way. Fill with subsystem, type and code rewrites the
' collection's Filter and then runs the base Fill. Each row it returns becomes an object of the
' class CollectionRegistry.MostDerived picks for ApplicationCode, created through
' CustomisedTypes.CreateItem.
Imports System.Runtime.Serialization
Imports CALNENIX.API.ApplicationInfo
Imports CALNENIX.API.Core

Namespace Generated.ApplicationInfo

    ''' <summary>
    ''' One application code: a row of APP_CODE (subsystem, type, code, description and options).
    ''' </summary>
    <Serializable()>
    Partial Public Class ApplicationCode
        Inherits BusinessObject

        Public Sub New()
            ' Gives the object a schema of its own, built by the same DescribeCode the collection
            ' uses, so an object made outside any collection maps its properties to the same
            ' columns.
            MyBase.New(ApplicationCodes.NewSchema())
        End Sub

        Public Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)
        End Sub

        Public Sub New(ByVal Container As IBusinessObjectCollection)
            ' CustomisedTypes.CreateItem invokes this signature on the chosen class when it is
            ' given no row.
            MyBase.New(Container)
        End Sub

        Public Sub New(ByVal Container As IBusinessObjectCollection, ByVal Row As DataRow)
            ' CustomisedTypes.CreateItem invokes this signature on the chosen class for each row
            ' the collection loads.
            MyBase.New(Container, Row)
        End Sub

        Public Sub New(ByVal Schema As ISchema)
            MyBase.New(Schema)
        End Sub

        Public Property SubsystemString As String Implements IApplicationCode.SubsystemString
            Get
                ' A Nothing value comes back as String.Empty, here and in Type, Code, Description
                ' and Option2, so callers need no Nothing test.
                Return If(CStr(Getter("SubsystemString")), String.Empty)
            End Get
            Set(ByVal value As String)
                Setter("SubsystemString", value)
            End Set
        End Property

        Public Property Subsystem As ICode Implements IApplicationCode.Subsystem
            Get
                ' Each read makes a new PropertyCode bound to SubsystemString. Setting its Code
                ' writes through to SubsystemString, and its Description returns that same string.
                Return New Generated.PropertyCode(Function() SubsystemString, Sub(v) SubsystemString = v)
            End Get
            Set(ByVal value As ICode)
                ' Assigning Nothing clears the subsystem, and SubsystemString then reads back as
                ' String.Empty.
                SubsystemString = If(value Is Nothing, Nothing, value.Code)
            End Set
        End Property

        Public Property Type As String Implements IApplicationCode.Type
            Get
                Return If(CStr(Getter("Type")), String.Empty)
            End Get
            Set(ByVal value As String)
                Setter("Type", value)
            End Set
        End Property

        Public Property Code As String Implements IApplicationCode.Code
            Get
                Return If(CStr(Getter("Code")), String.Empty)
            End Get
            Set(ByVal value As String)
                Setter("Code", value)
            End Set
        End Property

        Public Property Description As String Implements IApplicationCode.Description
            Get
                Return If(CStr(Getter("Description")), String.Empty)
            End Get
            Set(ByVal value As String)
                Setter("Description", value)
            End Set
        End Property

        Public Property Option2 As String Implements IApplicationCode.Option2
            Get
                Return If(CStr(Getter("Option2")), String.Empty)
            End Get
            Set(ByVal value As String)
                Setter("Option2", value)
            End Set
        End Property

    End Class

    ''' <summary>
    ''' The application codes of APP_CODE, filled by filter or by subsystem, type and code.
    ''' </summary>
    <Serializable()>
    Partial Public Class ApplicationCodes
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

        Private Shared Sub DescribeCode(ByVal Schema As Schema)
            Schema.TableName = "APP_CODE"
            Schema.Add(New StringValuePropertyInfo With {.Name = "SubsystemString", .ColumnName = "SUBSYSTEM", .IsKey = True})
            ' Second name for the SUBSYSTEM column: Fill filters on this name, while items store
            ' the value through SubsystemString.
            Schema.Add(New StringValuePropertyInfo With {.Name = "Subsystem", .ColumnName = "SUBSYSTEM"})
            Schema.Add(New StringValuePropertyInfo With {.Name = "Type", .ColumnName = "TYPE", .IsKey = True})
            Schema.Add(New StringValuePropertyInfo With {.Name = "Code", .ColumnName = "CODE", .IsKey = True})
            Schema.Add(New StringValuePropertyInfo With {.Name = "Option2", .ColumnName = "OPTION_2"})
        End Sub

        Friend Shared Function NewSchema() As Schema
            Dim Schema As New Schema
            DescribeCode(Schema)
            Return Schema
        End Function

        Protected Overrides Sub InitializeSchema()
            ' Applies the same description as NewSchema to the collection's own Schema.
            DescribeCode(Schema)
        End Sub

        Protected Overrides Function CreateItem(ByVal Row As DataRow) As BusinessObject
            Return CustomisedTypes.CreateItem(GetType(ApplicationCode), Me, Row)
        End Function

        Default Public Shadows ReadOnly Property Item(ByVal nIndex As Integer) As IApplicationCode Implements IApplicationCodes.Item
            Get
                ' DirectCast throws InvalidCastException if the stored object does not implement
                ' IApplicationCode.
                Return DirectCast(MyBase.Item(nIndex), IApplicationCode)
            End Get
        End Property

        Public Overloads Sub Fill(ByVal Subsystem As String, ByVal Type As String, ByVal Code As String) Implements IApplicationCodes.Fill
            ' Resets the filter first, so conditions from an earlier Fill cannot narrow this one.
            Filter.Reset()
            Filter.Add("Subsystem", Subsystem)
            Filter.Add("Type", Type)
            ' An empty or Nothing Code leaves the code out of the filter: Fill("ORD", "STATUS",
            ' "") filters on subsystem and type alone.
            If Not String.IsNullOrEmpty(Code) Then Filter.Add("Code", Code)
            Fill()
        End Sub

    End Class

End Namespace
