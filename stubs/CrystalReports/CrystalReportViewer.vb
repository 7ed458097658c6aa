' Stand-in for CrystalDecisions.Windows.Forms.CrystalReportViewer (not the real Crystal Reports
' viewer): it shows each data table of its ReportSource (a ReportDocument) in a grid, one tab
' per table.
Namespace Windows.Forms
    Public Class CrystalReportViewer
        Inherits System.Windows.Forms.UserControl

        Private _source As Object
        Private ReadOnly tabs As New System.Windows.Forms.TabControl With {.Dock = System.Windows.Forms.DockStyle.Fill}

        Public Sub New()
            Controls.Add(tabs)
        End Sub

        Public Property ReportSource As Object
            Get
                Return _source
            End Get
            Set(ByVal value As Object)
                _source = value
                tabs.TabPages.Clear()
                Dim rpt = TryCast(value, CrystalReports.Engine.ReportDocument)
                If rpt Is Nothing Then Return
                For Each t As DataTable In rpt.Tables
                    Dim page As New System.Windows.Forms.TabPage(t.TableName)
                    page.Controls.Add(New System.Windows.Forms.DataGridView With {
                        .Dock = System.Windows.Forms.DockStyle.Fill, .ReadOnly = True,
                        .AllowUserToAddRows = False, .DataSource = t})
                    tabs.TabPages.Add(page)
                Next
            End Set
        End Property
    End Class
End Namespace
