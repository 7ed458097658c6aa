' Sets up the import form on load: it applies language-specific titles, shows the current store
' and picks an import prefix from the store's sign when the IsSignStore setting is "1". It then
' loads the invoice number and combo box inputs, sets the month picker to the first of the month
' and fills the grid.
Imports Microsoft.Office
Imports Microsoft.Office.Interop.Excel
Imports BussinessTier
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports.Engine
Imports BussinessTier.BussinessCls
Imports EntityTier
Imports SMmodule

Partial Public Class frmImport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stays Nothing when no store is selected, because it is only assigned inside the store check.
    ''' </summary>
    Dim currentImportPrefix As String

    Private Sub frmImport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call SMmodule.mFillTitleControl(Me, SMmodule.mStrLang)

        If (mStoreID <> String.Empty) Then
            lblStoreName_value.Text = StoreBus.GetItemByKey(mStoreID).Name
            If (ConfigBus.GetItemByKey("IsSignStore").Value + String.Empty = "1") Then
                currentImportPrefix = StoreBus.GetItemByKey(mStoreID).Sign & String.Empty
            Else
                currentImportPrefix = String.Empty
            End If
        End If

        LoadInvoiceNumber()
        LoadComboBoxInput()

        'Initialize dtpMonth value 
        dtpMonth.Value = New Date(year, month, 1)
        ' The shortcut menu is attached as the form's context menu but kept hidden and fully
        ' transparent.
        Me.cMenuShortKey.Visible = False
        Me.ContextMenuStrip = Me.cMenuShortKey
        cMenuShortKey.Opacity = 0 ' an chuot ben phai
        'Load grid by datacollection
        addItems(DataCollection, DataCollectionByName)
    End Sub

End Class
