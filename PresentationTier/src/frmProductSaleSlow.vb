Imports BussinessTier
Imports SMmodule.SMmodule

Public Class frmProductSaleSlow
    Private mstrReportName As String
    Private mstrModuleID As String = String.Empty 'Lưu tên chức năng

#Region " Hàm dựng "
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The parameterless constructor leaves mstrModuleID empty for mSetRightForm.
    ''' </summary>
    Public Sub New(ByVal _menuItemID As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mstrModuleID = _menuItemID
    End Sub

#End Region

#Region " Sự kiện "
    Private Sub frmProductSaleSlow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call mSetRightForm(Me, mstrModuleID) 'Thiết lập quyền truy xuất chức năng

        Call mFillTitleControl(Me, mStrLang)
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrint.Click
        Call ShowProductSaleSlow() 'Xem và in danh sách hàng bán chậm
    End Sub
#End Region

#Region " Hàm dùng chung  "

    'Nội dung:  Xem và in danh sách hàng bán chậm
    'Tham số:   None 
    'Giá trị trả về: None
    Private Sub ShowProductSaleSlow()
        Dim lStrReportType As String 'Lưu kiểu in ấn, xem qua thành phần Control Báo cáo 

        Dim lObjReportDocument As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing
        Dim lFrmReportViewer As frmReportViewer = Nothing
        Try
            'Hiển thị biểu tượng 
            If mFrmWaiting Is Nothing Then
                mFrmWaiting = New frmWaiting
                mFrmWaiting.Show()
            Else
                mFrmWaiting.Show()
            End If
            ' Lets the waiting form paint before the report is built.
            Application.DoEvents()

            lStrReportType = GetReportType() 'Lấy kiểu báo cáo

            lObjReportDocument = New CrystalDecisions.CrystalReports.Engine.ReportDocument 'Đối tượng báo cáo
            lFrmReportViewer = New frmReportViewer 'Form hiển thị báo cáo

            Dim lDstReport As New DataSet
            Dim lStrReportName As String = String.Empty 'Chứa tên báo cáo

            'Thêm thông tin công ty
            lDstReport.Tables.Add(mInitTable_CompanyInfo(datFromDate.Value, datToDate.Value).Copy())

            ' CInt rounds half to even, so 2.5 days becomes 2 and 3.5 becomes 4; a value beyond
            ' the Integer range throws and is reported below. Only the date part of datToDate is
            ' passed, so the time of day never affects the cutoff. A DataTable can belong to one
            ' DataSet only, hence the copy.
            lDstReport.Tables.Add(ReportBus.TableRpt_ProductSaleSlow(CInt(mGetNumberDouble(txtQuantityDay.Text)), datToDate.Value.Date).Copy)

            'Nạp  tên báo cáo 
            lStrReportName = "rptProductSaleSlow.rpt"

            lObjReportDocument.Load(mStrReportFolder & "\" & lStrReportName)
            lObjReportDocument.SetDataSource(lDstReport)

            lFrmReportViewer.CrystalReportViewer1.ReportSource = lObjReportDocument
            Call mShowReportViewer(lObjReportDocument, lStrReportType, lFrmReportViewer)

        Catch ex As Exception
            If lFrmReportViewer IsNot Nothing Then lFrmReportViewer.Dispose()
            If lObjReportDocument IsNot Nothing Then lObjReportDocument.Close() : lObjReportDocument.Dispose()
            Call mShowException(ex)
        Finally
            ' Runs on success and on failure, so the shared waiting form is always hidden, never
            ' disposed.
            If mFrmWaiting IsNot Nothing Then mFrmWaiting.Hide()
        End Try
    End Sub

    'Nội dung: Lấy kiểu in ấn hiển thị
    'Tham số: None
    'Giá trị trả về: Kiểu in ấn hiển thị
    Private Function GetReportType() As String
        Dim lStrResult As String = String.Empty 'Kiểu in ấn hiển thị

        If radScreen.Checked Then 'Đối tượng hiển thị
            lStrResult = mcstShowReportType_View
        ElseIf radPrinter.Checked Then 'Đối tượng máy in
            lStrResult = mcstShowReportType_PrintOut
        ElseIf radExcel.Checked Then 'Đối tượng Excel
            lStrResult = mcstShowReportType_Excel
        ElseIf radWord.Checked Then 'Đối tượng Word
            lStrResult = mcstShowReportType_Word
        ElseIf radAcrobat.Checked Then 'Đối tượng Acrobat
            lStrResult = mcstShowReportType_PDF
        End If

        ' Empty only when no button is checked; radScreen starts checked.
        Return lStrResult
    End Function
#End Region

End Class
