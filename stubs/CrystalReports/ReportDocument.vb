' Stand-in for CrystalDecisions.CrystalReports.Engine.ReportDocument (not the real Crystal Reports
' engine, which is a renderer and is not rebuilt): it keeps the layout's path and the data tables
' given to SetDataSource; printing and export put those tables out as plain text, one table after
' another, a header line of column names and one tab-separated line per row.
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.IO

Namespace CrystalReports.Engine
    Public Class PrintOptions
        Public Property PaperSource As [Shared].PaperSource
        Public Property CustomPaperSource As Printing.PaperSource
    End Class

    Public Class ReportDocument
        Inherits System.ComponentModel.Component

        Friend ReadOnly Tables As New List(Of DataTable)
        Public Property FileName As String = String.Empty
        Public ReadOnly Property PrintOptions As New PrintOptions
        Public ReadOnly Property ExportOptions As New [Shared].ExportOptions

        ' The .rpt layout is not read: the path is kept as given.
        Public Sub Load(ByVal filename As String)
            Me.FileName = filename
        End Sub

        Public Sub SetDataSource(ByVal dataSet As DataSet)
            Tables.Clear()
            Tables.AddRange(dataSet.Tables.Cast(Of DataTable))
        End Sub

        Public Sub SetDataSource(ByVal dataTable As DataTable)
            Tables.Clear()
            Tables.Add(dataTable)
        End Sub

        Public Sub Close()
            Tables.Clear()
            FileName = String.Empty
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub

        Friend Function ToLines() As List(Of String)
            Dim lines As New List(Of String)
            For Each t As DataTable In Tables
                lines.Add(t.TableName)
                lines.Add(String.Join(vbTab, t.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName)))
                For Each r As DataRow In t.Rows
                    lines.Add(String.Join(vbTab, r.ItemArray.Select(Function(v) Convert.ToString(v))))
                Next
                lines.Add(String.Empty)
            Next
            Return lines
        End Function

        ' Writes the tables to DiskFileDestinationOptions.DiskFileName whatever the format.
        Public Sub Export()
            File.WriteAllLines(CType(ExportOptions.DestinationOptions, [Shared].DiskFileDestinationOptions).DiskFileName, ToLines())
        End Sub

        ' Prints the tables as text on the default printer; 0, 0 for the pages prints them all.
        Public Sub PrintToPrinter(ByVal nCopies As Integer, ByVal collated As Boolean, ByVal startPageN As Integer, ByVal endPageN As Integer)
            Dim lines As List(Of String) = ToLines()
            Dim n As Integer = 0
            Using doc As New PrintDocument, font As New Font(FontFamily.GenericMonospace, 9)
                doc.PrinterSettings.Copies = CShort(nCopies)
                doc.PrinterSettings.Collate = collated
                If PrintOptions.CustomPaperSource IsNot Nothing Then doc.DefaultPageSettings.PaperSource = PrintOptions.CustomPaperSource
                AddHandler doc.PrintPage,
                    Sub(sender As Object, e As PrintPageEventArgs)
                        Dim y As Single = e.MarginBounds.Top
                        While n < lines.Count AndAlso y + font.GetHeight(e.Graphics) <= e.MarginBounds.Bottom
                            e.Graphics.DrawString(lines(n), font, Brushes.Black, e.MarginBounds.Left, y)
                            y += font.GetHeight(e.Graphics)
                            n += 1
                        End While
                        e.HasMorePages = n < lines.Count
                    End Sub
                doc.Print()
            End Using
        End Sub
    End Class
End Namespace
