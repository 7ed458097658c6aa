' Prepares the export form on load: titles for the current language, the current store's name and
' sign, the order, customer and employee lists, the month picker and a transparent shortcut menu.
Imports SMmodule
Partial Public Class frmExport
    Inherits System.Windows.Forms.Form


#Region "FormEvents"
#End Region



#Region "FormControlEvents"
#End Region

    Private Sub frmSM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mFillTitleControl(Me, mStrLang)
        ' With no current store, the store box stays unset and mStrSign stays Nothing rather
        ' than empty.
        If mStoreID <> String.Empty Then
            Me.lblStoreName_value.Text = BussinessTier.StoreBus.GetItemByKey(mStoreID).Name
            ' Appending String.Empty turns a Nothing value into an empty string, so neither this
            ' comparison nor the stored sign is ever Nothing.
            If BussinessTier.ConfigBus.GetItemByKey("283101").Value + String.Empty = "38" Then
                mStrSign = BussinessTier.StoreBus.GetItemByKey(mStoreID).Sign + String.Empty
            Else
                mStrSign = String.Empty
            End If
        End If
        GetListOrder()
        GetListCustomerInMonth()
        LoadEmployeeList()
        Me.dtpMonth.Value = New Date(year, month, 1)
        Me.cMenuShortKey.Visible = False
        Me.ContextMenuStrip = cMenuShortKey
        ' Zero opacity leaves the attached menu invisible when opened.
        cMenuShortKey.Opacity = 0
        addItems(DataCollection, DataCollectionByName)
    End Sub
End Class
