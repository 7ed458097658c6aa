''' <summary>
''' The program's report viewer: callers set CrystalReportViewer1.ReportSource to their report
''' and hand the form to SMmodule.mShowReportViewer, which shows it.
''' </summary>
Public Class frmReportViewer
    Inherits Form

    Public CrystalReportViewer1 As New CrystalDecisions.Windows.Forms.CrystalReportViewer With {.Dock = DockStyle.Fill}

    Public Sub New()
        Size = New Size(900, 600)
        WindowState = FormWindowState.Maximized
        Controls.Add(CrystalReportViewer1)
    End Sub
End Class
