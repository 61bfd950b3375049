' Extends the inherited product class with a group-product picker list and a way to save product
' sort order. getGroupProducts builds a two-column Code/Description table from a query that it
' sends through ReturnDataTableQuery. ReturnDataTableQuery passes the request to App.GetData and
' unpacks the result into a DataSet. UpdateProductSortOrder sends a string payload and the current
' context's user id to a stored procedure through App.Execute, then reports whether the call
' succeeded. Every constructor only forwards to the base class.
Option Strict Off

Imports System.Text
Imports CALNENIX.Types
Imports CALNENIX.Interfaces
Imports CALNENIX.API.Core
Imports CALNENIX.Shared

Imports CALNENIX.SqlObjects
Imports CALNENIX.DataAccess

<Serializable()> _
 Public Class Product
    Inherits CALNENIX.API.User.ProductInfo.Product

    ''' <summary>
    ''' Serialization constructor for the Serializable class; it hands the stored state to the base
    ''' class during deserialization.
    ''' </summary>
    Public Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)
    End Sub

    Public Sub New()
        MyBase.New()
    End Sub


    Public Sub New(ByRef Container As IBusinessObjectCollection)
        MyBase.New(Container)
    End Sub

    Public Sub New(ByRef Container As IBusinessObjectCollection, ByRef Row As System.Data.DataRow)
        MyBase.New(Container, Row)
    End Sub

    Public Sub New(ByRef Schema As ISchema)
        MyBase.New(Schema)
    End Sub

    ''' <summary>
    ''' Bindable(True) marks this property as a data-binding source, such as a list control's data
    ''' source.
    ''' </summary>
    <System.ComponentModel.Bindable(True)> _
    Public ReadOnly Property getGroupProducts() As System.Data.DataTable
        Get
            Dim codes As CALNENIX.API.Core.ICodeList
            Dim re As System.Data.DataTable
            Dim row As System.Data.DataRow

            Dim ds As System.Data.DataSet
            Dim acodes As CALNENIX.API.ApplicationInfo.IApplicationCodes

            codes = New CALNENIX.API.Core.CodeList
            re = New System.Data.DataTable
            ' The column order matters: Code is index 0 and Description is index 1, and the rows
            ' below are filled by index.
            re.Columns.Add(New System.Data.DataColumn("Code", GetType(System.String)))
            re.Columns.Add(New System.Data.DataColumn("Description", GetType(System.String)))

            Dim sb As New StringBuilder
            Dim oDataRow As DataRow
            With sb
                ' The query filter excludes the current product's own id, so a product's group
                ' list never offers the product itself.
                .Append("SELECT PRODUCT_ID,SHORT_NAME FROM SELVIBEX (NOLOCK) WHERE USR_ISGROUP_FLAG='Y' AND PRODUCT_ID <> " & Me.ProductId)
            End With
            Dim request As New SimpleRequest("TblOrderCount", sb.ToString, Nothing)
            ds = ReturnDataTableQuery(request)
            acodes = Nothing
            If Not ds Is Nothing Then
                ' The "Select Group" placeholder row is added first, and only when at least one
                ' group comes back. For example, two groups give three rows. A null or empty
                ' result leaves the table with columns but no rows.
                If ds.Tables(0).Rows.Count > 0 Then

                    row = re.NewRow()
                    row(0) = "----"
                    row(1) = "Select Group"
                    re.Rows.Add(row)

                    For Each oDataRow In ds.Tables(0).Rows
                        If (oDataRow("PRODUCT_ID") Is Nothing) OrElse oDataRow("PRODUCT_ID").ToString = False Then
                            'do nothing
                        Else
                            row = re.NewRow()
                            row(0) = oDataRow.Item("PRODUCT_ID").ToString
                            row(1) = oDataRow.Item("SHORT_NAME").ToString
                            re.Rows.Add(row)

                        End If

                    Next
                End If
            End If
            ' AcceptChanges marks the added rows as unchanged, so consumers see no pending
            ' inserts.
            re.AcceptChanges()
            Return re
        End Get

    End Property

    ''' <summary>
    ''' Runs the request through App.GetData and unpacks the result into a DataSet; any exception is
    ''' rethrown to the caller.
    ''' </summary>
    Private Function ReturnDataTableQuery(ByVal pSelectRequest As SimpleRequest) As System.Data.DataSet

        Dim selectRequest As RequestSet = Nothing
        Dim resultSet As IResultSet = Nothing
        Dim resultDataTable As System.Data.DataSet = Nothing

        Try
            selectRequest = New RequestSet

            resultSet = App.GetData(pSelectRequest)
            resultDataTable = resultSet.Unpack

        Catch ex As Exception
            Throw ex
        Finally

            ' Clearing happens in Finally, so it runs whether or not the query fails.
            If selectRequest IsNot Nothing Then
                selectRequest.Clear()
                selectRequest = Nothing
            End If

        End Try

        Return resultDataTable

    End Function

    Public Function UpdateProductSortOrder(ByVal Writer As String, ByVal userId As String) As Boolean
        Dim success As Boolean = False
        ' Writer is passed as the @Selected_Members_XML parameter, and @User_Id comes from the
        ' application context.
        Dim SortOrderSaveRequest As IStoredProcedureRequest = New StoredProcedureRequest("USP_PRODUCT_SORT_ORDER_SAVE")
        With SortOrderSaveRequest.InvocationParameters
            .Add(New StoredProcedureParameterItem("@Selected_Members_XML", Writer.ToString, ParameterDirection.Input))
            .Add(New StoredProcedureParameterItem("@User_Id", App.Context.UserId, ParameterDirection.Input))
        End With

        Dim SortOrderSaveQueryRequest As IQueryRequest = New QueryRequest(SortOrderSaveRequest, Nothing)
        Dim SortOrderSaveQueryResult As IQueryResult = App.Execute(SortOrderSaveQueryRequest)
        ' The method returns True only when the execution result reports success; otherwise it
        ' returns False.
        If SortOrderSaveQueryResult.Success Then
            success = True
        End If

        Return success

    End Function

End Class
