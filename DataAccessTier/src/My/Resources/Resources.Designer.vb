Option Strict On
Option Explicit On


Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("DataAccessTier.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @Action.
        '''</summary>
        Friend ReadOnly Property constAction() As String
            Get
                Return ResourceManager.GetString("constAction", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @Amount.
        '''</summary>
        Friend ReadOnly Property constAmount() As String
            Get
                Return ResourceManager.GetString("constAmount", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @AmountNoneVAT.
        '''</summary>
        Friend ReadOnly Property constAmountNoneVAT() As String
            Get
                Return ResourceManager.GetString("constAmountNoneVAT", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @BeginDateOfPayment.
        '''</summary>
        Friend ReadOnly Property constBeginDateOfPayment() As String
            Get
                Return ResourceManager.GetString("constBeginDateOfPayment", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @CustomerAddress.
        '''</summary>
        Friend ReadOnly Property constCustomerAddress() As String
            Get
                Return ResourceManager.GetString("constCustomerAddress", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @CustomerID.
        '''</summary>
        Friend ReadOnly Property constCustomerID() As String
            Get
                Return ResourceManager.GetString("constCustomerID", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @CustomerName.
        '''</summary>
        Friend ReadOnly Property constCustomerName() As String
            Get
                Return ResourceManager.GetString("constCustomerName", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @Date.
        '''</summary>
        Friend ReadOnly Property constDate() As String
            Get
                Return ResourceManager.GetString("constDate", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @DeliveryAddress.
        '''</summary>
        Friend ReadOnly Property constDeliveryAddress() As String
            Get
                Return ResourceManager.GetString("constDeliveryAddress", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @DeliveryDate.
        '''</summary>
        Friend ReadOnly Property constDeliveryDate() As String
            Get
                Return ResourceManager.GetString("constDeliveryDate", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @DeliveryStatus.
        '''</summary>
        Friend ReadOnly Property constDeliveryStatus() As String
            Get
                Return ResourceManager.GetString("constDeliveryStatus", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @DeliveryTime.
        '''</summary>
        Friend ReadOnly Property constDeliveryTime() As String
            Get
                Return ResourceManager.GetString("constDeliveryTime", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @Deposit.
        '''</summary>
        Friend ReadOnly Property constDeposit() As String
            Get
                Return ResourceManager.GetString("constDeposit", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @Description.
        '''</summary>
        Friend ReadOnly Property constDescription() As String
            Get
                Return ResourceManager.GetString("constDescription", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @EmployeeID.
        '''</summary>
        Friend ReadOnly Property constEmployeeID() As String
            Get
                Return ResourceManager.GetString("constEmployeeID", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @Extras.
        '''</summary>
        Friend ReadOnly Property constExtras() As String
            Get
                Return ResourceManager.GetString("constExtras", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @Fax.
        '''</summary>
        Friend ReadOnly Property constFax() As String
            Get
                Return ResourceManager.GetString("constFax", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @ID.
        '''</summary>
        Friend ReadOnly Property constID() As String
            Get
                Return ResourceManager.GetString("constID", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @Note.
        '''</summary>
        Friend ReadOnly Property constNote() As String
            Get
                Return ResourceManager.GetString("constNote", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @NoteOther.
        '''</summary>
        Friend ReadOnly Property constNoteOther() As String
            Get
                Return ResourceManager.GetString("constNoteOther", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @Number.
        '''</summary>
        Friend ReadOnly Property constNumber() As String
            Get
                Return ResourceManager.GetString("constNumber", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @NumberDateOfPayment.
        '''</summary>
        Friend ReadOnly Property constNumberDateOfPayment() As String
            Get
                Return ResourceManager.GetString("constNumberDateOfPayment", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @OrderDetailID.
        '''</summary>
        Friend ReadOnly Property constOrderDetailID() As String
            Get
                Return ResourceManager.GetString("constOrderDetailID", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @OrderID.
        '''</summary>
        Friend ReadOnly Property constOrderID() As String
            Get
                Return ResourceManager.GetString("constOrderID", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @OrderStatus.
        '''</summary>
        Friend ReadOnly Property constOrderStatus() As String
            Get
                Return ResourceManager.GetString("constOrderStatus", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @OrderVendorID.
        '''</summary>
        Friend ReadOnly Property constOrderVendorID() As String
            Get
                Return ResourceManager.GetString("constOrderVendorID", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @OrderVendorStatus.
        '''</summary>
        Friend ReadOnly Property constOrderVendorStatus() As String
            Get
                Return ResourceManager.GetString("constOrderVendorStatus", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @PaymentTerm.
        '''</summary>
        Friend ReadOnly Property constPaymentTerm() As String
            Get
                Return ResourceManager.GetString("constPaymentTerm", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @ProductID.
        '''</summary>
        Friend ReadOnly Property constProductID() As String
            Get
                Return ResourceManager.GetString("constProductID", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @Qty1.
        '''</summary>
        Friend ReadOnly Property constQty1() As String
            Get
                Return ResourceManager.GetString("constQty1", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @Qty2.
        '''</summary>
        Friend ReadOnly Property constQty2() As String
            Get
                Return ResourceManager.GetString("constQty2", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @Qty3.
        '''</summary>
        Friend ReadOnly Property constQty3() As String
            Get
                Return ResourceManager.GetString("constQty3", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @Quantity.
        '''</summary>
        Friend ReadOnly Property constQuantity() As String
            Get
                Return ResourceManager.GetString("constQuantity", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @Quantity2.
        '''</summary>
        Friend ReadOnly Property constQuantity2() As String
            Get
                Return ResourceManager.GetString("constQuantity2", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @QuantityRate.
        '''</summary>
        Friend ReadOnly Property constQuantityRate() As String
            Get
                Return ResourceManager.GetString("constQuantityRate", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @QuotationID.
        '''</summary>
        Friend ReadOnly Property constQuotationID() As String
            Get
                Return ResourceManager.GetString("constQuotationID", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @ReceivedDate.
        '''</summary>
        Friend ReadOnly Property constReceivedDate() As String
            Get
                Return ResourceManager.GetString("constReceivedDate", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @Receiver.
        '''</summary>
        Friend ReadOnly Property constReceiver() As String
            Get
                Return ResourceManager.GetString("constReceiver", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @ReceiverIDAddress.
        '''</summary>
        Friend ReadOnly Property constReceiverIDAddress() As String
            Get
                Return ResourceManager.GetString("constReceiverIDAddress", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @ReceiverIDDate.
        '''</summary>
        Friend ReadOnly Property constReceiverIDDate() As String
            Get
                Return ResourceManager.GetString("constReceiverIDDate", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @ReceiverIDNumber.
        '''</summary>
        Friend ReadOnly Property constReceiverIDNumber() As String
            Get
                Return ResourceManager.GetString("constReceiverIDNumber", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @ReceiverTel.
        '''</summary>
        Friend ReadOnly Property constReceiverTel() As String
            Get
                Return ResourceManager.GetString("constReceiverTel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @RootID.
        '''</summary>
        Friend ReadOnly Property constRootID() As String
            Get
                Return ResourceManager.GetString("constRootID", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @Sign.
        '''</summary>
        Friend ReadOnly Property constSign() As String
            Get
                Return ResourceManager.GetString("constSign", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @Spec.
        '''</summary>
        Friend ReadOnly Property constSpec() As String
            Get
                Return ResourceManager.GetString("constSpec", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @Status.
        '''</summary>
        Friend ReadOnly Property constStatus() As String
            Get
                Return ResourceManager.GetString("constStatus", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @StoreID.
        '''</summary>
        Friend ReadOnly Property constStoreID() As String
            Get
                Return ResourceManager.GetString("constStoreID", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @TaxAmount.
        '''</summary>
        Friend ReadOnly Property constTaxAmount() As String
            Get
                Return ResourceManager.GetString("constTaxAmount", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @TaxRate.
        '''</summary>
        Friend ReadOnly Property constTaxRate() As String
            Get
                Return ResourceManager.GetString("constTaxRate", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @Tel.
        '''</summary>
        Friend ReadOnly Property constTel() As String
            Get
                Return ResourceManager.GetString("constTel", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @UnitID.
        '''</summary>
        Friend ReadOnly Property constUnitID() As String
            Get
                Return ResourceManager.GetString("constUnitID", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @UnitID2.
        '''</summary>
        Friend ReadOnly Property constUnitID2() As String
            Get
                Return ResourceManager.GetString("constUnitID2", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @UnitPrice.
        '''</summary>
        Friend ReadOnly Property constUnitPrice() As String
            Get
                Return ResourceManager.GetString("constUnitPrice", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @UnitPriceNoneVAT.
        '''</summary>
        Friend ReadOnly Property constUnitPriceNoneVAT() As String
            Get
                Return ResourceManager.GetString("constUnitPriceNoneVAT", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @UpdateTime.
        '''</summary>
        Friend ReadOnly Property constUpdateTime() As String
            Get
                Return ResourceManager.GetString("constUpdateTime", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @UserID.
        '''</summary>
        Friend ReadOnly Property constUserID() As String
            Get
                Return ResourceManager.GetString("constUserID", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @VendorAddress.
        '''</summary>
        Friend ReadOnly Property constVendorAddress() As String
            Get
                Return ResourceManager.GetString("constVendorAddress", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @VendorID.
        '''</summary>
        Friend ReadOnly Property constVendorID() As String
            Get
                Return ResourceManager.GetString("constVendorID", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to @VendorName.
        '''</summary>
        Friend ReadOnly Property constVendorName() As String
            Get
                Return ResourceManager.GetString("constVendorName", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the stored procedure name for vendor-store actions.
        '''</summary>
        Friend ReadOnly Property GetAction() As String
            Get
                Return ResourceManager.GetString("GetAction", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to the stored procedure name for vendor actions.
        '''</summary>
        Friend ReadOnly Property GetVendorAction() As String
            Get
                Return ResourceManager.GetString("GetVendorAction", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
