' Prepares the form on load by calling mFillTitleControl with mStrLang, then FindRole,
' LoadGridColumnCaption and LoadData, in that order. It then sets the date filter and the store
' fields, and attaches the context menu.
Imports System.Windows.Forms.DataGridViewCell
Imports System.Windows.Forms.DataGridViewTextBoxCell

Imports System.Data.SqlClient
Imports System.Data.DataTable
Imports System.Math
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices.Marshal
Imports System.Reflection.Assembly
Imports VELRIVIA.UserCtr
Imports SMmodule.SMmodule
Imports SMModule.SMcommon
Imports EntityTier.BaseEntity
Imports DataAccessTier.NewDataAccess
Imports VELRIVIA.Protect
Imports BussinessTier.UserBus
Imports BussinessTier.StoreBus


Partial Public Class frmInnerExport2
    Inherits System.Windows.Forms.Form

    Dim mImportDetail As String
    Private Sub frmInnerExport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mFillTitleControl(Me, mStrLang)

        FindRole()

        LoadGridColumnCaption()

        LoadData()


        ' Sets the start date to the first day of the current month at midnight; on 17 March it
        ' becomes 1 March.
        dtpFromDate.Value = New DateTime(Now.Year, Now.Month, 1)

        ' With no store selected, txtStoreName stays as it is and mImportDetail stays Nothing.
        If mStoreID <> String.Empty Then
            txtStoreName.Text = StoreBus.GetItemByKey(mStoreID).Name
            If ConfigBus.GetItemByKey("vphm").Value + String.Empty = "vphm2" Then
                ' mImportDetail starts as Nothing, so the result begins with a space and then the
                ' store's Sign.
                mImportDetail = mImportDetail + " " + StoreBus.GetItemByKey(mStoreID).Sign + String.Empty
            Else
                mImportDetail = "slnk"
            End If
        End If
        ' Assigns the menu to the form but keeps it hidden and fully transparent.
        ContextMenuStrip1.Visible = False
        Me.ContextMenuStrip = ContextMenuStrip1
        ContextMenuStrip1.Opacity = 0
        addItems(DataCollection, DataCollectionByName)
    End Sub
End Class
