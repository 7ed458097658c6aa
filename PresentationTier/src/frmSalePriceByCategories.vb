' Shows one grid row per category and lets the user enter new sale prices for each category's
' products. The string in STATUS switches the form between a view state and an edit state. From
' the view state, btnEdit unlocks the grid and relabels both buttons. From the edit state, btnEdit
' writes every row through ProductBus, while btnExit drops the changes. Either way back to the
' view state locks the grid and rebuilds it from CategoriesBus, so typed values are cleared after
' a save or a cancel.
Imports System.Resources
Imports System.Globalization
Imports SMmodule
Imports BussinessTier
Imports EntityTier
Public Class frmSalePriceByCategories
#Region "Member"
    Dim rm As New ResourceManager("VM.Language", GetType(frmSalePriceByCategories).Assembly)
    Dim ci As System.Globalization.CultureInfo = CultureInfo.CurrentCulture()
    ''' <summary>
    ''' The handlers compare this, uppercased, with the resource strings for "them" (view state) and
    ''' "luu" or "cap_nhat" (edit state); any other value makes both buttons do nothing.
    ''' </summary>
    Dim STATUS As String = rm.GetString("them", ci) ''Trang thai form
    Dim _ID As String = String.Empty
    Dim iInvoiceID As Integer
    Dim strEdit As String = rm.GetString("sua", ci)
    Dim strEditToolTip As String = rm.GetString("cap_nhat_hand", ci)
    Dim strAdd As String = rm.GetString("luu", ci)
    Dim strAddToolTip As String = rm.GetString("cap_nhat_tu_dong", ci)
    Dim strClose As String = rm.GetString("dong", ci)
    Dim strCloseToolTip As String = rm.GetString("dong_hand", ci)

    Dim strCancel As String = rm.GetString("bo_qua", ci)
    Dim strCancelToolTip As String = rm.GetString("bo_qua_hand", ci)
    Dim index As Integer = 0
    Private _UserList As String = String.Empty

#End Region
#Region "Properties"
    Dim clrWhiteSmoke As Color = Color.WhiteSmoke
    Dim clrWhite As Color = Color.White
    Dim arrColor As New ArrayList
    Dim bolPermission As Boolean = False
    Dim strItemID As String
#End Region
#Region "Constructor"
    Public Sub New()
        InitializeComponent()
        SMmodule.mCloseOnEscape(Me)
    End Sub
    Public Sub New(ByVal _itemID As String)
        InitializeComponent()
        SMmodule.mCloseOnEscape(Me)
        ' Kept for the rights check that runs in Load.
        strItemID = _itemID
    End Sub
#End Region
#Region "Permission"
#End Region
#Region "Menthod"
    ''' <summary>
    ''' Rebuilds the grid from scratch, which also discards unsaved edits. Cells are filled by
    ''' position from a five-slot array. Slot 3 is never set, and slot 4 stays empty when both units
    ''' match, e.g. UnitID and UnitID2 both equal leaves that cell blank.
    ''' </summary>
    Private Sub mLoadData()
        Me.dgDetail.Rows.Clear()
        Dim arr As ArrayList = CategoriesBus.GetListArr
        For Each objCategories As CategoriesEntity In arr
            Dim arrs(4) As String
            arrs(0) = objCategories.ID
            arrs(1) = objCategories.Name
            arrs(2) = objCategories.UnitID
            If objCategories.UnitID2 <> objCategories.UnitID Then
                arrs(4) = objCategories.UnitID2
            End If
            Me.dgDetail.Rows.Add(arrs)
        Next
    End Sub
    Private Sub mUpdateProduct()
        For Each row As DataGridViewRow In Me.dgDetail.Rows

            ' Every row is sent, edited or not. Both edit cells go through mGetNumBerSQL, and each
            ' call carries today's date in the database date format.
            ProductBus.UpdateSalePriceByCategoryID(row.Cells(colCategoryID.Name).Value, mGetNumBerSQL(row.Cells(colEditValue1.Name).Value), mGetNumBerSQL(row.Cells(colEditValue2.Name).Value), row.Cells(colUnit.Name).Value, row.Cells(colUnit2.Name).Value, Now.Date.ToString(sys_DBDateFormat))
        Next
    End Sub
#End Region
#Region "Event"
#End Region
#Region "Action"

    Private Sub frmSalePriceByCategories_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        mSetRightForm(Me, strItemID)
        mFillTitleControl(Me, mStrLang)
        ' Locked to match the initial view state in STATUS.
        Me.dgDetail.ReadOnly = True
        mLoadData()
    End Sub
#End Region
#Region "Button"
    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Select Case STATUS.ToUpper
            Case rm.GetString("them", ci).ToUpper
                STATUS = rm.GetString("luu", ci)
                Me.dgDetail.ReadOnly = False
                mSetCaptionForButton(btnEdit, strAdd, strAddToolTip)
                mSetIconButton(btnEdit, 2)
                mSetCaptionForButton(btnExit, strCancel, strCancelToolTip)
                mSetIconButton(btnExit, 2)
            ' Writes first, then resets the state and reloads, so the grid shows what
            ' CategoriesBus returns after the update.
            Case rm.GetString("luu", ci).ToUpper, rm.GetString("cap_nhat", ci).ToUpper
                mUpdateProduct()
                STATUS = rm.GetString("them", ci)
                Me.dgDetail.ReadOnly = True
                mSetCaptionForButton(btnEdit, strEdit, strEditToolTip)
                mSetIconButton(btnEdit, 1)
                mSetCaptionForButton(btnExit, strClose, strCloseToolTip)
                mSetIconButton(btnExit, 1)
                SMmodule.mShowMessage(String.Empty, String.Empty, "ProductList.MessageSuccess", mStrCaptionMessage)
                mLoadData()

        End Select
    End Sub
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Select Case STATUS.ToUpper
            Case rm.GetString("them", ci).ToUpper
                Me.Close()
            ' Cancel skips mUpdateProduct, and mLoadData then overwrites the typed values.
            Case rm.GetString("luu", ci).ToUpper, rm.GetString("cap_nhat", ci).ToUpper
                STATUS = rm.GetString("them", ci)
                Me.dgDetail.ReadOnly = True
                mSetCaptionForButton(btnEdit, strEdit, strEditToolTip)
                mSetCaptionForButton(btnExit, strClose, strCloseToolTip)
                SMmodule.mSetIconButton(btnEdit, 1)
                SMmodule.mSetIconButton(btnExit, 1)
                mLoadData()
        End Select
    End Sub
#End Region
End Class
