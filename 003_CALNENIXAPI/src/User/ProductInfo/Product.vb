' Maps products onto rows of the SELVIBEX table. Products.DescribeProduct is the one place that
' maps property names to columns. Its schema reaches a standalone Product through NewSchema and
' the collection through InitializeSchema, so both use the same mapping. Fill turns each row into
' a Product through CreateItem. Item hands rows back as IProduct, and ProductId reads and writes
' the row through Getter and Setter by property name.
Imports System.Runtime.Serialization
Imports CALNENIX.API.Core
Imports CALNENIX.API.ProductInfo

Namespace User.ProductInfo

    ''' <summary>
    ''' A product: one row of the product table SELVIBEX.
    ''' </summary>
    <Serializable()>
    Partial Public Class Product
        Inherits BusinessObject

        Public Sub New()
            ' A Product built on its own gets a fresh schema from Products.NewSchema, so its
            ' Getter and Setter names resolve just as they do for rows loaded by the collection.
            MyBase.New(Products.NewSchema())
        End Sub

        Public Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)
        End Sub

        Public Sub New(ByVal Container As IBusinessObjectCollection)
            MyBase.New(Container)
        End Sub

        Public Sub New(ByVal Container As IBusinessObjectCollection, ByVal Row As DataRow)
            MyBase.New(Container, Row)
        End Sub

        Public Sub New(ByVal Schema As ISchema)
            MyBase.New(Schema)
        End Sub

        Public Property ProductId As Long Implements IProduct.ProductId
            Get
                ' The string "ProductId" must match the Name given in DescribeProduct, not the
                ' column name PRODUCT_ID.
                Return CLng(Getter("ProductId"))
            End Get
            Set(ByVal value As Long)
                Setter("ProductId", value)
            End Set
        End Property

    End Class

    ''' <summary>
    ''' The products of SELVIBEX, filled by filter or found by the search object.
    ''' </summary>
    <Serializable()>
    Partial Public Class Products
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

        Private Shared Sub DescribeProduct(ByVal Schema As Schema)
            Schema.TableName = "SELVIBEX"
            ' ProductId is the only key. Only three properties are mapped, and their Name values
            ' are the strings that Getter and Setter look up, so renaming one means renaming the
            ' other too.
            Schema.Add(New PropertyInfoBase With {.Name = "ProductId", .ColumnName = "PRODUCT_ID", .Type = GetType(Long), .IsKey = True})
            Schema.Add(New StringValuePropertyInfo With {.Name = "OrganizationUnitId", .ColumnName = "ORGANIZATION_UNIT_ID"})
            Schema.Add(New Generated.DateValuePropertyInfo With {.Name = "AvailableDate", .ColumnName = "AVAILABLE_DATE"})
        End Sub

        Friend Shared Function NewSchema() As Schema
            Dim Schema As New Schema
            DescribeProduct(Schema)
            Return Schema
        End Function

        Protected Overrides Sub InitializeSchema()
            DescribeProduct(Schema)
        End Sub

        Protected Overrides Function CreateItem(ByVal Row As DataRow) As BusinessObject
            ' Each row becomes an item through the shared factory, which is given the Product type
            ' and this collection as container.
            Return Generated.CustomisedTypes.CreateItem(GetType(Product), Me, Row)
        End Function

        Default Public Shadows ReadOnly Property Item(ByVal nIndex As Integer) As IProduct Implements IProducts.Item
            Get
                ' This typed indexer shadows the base one. DirectCast throws InvalidCastException
                ' if the item at nIndex does not implement IProduct.
                Return DirectCast(MyBase.Item(nIndex), IProduct)
            End Get
        End Property

    End Class

End Namespace
