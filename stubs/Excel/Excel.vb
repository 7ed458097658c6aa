' Stand-in for the Excel interop types the program drives (not Excel): ApplicationClass opens or
' adds workbooks; a workbook keeps the cells written through Range(...).Value2 or Cells(r, c) and
' writes them, comma-separated (CSV), to its file on Save and to another on SaveCopyAs. Opening a
' text file reads it back as CSV; any other file opens empty. Column number formats and widths
' are kept but do not show in CSV.
Imports System.IO
Imports Microsoft.VisualBasic.FileIO

Public Class ApplicationClass
    Public ReadOnly Property Workbooks As New Workbooks

    ' The columns of the active sheet, e.g. Columns("A").
    Public ReadOnly Property Columns(Optional ByVal index As Object = Nothing) As Range
        Get
            Return Workbooks.Active.ActiveSheet.Columns(index)
        End Get
    End Property

    Public Property Cells(ByVal row As Integer, ByVal column As Integer) As Object
        Get
            Return Workbooks.Active.ActiveSheet.Cell(row, column)
        End Get
        Set(ByVal value As Object)
            Workbooks.Active.ActiveSheet.SetCell(row, column, value)
        End Set
    End Property

    ' Ends the session: workbooks not saved are lost.
    Public Sub Quit()
        Workbooks.Items.Clear()
    End Sub
End Class

Public Class Workbooks
    Friend ReadOnly Items As New List(Of Workbook)

    Friend ReadOnly Property Active As Workbook
        Get
            Return Items(Items.Count - 1)
        End Get
    End Property

    Public Function Add() As Workbook
        Items.Add(New Workbook(Me, Nothing))
        Return Active
    End Function

    Public Function Open(ByVal filename As String) As Workbook
        If Not File.Exists(filename) Then Throw New FileNotFoundException("Excel cannot find the file.", filename)
        Dim book As New Workbook(Me, filename)
        If Not File.ReadAllBytes(filename).Contains(0) Then
            Using p As New TextFieldParser(filename) With {.HasFieldsEnclosedInQuotes = True}
                p.SetDelimiters(",")
                Dim r As Integer = 0
                While Not p.EndOfData
                    r += 1
                    Dim fields() As String = p.ReadFields()
                    For c As Integer = 1 To fields.Length
                        If fields(c - 1) <> String.Empty Then book.ActiveSheet.SetCell(r, c, fields(c - 1))
                    Next
                End While
            End Using
        End If
        Items.Add(book)
        Return book
    End Function
End Class

Public Class Workbook
    Private ReadOnly _books As Workbooks
    Private ReadOnly _path As String
    Public ReadOnly Property ActiveSheet As New Worksheet

    Friend Sub New(ByVal books As Workbooks, ByVal path As String)
        _books = books
        _path = path
    End Sub

    Public Sub Save()
        If _path Is Nothing Then Throw New InvalidOperationException("The workbook has no file yet.")
        SaveCopyAs(_path)
    End Sub

    Public Sub SaveCopyAs(ByVal filename As String)
        File.WriteAllLines(filename, ActiveSheet.ToCsv())
    End Sub

    Public Sub Close(Optional ByVal SaveChanges As Object = Nothing, Optional ByVal Filename As Object = Nothing)
        If SaveChanges IsNot Nothing AndAlso CBool(SaveChanges) Then SaveCopyAs(If(Filename, _path))
        _books.Items.Remove(Me)
    End Sub
End Class

Public Class _Worksheet
    Private ReadOnly rows As New List(Of List(Of Object))

    Public Function Range(ByVal address As String) As Range
        Return New Range(Me, address)
    End Function

    Public ReadOnly Property Columns(Optional ByVal index As Object = Nothing) As Range
        Get
            Return New Range(Me, If(index Is Nothing, "A:XFD", CStr(index)))
        End Get
    End Property

    Friend Function Cell(ByVal row As Integer, ByVal column As Integer) As Object
        If row > rows.Count OrElse column > rows(row - 1).Count Then Return Nothing
        Return rows(row - 1)(column - 1)
    End Function

    Friend Sub SetCell(ByVal row As Integer, ByVal column As Integer, ByVal value As Object)
        While rows.Count < row
            rows.Add(New List(Of Object))
        End While
        While rows(row - 1).Count < column
            rows(row - 1).Add(Nothing)
        End While
        rows(row - 1)(column - 1) = value
    End Sub

    Friend Function ToCsv() As IEnumerable(Of String)
        Return rows.Select(Function(r) String.Join(",", r.Select(AddressOf CsvField)))
    End Function

    Private Shared Function CsvField(ByVal value As Object) As String
        Dim s As String = Convert.ToString(value)
        If s.IndexOfAny({","c, """"c, ControlChars.Cr, ControlChars.Lf}) < 0 Then Return s
        Return """" & s.Replace("""", """""") & """"
    End Function
End Class

Public Class Worksheet
    Inherits _Worksheet
End Class

' A block of cells given as "A1", "A2:C4" or whole columns "A" / "A:C".
Public Class Range
    Private ReadOnly _sheet As _Worksheet
    Private ReadOnly _address As String
    Public Property NumberFormat As Object

    Friend Sub New(ByVal sheet As _Worksheet, ByVal address As String)
        _sheet = sheet
        _address = address
    End Sub

    Public Sub AutoFit()
    End Sub

    ' A 2-D array fills the block from its top-left cell, as far as both reach; a single value
    ' fills every cell of the block.
    Public WriteOnly Property Value2 As Object
        Set(ByVal value As Object)
            Dim parts() As String = _address.Split(":"c)
            Dim top, left, bottom, right As Integer
            Corner(parts(0), top, left, 1)
            Corner(parts(parts.Length - 1), bottom, right, 1048576)
            Dim arr = TryCast(value, Array)
            If arr IsNot Nothing Then
                bottom = Math.Min(bottom, top + arr.GetLength(0) - 1)
                right = Math.Min(right, left + arr.GetLength(1) - 1)
            End If
            For r As Integer = top To bottom
                For c As Integer = left To right
                    _sheet.SetCell(r, c, If(arr Is Nothing, value, arr.GetValue(r - top + arr.GetLowerBound(0), c - left + arr.GetLowerBound(1))))
                Next
            Next
        End Set
    End Property

    ' "C4" gives row 4, column 3; a column alone gives row noRow.
    Private Shared Sub Corner(ByVal cell As String, ByRef row As Integer, ByRef column As Integer, ByVal noRow As Integer)
        Dim letters As String = New String(cell.Trim.ToUpper.TakeWhile(AddressOf Char.IsLetter).ToArray)
        If letters = String.Empty Then Throw New ArgumentException("Not a cell address: " & cell)
        column = letters.Aggregate(0, Function(n, ch) n * 26 + AscW(ch) - 64)
        row = If(cell.Trim.Length > letters.Length, CInt(cell.Trim.Substring(letters.Length)), noRow)
    End Sub
End Class
