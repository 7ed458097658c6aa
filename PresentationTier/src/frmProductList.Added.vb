Imports SMmodule.SMmodule

''' <summary>
''' The rest of frmProductList: the named values its code reads (the modes, the categories' "all"
''' row, the members the combos bind, the kinds of category (Number, as frmCategoriesList writes
''' it), message ids and kind) and the steps its load calls, done with the list and mode methods.
''' </summary>
Partial Public Class frmProductList
    Private Const gcModeNothing As String = "VIEW"
    Private Const gcModeNew As String = "ADD"
    Private Const gcModeEdit As String = "EDIT"
    Private Const KIND_OF_FORM_VIEW As String = gcModeNothing
    Private Const KIND_OF_FORM_ADD_NEW As String = gcModeNew
    Private Const KIND_OF_FORM_EDIT As String = gcModeEdit
    Private Const gcIDTatCa As String = ""
    Private Const gcNameTatCa As String = "Tất cả"
    Private Const gcName2TatCa As String = "All"
    Private Const gconIDCol As String = "ID"
    Private Const gconNameCol As String = "Name"
    Private Const gconName2Col As String = "Name2"
    Private Const gconAgencyCol As String = "NAME"
    ' A category of one unit ("THUNG") takes the product's own unit; one of two units ("BALO") its units.
    Private Const ProductIsByBaoBi As String = "THUNG"
    Private Const ProductIsHangTon As String = "BALO"
    Private Const CHUA_NHAP_DU_LIEU As String = "Not entered"
    Private Const CHUA_CHON_DU_LIEU As String = "Not chosen"
    Private Const MA_SAN_PHAM_BI_TRUNG As String = "The product code exists"
    Private Const MSG_INFORMATION As String = mCONST_INFO

    ''' <summary>The form opens browsing.</summary>
    Private Sub mThietLapKhoaBaoMat()
        mMode = gcModeNothing
        ModeHasChanged(mMode)
    End Sub

    ''' <summary>The category filter, whose first row ("all") lists every product.</summary>
    Private Sub mFillData(ByVal session As String)
        DoListCategoriesForProductList()
    End Sub

    ''' <summary>The product's category combo.</summary>
    Private Sub InitColumnTitle(ByVal session As String)
        DoListCategoryID()
    End Sub

    ''' <summary>The search-by combo.</summary>
    Private Sub SetStatusByLang()
        DoListCategory()
    End Sub

    ''' <summary>The units of the unit box.</summary>
    Private Sub InitPrivateGird()
        UnitListShow()
    End Sub

    ''' <summary>The list's own events are wired by Handles; nothing is left to wire.</summary>
    Private Sub InitEventDGrid()
    End Sub
End Class
