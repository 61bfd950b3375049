' The members of IOrderMasters that no job of this program calls: they throw NotImplementedException
' (the README lists them). The members jobs use are in the other part of OrderMasters.
Namespace User.OrderInfo

    Partial Public Class OrderMasters
        Implements Global.CALNENIX.API.OrderInfo.IOrderMasters

#Region " IOrderMasters members no job of this program calls "

        ''' <summary>
        ''' The member is Private, so code typed as OrderMasters cannot call it by name and only a
        ''' call through an IOrderMasters reference reaches it. Items for this collection come from
        ''' rows through CreateItem in OrderMaster.vb.
        ''' </summary>
        Private Function NI001_CreateNew() As Global.CALNENIX.API.OrderInfo.IOrderMaster Implements Global.CALNENIX.API.OrderInfo.IOrderMasters.CreateNew
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' Through IOrderMasters, AddNew gives no new order and adds nothing to the collection.
        ''' </summary>
        Private Function NI002_AddNew() As Global.CALNENIX.API.OrderInfo.IOrderMaster Implements Global.CALNENIX.API.OrderInfo.IOrderMasters.AddNew
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' No index is returned. [Item] is never read, so passing Nothing gives the same
        ''' NotImplementedException as passing a real order.
        ''' </summary>
        Private Function NI003_Add(ByVal [Item] As Global.CALNENIX.API.OrderInfo.IOrderMaster) As Integer Implements Global.CALNENIX.API.OrderInfo.IOrderMasters.Add
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' Removal through IOrderMasters leaves the collection unchanged, because the exception
        ''' comes before [Item] is looked at.
        ''' </summary>
        Private Sub NI004_Remove(ByVal [Item] As Global.CALNENIX.API.OrderInfo.IOrderMaster) Implements Global.CALNENIX.API.OrderInfo.IOrderMasters.Remove
            Throw New NotImplementedException()
        End Sub

        ''' <summary>
        ''' Loading by order number through IOrderMasters.Fill raises the exception. The Item
        ''' indexer in OrderMaster.vb only reads items the base collection already holds.
        ''' </summary>
        Private Sub NI005_Fill(ByVal [OrderNumber] As String) Implements Global.CALNENIX.API.OrderInfo.IOrderMasters.Fill
            Throw New NotImplementedException()
        End Sub

        ''' <summary>
        ''' This overload takes a product, a customer and a sub-customer. VB binds it to the
        ''' IOrderMasters.CreateNewOrder overload with the same parameter list, and ContractId's
        ''' default is never read.
        ''' </summary>
        Private Function NI006_CreateNewOrder(ByVal [ProductID] As Long, ByVal [CustomerID] As String, ByVal [SubCustomerId] As Integer, Optional ByVal [ContractId] As Long = 0L) As Global.CALNENIX.API.OrderInfo.IOrderMaster Implements Global.CALNENIX.API.OrderInfo.IOrderMasters.CreateNewOrder
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' This is the shipping-customer overload of CreateNewOrder. None of its optional defaults,
        ''' Quantity = 1 included, is read before the exception.
        ''' </summary>
        Private Function NI007_CreateNewOrder(ByVal [ShipCustomerId] As String, Optional ByVal [ShipSubCustomerId] As Integer = 0, Optional ByVal [ProductID] As Integer = 0, Optional ByVal [RateStructure] As String = Nothing, Optional ByVal [RateCode] As String = Nothing, Optional ByVal [ShipVia] As String = Nothing, Optional ByVal [Quantity] As Integer = 1, Optional ByVal [BillCustomerId] As String = Nothing, Optional ByVal [BillSubCustomerId] As Integer = 0) As Global.CALNENIX.API.OrderInfo.IOrderMaster Implements Global.CALNENIX.API.OrderInfo.IOrderMasters.CreateNewOrder
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' No order, line or property name is looked up, so an unknown order number gives the same
        ''' exception as a valid one.
        ''' </summary>
        Private Function NI008_GetDeSerializedData(ByVal [OrderNumber] As String, ByVal [OrderLineNumber] As Integer, ByVal [PropertyName] As String) As String Implements Global.CALNENIX.API.OrderInfo.IOrderMasters.GetDeSerializedData
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' Lookup by order number is not available through IOrderMasters. Lookup by position goes
        ''' through the Item indexer.
        ''' </summary>
        Private Function NI009_GetOrder(ByVal [OrderNumber] As String) As Global.CALNENIX.API.OrderInfo.IOrderMaster Implements Global.CALNENIX.API.OrderInfo.IOrderMasters.GetOrder
            Throw New NotImplementedException()
        End Function

        ''' <summary>
        ''' PrintACKorINV does not read this property; it gets the report definition file from
        ''' GetReportDefinitionFile.
        ''' </summary>
        Private ReadOnly Property NI010_ReportFileName() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMasters.ReportFileName
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' Both accessors throw, so setting this flag through IOrderMasters stores nothing. The
        ''' class has no field that could hold it.
        ''' </summary>
        Private Property NI011_SkipPastMeetingValidation() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMasters.SkipPastMeetingValidation
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' As with SkipPastMeetingValidation, neither reading nor assigning this flag through the
        ''' interface succeeds.
        ''' </summary>
        Private Property NI012_SkipBadAddressValidation() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMasters.SkipBadAddressValidation
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Neither accessor succeeds through IOrderMasters, so callers cannot turn this check off.
        ''' </summary>
        Private Property NI013_SkipAlreadyRegisteredValidation() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMasters.SkipAlreadyRegisteredValidation
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Both accessors throw, so a caller cannot switch this validation off before creating an
        ''' order.
        ''' </summary>
        Private Property NI014_SkipMeetingCountValidation() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMasters.SkipMeetingCountValidation
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' The assigned value is discarded by the throwing setter, and reading the property
        ''' afterwards throws as well.
        ''' </summary>
        Private Property NI015_WorkflowId() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMasters.WorkflowId
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Paired with WorkflowId; neither member keeps a value, so the two cannot be set together
        ''' through IOrderMasters.
        ''' </summary>
        Private Property NI016_WorkflowName() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMasters.WorkflowName
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Reading or writing this flag through IOrderMasters throws, so it cannot be used to hold
        ''' an order back from saving.
        ''' </summary>
        Private Property NI017_NotReadyToSaveFlag() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMasters.NotReadyToSaveFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Product has its own SegmentQualifier1 in Product.IProduct.vb, and it throws too, so
        ''' neither interface offers this qualifier.
        ''' </summary>
        Private Property NI018_SegmentQualifier1() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMasters.SegmentQualifier1
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Same behaviour as SegmentQualifier1, for the second qualifier; the value passed to Set
        ''' is never kept.
        ''' </summary>
        Private Property NI019_SegmentQualifier2() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMasters.SegmentQualifier2
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' The interface declares this property ReadOnly, so there is only a getter.
        ''' </summary>
        Private ReadOnly Property NI020_UpdateableMemberBenefitsString() As String Implements Global.CALNENIX.API.OrderInfo.IOrderMasters.UpdateableMemberBenefitsString
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' Read-only through IOrderMasters; no address is examined before the exception.
        ''' </summary>
        Private ReadOnly Property NI021_IsDomesticAddress() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMasters.IsDomesticAddress
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' Both accessors throw, so preview mode cannot be turned on or queried through
        ''' IOrderMasters.
        ''' </summary>
        Private Property NI022_CreateOrderInPreviewMode() As Boolean Implements Global.CALNENIX.API.OrderInfo.IOrderMasters.CreateOrderInPreviewMode
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

#End Region

    End Class

End Namespace
