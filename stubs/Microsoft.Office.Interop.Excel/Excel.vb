' Stand-in for Microsoft Excel (the Microsoft.Office.Interop.Excel assembly), which this machine
' lacks. It has only the types and members telrera calls for its exports to Excel. It keeps the
' cells the program writes, and when the program makes Excel visible it saves every sheet to a
' tab-separated text file in the temporary folder (one line per row) and prints that file's path.
' The namespace Microsoft.Office.Interop.Excel comes from the project's RootNamespace.

Public Class Application
    Private mWorkbooks As New Workbooks
    Private mVisible As Boolean

    Public ReadOnly Property Workbooks() As Workbooks
        Get
            Return mWorkbooks
        End Get
    End Property

    Public Property Visible() As Boolean
        Get
            Return mVisible
        End Get
        Set(ByVal value As Boolean)
            mVisible = value
            If value Then
                Dim wb As Workbook, ws As Worksheet
                For Each wb In mWorkbooks.Items
                    For Each ws In wb.Worksheets.Items
                        Console.WriteLine(ws.Save())
                    Next
                Next
            End If
        End Set
    End Property

    ' Ends Excel; the stand-in has no process to end.
    Public Sub Quit()
    End Sub
End Class

Public Class Workbooks
    Friend Items As New List(Of Workbook)

    Public Function Add() As Workbook
        Add = New Workbook
        Items.Add(Add)
    End Function
End Class

Public Class _Workbook
    Private mWorksheets As New Sheets

    Public ReadOnly Property Worksheets() As Sheets
        Get
            Return mWorksheets
        End Get
    End Property
End Class

Public Class Workbook
    Inherits _Workbook
End Class

Public Class Sheets
    Friend Items As New List(Of Worksheet)

    Public Function Add() As Object
        Add = New Worksheet
        Items.Add(Add)
    End Function
End Class

Public Class Worksheet
    Private Shared mSaved As Integer
    Private mCells As New Range

    ' .Cells(row, col) reads or writes one cell through the default property of Range.
    Public ReadOnly Property Cells() As Range
        Get
            Return mCells
        End Get
    End Property

    ' Writes the cells to a new text file in the temporary folder and returns its path.
    Friend Function Save() As String
        mSaved += 1
        Save = IO.Path.Combine(IO.Path.GetTempPath(), "Excel_" & Now.ToString("yyyyMMdd_HHmmss") & "_" & mSaved & ".txt")
        IO.File.WriteAllText(Save, mCells.ToText())
    End Function
End Class

Public Class Range
    Private mValues As New Dictionary(Of Integer, Dictionary(Of Integer, Object))

    Default Public Property Item(ByVal RowIndex As Integer, ByVal ColumnIndex As Integer) As Object
        Get
            If mValues.ContainsKey(RowIndex) AndAlso mValues(RowIndex).ContainsKey(ColumnIndex) Then
                Return mValues(RowIndex)(ColumnIndex)
            End If
            Return Nothing
        End Get
        Set(ByVal value As Object)
            If Not mValues.ContainsKey(RowIndex) Then mValues(RowIndex) = New Dictionary(Of Integer, Object)
            mValues(RowIndex)(ColumnIndex) = value
        End Set
    End Property

    ' Rows 1 to the last written one, each with its cells 1 to its last written one, tab-separated.
    Friend Function ToText() As String
        Dim sb As New Text.StringBuilder
        Dim r, c, lastRow, lastCol As Integer
        For Each r In mValues.Keys
            If r > lastRow Then lastRow = r
        Next
        For r = 1 To lastRow
            If mValues.ContainsKey(r) Then
                lastCol = 0
                For Each c In mValues(r).Keys
                    If c > lastCol Then lastCol = c
                Next
                For c = 1 To lastCol
                    If c > 1 Then sb.Append(vbTab)
                    sb.Append(Convert.ToString(Item(r, c)))
                Next
            End If
            sb.AppendLine()
        Next
        Return sb.ToString
    End Function
End Class
