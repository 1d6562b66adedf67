' Moves, deletes, renumbers and selects rows of a WinForms DataGridView, and supplies IComparer
' classes for sorting rows on several keys. The row routines share one pattern: they take the
' column of the current cell, collect the indexes of rows whose cell in that column is selected,
' then delete or remove-and-reinsert those rows in an order that keeps the collected indexes
' valid, and finally restore the selection on the moved cells. The comparers read the module-level
' SortStolbec column indexes, so those must be set before a grid is sorted with one of them. Every
' routine runs under On Error Resume Next, so a failing statement is skipped rather than raised.
Imports System.Collections
Imports System.Windows.Forms

Module ModulDataGridView

    ''' <summary>
    ''' Column indexes shared by all the comparers below. RowComparerN compares on SortStolbec1
    ''' through SortStolbecN in that priority, and RowComparer5Numeric uses the first five. Set them
    ''' before calling the grid's Sort and leave them unchanged while it runs, since every
    ''' comparison reads them afresh.
    ''' </summary>
    Public SortStolbec1 As Integer
    Public SortStolbec2 As Integer
    Public SortStolbec3 As Integer
    Public SortStolbec4 As Integer
    Public SortStolbec5 As Integer
    Public SortStolbec6 As Integer

    ''' <summary>
    ''' Deletes every row whose cell in the current cell's column is selected; an empty grid returns
    ''' at once.
    ''' </summary>
    Public Sub SubDeleteRows(ByVal Grid As DataGridView)
        On Error Resume Next
        If Grid.Rows.Count = 0 Then Exit Sub
        Dim ColumnIndex As Integer = Grid.CurrentCell.ColumnIndex
        Dim ListIndex As New List(Of Integer) 'Выделенные ячейки.
        ' A row counts as selected only through its cell in this one column, so cells selected in
        ' other columns have no effect here.
        For i = 0 To Grid.Rows.Count - 1 'Собираем список номеров ячеек.
            If Grid.Rows(i).Cells(ColumnIndex).Selected = True Then
                ListIndex.Add(i)
            End If
        Next
        'Удаляем выделенные ячейкки.
        For i = ListIndex.Count - 1 To 0 Step -1 'Удаляем в обратном порядке.
            ' Going from the highest index down keeps the lower indexes valid. With rows 1 and 3
            ' selected, row 3 goes first and row 1 is still at index 1; removing row 1 first would
            ' shift row 3 to index 2.
            Dim Row As DataGridViewRow = Grid.Rows(ListIndex(i))
            Grid.Rows.Remove(Row)
        Next
    End Sub

    ''' <summary>
    ''' Moves each selected row, judged by the current column, up one place, keeping the block's
    ''' shape and reselecting the moved cells.
    ''' </summary>
    Public Sub SubUpRows(ByVal Grid As DataGridView)
        On Error Resume Next
        If Grid.Rows.Count = 0 Then Exit Sub
        Dim ColumnIndex As Integer = Grid.CurrentCell.ColumnIndex
        ' Nothing moves when the current row or any selected row is already at the top, so a block
        ' touching row 0 is never moved in part.
        If Grid.CurrentCell.RowIndex = 0 Then Exit Sub
        If Grid.Rows(0).Cells(ColumnIndex).Selected = True Then Exit Sub
        Dim ListIndex As New List(Of Integer) 'Выделенные ячейки.
        For i = 0 To Grid.Rows.Count - 1 'Собираем список номеров ячеек.
            If Grid.Rows(i).Cells(ColumnIndex).Selected = True Then
                ListIndex.Add(i)
            End If
        Next
        ' With no current cell, removing a row does not also change the grid's current row.
        Grid.ClearSelection()
        Grid.CurrentCell = Nothing
        ' Ascending order matters. With rows 2 and 3 selected, row 2 goes to 1 and the old row 1
        ' drops to 2; then row 3 goes to 2, pushing the old row 1 to 3. The pair ends at 1 and 2
        ' with the displaced row below it.
        For i = 0 To ListIndex.Count - 1
            Dim Row As DataGridViewRow = Grid.Rows(ListIndex(i))
            Grid.Rows.Remove(Row)
            Grid.Rows.Insert(ListIndex(i) - 1, Row)
            Grid.CurrentCell = Grid.Rows(ListIndex(i) - 1).Cells(ColumnIndex)
        Next
        ' Setting CurrentCell inside the loop leaves only the last cell selected, so this pass
        ' reselects every moved cell at its new index, one above its old one.
        For i = 0 To ListIndex.Count - 1
            Grid.Rows(ListIndex(i) - 1).Cells(ColumnIndex).Selected = True
        Next
    End Sub

    ''' <summary>
    ''' Moves each selected row down one place, the mirror image of SubUpRows.
    ''' </summary>
    Public Sub SubDownRows(ByVal Grid As DataGridView)
        On Error Resume Next
        If Grid.Rows.Count = 0 Then Exit Sub
        Dim ColumnIndex As Integer = Grid.CurrentCell.ColumnIndex
        ' Nothing moves when the current row or any selected row is already last, since index
        ' Count-1 plus one has no place to go.
        If Grid.CurrentCell.RowIndex = Grid.RowCount - 1 Then Exit Sub
        If Grid.Rows(Grid.RowCount - 1).Cells(ColumnIndex).Selected = True Then Exit Sub
        Dim ListIndex As New List(Of Integer) 'Выделенные ячейки.
        For i = 0 To Grid.Rows.Count - 1 'Собираем список номеров ячеек.
            If Grid.Rows(i).Cells(ColumnIndex).Selected = True Then
                ListIndex.Add(i)
            End If
        Next
        Grid.ClearSelection()
        Grid.CurrentCell = Nothing
        ' Descending order lets the lower row step into the gap. With rows 2 and 3 selected, row 3
        ' goes to 4, then row 2 goes to 3, leaving the displaced old row 4 at index 2.
        For i = ListIndex.Count - 1 To 0 Step -1 'Удаляем в обратном порядке.
            Dim Row As DataGridViewRow = Grid.Rows(ListIndex(i))
            Grid.Rows.Remove(Row)
            Grid.Rows.Insert(ListIndex(i) + 1, Row)
            Grid.CurrentCell = Grid.Rows(ListIndex(i) + 1).Cells(ColumnIndex)
        Next
        ' Reselects every moved cell at its new index, one below its old one, because the
        ' CurrentCell changes in the loop left just one cell selected.
        For i = ListIndex.Count - 1 To 0 Step -1
            Grid.Rows(ListIndex(i) + 1).Cells(ColumnIndex).Selected = True
        Next
    End Sub

    ''' <summary>
    ''' Moves all selected rows to the top of the grid, keeps their relative order and selects them
    ''' there.
    ''' </summary>
    Public Sub SubFullUpRows(ByVal Grid As DataGridView)
        On Error Resume Next
        If Grid.Rows.Count = 0 Then Exit Sub
        Dim ColumnIndex As Integer = Grid.CurrentCell.ColumnIndex
        If Grid.CurrentCell.RowIndex = 0 Then Exit Sub
        If Grid.Rows(0).Cells(ColumnIndex).Selected = True Then Exit Sub
        Dim ListIndex As New List(Of Integer) 'Выделенные ячейки.
        For i = 0 To Grid.Rows.Count - 1 'Собираем список номеров ячеек.
            If Grid.Rows(i).Cells(ColumnIndex).Selected = True Then
                ListIndex.Add(i)
            End If
        Next
        Grid.ClearSelection()
        Grid.CurrentCell = Nothing
        ' FreeIndex is the next free slot at the top. Ascending order works because lifting a row
        ' that sits above the rows not yet moved leaves their indexes unchanged. With rows 2 and 5
        ' selected, row 2 goes to 0, row 5 is still at 5, and it goes to 1.
        Dim FreeIndex As Integer = 0
        For i = 0 To ListIndex.Count - 1
            Dim Row As DataGridViewRow = Grid.Rows(ListIndex(i))
            Grid.Rows.Remove(Row)
            Grid.Rows.Insert(FreeIndex, Row)
            Grid.CurrentCell = Grid.Rows(FreeIndex).Cells(ColumnIndex)
            FreeIndex += 1
        Next
        ' The moved rows now fill indexes 0 to ListIndex.Count-1, so those are the cells
        ' reselected.
        For i = 0 To ListIndex.Count - 1
            Grid.Rows(i).Cells(ColumnIndex).Selected = True
        Next
    End Sub

    ''' <summary>
    ''' Moves all selected rows to the bottom of the grid, keeps their relative order and selects
    ''' them there.
    ''' </summary>
    Public Sub SubFullDownRows(ByVal Grid As DataGridView)
        On Error Resume Next
        If Grid.Rows.Count = 0 Then Exit Sub
        Dim ColumnIndex As Integer = Grid.CurrentCell.ColumnIndex
        If Grid.CurrentCell.RowIndex = Grid.RowCount - 1 Then Exit Sub
        If Grid.Rows(Grid.RowCount - 1).Cells(ColumnIndex).Selected = True Then Exit Sub
        Dim ListIndex As New List(Of Integer) 'Выделенные ячейки.
        For i = 0 To Grid.Rows.Count - 1 'Собираем список номеров ячеек.
            If Grid.Rows(i).Cells(ColumnIndex).Selected = True Then
                ListIndex.Add(i)
            End If
        Next
        Grid.ClearSelection()
        Grid.CurrentCell = Nothing
        ' FreeIndex counts down from the last index. With 6 rows and rows 1 and 3 selected, row 3
        ' is removed and reinserted at 5, the end; then row 1 is removed and reinserted at 4, just
        ' above it. Descending order keeps row 1's index valid while row 3 moves.
        Dim FreeIndex As Integer = Grid.Rows.Count - 1
        For i = ListIndex.Count - 1 To 0 Step -1 'Удаляем в обратном порядке.
            Dim Row As DataGridViewRow = Grid.Rows(ListIndex(i))
            Grid.Rows.Remove(Row)
            Grid.Rows.Insert(FreeIndex, Row)
            Grid.CurrentCell = Grid.Rows(FreeIndex).Cells(ColumnIndex)
            FreeIndex -= 1
        Next
        ' The moved rows occupy the last ListIndex.Count indexes. For two rows, i=1 selects index
        ' Count-2 and i=0 selects Count-1.
        For i = ListIndex.Count - 1 To 0 Step -1
            Grid.Rows(Grid.Rows.Count - 1 - i).Cells(ColumnIndex).Selected = True
        Next
    End Sub

    ''' <summary>
    ''' Writes running numbers as text into column ItemStolbec, from "1" on the first row up to the
    ''' row count on the last, replacing what was there.
    ''' </summary>
    Public Sub SubPereNumerovatStolbec(ByVal Grid As DataGridView, ByVal ItemStolbec As Integer)
        On Error Resume Next
        If Grid.Rows.Count = 0 Then Exit Sub
        For i = 0 To Grid.RowCount - 1
            Grid.Item(ItemStolbec, i).Value = CStr(i + 1)
        Next
    End Sub

    ''' <summary>
    ''' Makes row ItemStroka current, keeps the current column, and selects that whole row alone.
    ''' </summary>
    Public Sub SubVidelitStroku(ByVal Grid As DataGridView, ByVal ItemStroka As Integer)
        On Error Resume Next
        If Grid.Rows.Count = 0 Then Exit Sub
        Grid.ClearSelection()
        ' The current cell is set before the row is selected, because moving the current cell
        ' changes the selection and would otherwise undo the row selection.
        Grid.CurrentCell = Grid(Grid.CurrentCell.ColumnIndex, ItemStroka)
        Grid.Rows(ItemStroka).Selected = True
    End Sub

    ''' <summary>
    ''' Turns header-click sorting on (Automatic) or off (NotSortable) for every column at once; an
    ''' empty grid keeps its columns as they are.
    ''' </summary>
    Public Sub SubSortColumnVklucit(ByVal Grid As DataGridView, ByVal Vklucit As Boolean)
        On Error Resume Next
        If Grid.Rows.Count = 0 Then Exit Sub
        Dim ModeSort As DataGridViewColumnSortMode
        If Vklucit = True Then ModeSort = DataGridViewColumnSortMode.Automatic Else ModeSort = DataGridViewColumnSortMode.NotSortable
        For Each column As DataGridViewColumn In Grid.Columns
            column.SortMode = ModeSort
        Next
    End Sub

    ''' <summary>
    ''' Row comparer for the grid's Sort. It orders rows by the text in column SortStolbec1 using
    ''' StrCmpLogicalW, which compares digit runs by numeric value, so "item2" comes before
    ''' "item10".
    ''' </summary>
    Public Class RowComparer1
        Implements IComparer

        ''' <summary>
        ''' Every result is multiplied by this value; nothing in the class changes it from 1, so the
        ''' order is ascending.
        ''' </summary>
        Private Shared sortOrderModifier As Integer = 1

        ''' <summary>
        ''' The result is negative, zero or positive as x sorts before, with, or after y.
        ''' </summary>
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            On Error Resume Next
            ' A missing row pauses an attached debugger before the cast.
            If x Is Nothing Then
                Debugger.Break()
            End If
            If y Is Nothing Then
                Debugger.Break()
            End If

            ' DataGridView.Sort with an IComparer passes its rows, which is what these casts
            ' expect.
            Dim row1 As DataGridViewRow = CType(x, DataGridViewRow)
            Dim row2 As DataGridViewRow = CType(y, DataGridViewRow)

            ' Cell values are taken as strings; a cell with no value gives Nothing.
            Dim s1sort1 As String = row1.Cells(SortStolbec1).Value
            Dim s1sort2 As String = row2.Cells(SortStolbec1).Value

            ' Nothing and empty both become "", so a blank cell equals an empty one and sorts
            ' before any text.
            If String.IsNullOrEmpty(s1sort1) Or s1sort1 Is Nothing Then s1sort1 = ""
            If String.IsNullOrEmpty(s1sort2) Or s1sort2 Is Nothing Then s1sort2 = ""

            Dim compareResult As Integer = StrCmpLogicalW(s1sort1, s1sort2)
            Return compareResult * sortOrderModifier
        End Function

    End Class

    ''' <summary>
    ''' Same as RowComparer1, but when the SortStolbec1 texts tie, the tie is broken on
    ''' SortStolbec2.
    ''' </summary>
    Public Class RowComparer2
        Implements IComparer

        Private Shared sortOrderModifier As Integer = 1

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            On Error Resume Next
            If x Is Nothing Then
                Debugger.Break()
            End If
            If y Is Nothing Then
                Debugger.Break()
            End If

            Dim row1 As DataGridViewRow = CType(x, DataGridViewRow)
            Dim row2 As DataGridViewRow = CType(y, DataGridViewRow)

            Dim s1sort1 As String = row1.Cells(SortStolbec1).Value
            Dim s1sort2 As String = row2.Cells(SortStolbec1).Value

            Dim s2sort1 As String = row1.Cells(SortStolbec2).Value
            Dim s2sort2 As String = row2.Cells(SortStolbec2).Value

            If String.IsNullOrEmpty(s1sort1) Or s1sort1 Is Nothing Then s1sort1 = ""
            If String.IsNullOrEmpty(s1sort2) Or s1sort2 Is Nothing Then s1sort2 = ""
            If String.IsNullOrEmpty(s2sort1) Or s2sort1 Is Nothing Then s2sort1 = ""
            If String.IsNullOrEmpty(s2sort2) Or s2sort2 Is Nothing Then s2sort2 = ""

            ' A later key is consulted only when the earlier one returns zero. Rows ("A","2") and
            ' ("A","10") tie on the first key, and the second key puts 2 before 10.
            Dim compareResult As Integer = StrCmpLogicalW(s1sort1, s1sort2)
            If compareResult = 0 Then
                compareResult = StrCmpLogicalW(s2sort1, s2sort2)
            End If
            Return compareResult * sortOrderModifier
        End Function
    End Class

    ''' <summary>
    ''' Three-key version: a tie on SortStolbec1 goes to SortStolbec2, and a tie there goes to
    ''' SortStolbec3.
    ''' </summary>
    Public Class RowComparer3
        Implements IComparer

        Private Shared sortOrderModifier As Integer = 1

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            On Error Resume Next
            If x Is Nothing Then
                Debugger.Break()
            End If
            If y Is Nothing Then
                Debugger.Break()
            End If

            Dim row1 As DataGridViewRow = CType(x, DataGridViewRow)
            Dim row2 As DataGridViewRow = CType(y, DataGridViewRow)

            Dim s1sort1 As String = row1.Cells(SortStolbec1).Value
            Dim s1sort2 As String = row2.Cells(SortStolbec1).Value

            Dim s2sort1 As String = row1.Cells(SortStolbec2).Value
            Dim s2sort2 As String = row2.Cells(SortStolbec2).Value

            Dim s3sort1 As String = row1.Cells(SortStolbec3).Value
            Dim s3sort2 As String = row2.Cells(SortStolbec3).Value

            If String.IsNullOrEmpty(s1sort1) Or s1sort1 Is Nothing Then s1sort1 = ""
            If String.IsNullOrEmpty(s1sort2) Or s1sort2 Is Nothing Then s1sort2 = ""
            If String.IsNullOrEmpty(s2sort1) Or s2sort1 Is Nothing Then s2sort1 = ""
            If String.IsNullOrEmpty(s2sort2) Or s2sort2 Is Nothing Then s2sort2 = ""
            If String.IsNullOrEmpty(s3sort1) Or s3sort1 Is Nothing Then s3sort1 = ""
            If String.IsNullOrEmpty(s3sort2) Or s3sort2 Is Nothing Then s3sort2 = ""

            Dim compareResult As Integer = StrCmpLogicalW(s1sort1, s1sort2)
            If compareResult = 0 Then
                compareResult = StrCmpLogicalW(s2sort1, s2sort2)
            End If
            If compareResult = 0 Then
                compareResult = StrCmpLogicalW(s3sort1, s3sort2)
            End If
            Return compareResult * sortOrderModifier
        End Function
    End Class

    ''' <summary>
    ''' Four-key version, ordering by SortStolbec1 to SortStolbec4 in that priority.
    ''' </summary>
    Public Class RowComparer4
        Implements IComparer

        Private Shared sortOrderModifier As Integer = 1

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            On Error Resume Next
            If x Is Nothing Then
                Debugger.Break()
            End If
            If y Is Nothing Then
                Debugger.Break()
            End If

            Dim row1 As DataGridViewRow = CType(x, DataGridViewRow)
            Dim row2 As DataGridViewRow = CType(y, DataGridViewRow)

            Dim s1sort1 As String = row1.Cells(SortStolbec1).Value
            Dim s1sort2 As String = row2.Cells(SortStolbec1).Value

            Dim s2sort1 As String = row1.Cells(SortStolbec2).Value
            Dim s2sort2 As String = row2.Cells(SortStolbec2).Value

            Dim s3sort1 As String = row1.Cells(SortStolbec3).Value
            Dim s3sort2 As String = row2.Cells(SortStolbec3).Value

            Dim s4sort1 As String = row1.Cells(SortStolbec4).Value
            Dim s4sort2 As String = row2.Cells(SortStolbec4).Value

            If String.IsNullOrEmpty(s1sort1) Or s1sort1 Is Nothing Then s1sort1 = ""
            If String.IsNullOrEmpty(s1sort2) Or s1sort2 Is Nothing Then s1sort2 = ""
            If String.IsNullOrEmpty(s2sort1) Or s2sort1 Is Nothing Then s2sort1 = ""
            If String.IsNullOrEmpty(s2sort2) Or s2sort2 Is Nothing Then s2sort2 = ""
            If String.IsNullOrEmpty(s3sort1) Or s3sort1 Is Nothing Then s3sort1 = ""
            If String.IsNullOrEmpty(s3sort2) Or s3sort2 Is Nothing Then s3sort2 = ""
            If String.IsNullOrEmpty(s4sort1) Or s4sort1 Is Nothing Then s4sort1 = ""
            If String.IsNullOrEmpty(s4sort2) Or s4sort2 Is Nothing Then s4sort2 = ""

            Dim compareResult As Integer = StrCmpLogicalW(s1sort1, s1sort2)
            If compareResult = 0 Then
                compareResult = StrCmpLogicalW(s2sort1, s2sort2)
            End If
            If compareResult = 0 Then
                compareResult = StrCmpLogicalW(s3sort1, s3sort2)
            End If
            If compareResult = 0 Then
                compareResult = StrCmpLogicalW(s4sort1, s4sort2)
            End If
            Return compareResult * sortOrderModifier
        End Function
    End Class

    ''' <summary>
    ''' Five-key version, ordering by SortStolbec1 to SortStolbec5 in that priority, all as logical
    ''' text.
    ''' </summary>
    Public Class RowComparer5
        Implements IComparer

        Private Shared sortOrderModifier As Integer = 1

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            On Error Resume Next
            If x Is Nothing Then
                Debugger.Break()
            End If
            If y Is Nothing Then
                Debugger.Break()
            End If

            Dim row1 As DataGridViewRow = CType(x, DataGridViewRow)
            Dim row2 As DataGridViewRow = CType(y, DataGridViewRow)

            Dim s1sort1 As String = row1.Cells(SortStolbec1).Value
            Dim s1sort2 As String = row2.Cells(SortStolbec1).Value

            Dim s2sort1 As String = row1.Cells(SortStolbec2).Value
            Dim s2sort2 As String = row2.Cells(SortStolbec2).Value

            Dim s3sort1 As String = row1.Cells(SortStolbec3).Value
            Dim s3sort2 As String = row2.Cells(SortStolbec3).Value

            Dim s4sort1 As String = row1.Cells(SortStolbec4).Value
            Dim s4sort2 As String = row2.Cells(SortStolbec4).Value

            Dim s5sort1 As String = row1.Cells(SortStolbec5).Value
            Dim s5sort2 As String = row2.Cells(SortStolbec5).Value

            If String.IsNullOrEmpty(s1sort1) Or s1sort1 Is Nothing Then s1sort1 = ""
            If String.IsNullOrEmpty(s1sort2) Or s1sort2 Is Nothing Then s1sort2 = ""
            If String.IsNullOrEmpty(s2sort1) Or s2sort1 Is Nothing Then s2sort1 = ""
            If String.IsNullOrEmpty(s2sort2) Or s2sort2 Is Nothing Then s2sort2 = ""
            If String.IsNullOrEmpty(s3sort1) Or s3sort1 Is Nothing Then s3sort1 = ""
            If String.IsNullOrEmpty(s3sort2) Or s3sort2 Is Nothing Then s3sort2 = ""
            If String.IsNullOrEmpty(s4sort1) Or s4sort1 Is Nothing Then s4sort1 = ""
            If String.IsNullOrEmpty(s4sort2) Or s4sort2 Is Nothing Then s4sort2 = ""
            If String.IsNullOrEmpty(s5sort1) Or s5sort1 Is Nothing Then s5sort1 = ""
            If String.IsNullOrEmpty(s5sort2) Or s5sort2 Is Nothing Then s5sort2 = ""

            Dim compareResult As Integer = StrCmpLogicalW(s1sort1, s1sort2)
            If compareResult = 0 Then
                compareResult = StrCmpLogicalW(s2sort1, s2sort2)
            End If
            If compareResult = 0 Then
                compareResult = StrCmpLogicalW(s3sort1, s3sort2)
            End If
            If compareResult = 0 Then
                compareResult = StrCmpLogicalW(s4sort1, s4sort2)
            End If
            If compareResult = 0 Then
                compareResult = StrCmpLogicalW(s5sort1, s5sort2)
            End If
            Return compareResult * sortOrderModifier
        End Function
    End Class

    ''' <summary>
    ''' Five-key comparer in which the first three keys are compared as logical text, and
    ''' SortStolbec4 and SortStolbec5 as numbers through CDbl_Text.
    ''' </summary>
    Public Class RowComparer5Numeric
        Implements IComparer

        Private Shared sortOrderModifier As Integer = 1

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            On Error Resume Next
            If x Is Nothing Then
                Debugger.Break()
            End If
            If y Is Nothing Then
                Debugger.Break()
            End If

            Dim row1 As DataGridViewRow = CType(x, DataGridViewRow)
            Dim row2 As DataGridViewRow = CType(y, DataGridViewRow)

            Dim s1sort1 As String = row1.Cells(SortStolbec1).Value
            Dim s1sort2 As String = row2.Cells(SortStolbec1).Value

            Dim s2sort1 As String = row1.Cells(SortStolbec2).Value
            Dim s2sort2 As String = row2.Cells(SortStolbec2).Value

            Dim s3sort1 As String = row1.Cells(SortStolbec3).Value
            Dim s3sort2 As String = row2.Cells(SortStolbec3).Value

            Dim s4sort1 As String = row1.Cells(SortStolbec4).Value
            Dim s4sort2 As String = row2.Cells(SortStolbec4).Value

            Dim s5sort1 As String = row1.Cells(SortStolbec5).Value
            Dim s5sort2 As String = row2.Cells(SortStolbec5).Value

            If String.IsNullOrEmpty(s1sort1) Or s1sort1 Is Nothing Then s1sort1 = ""
            If String.IsNullOrEmpty(s1sort2) Or s1sort2 Is Nothing Then s1sort2 = ""
            If String.IsNullOrEmpty(s2sort1) Or s2sort1 Is Nothing Then s2sort1 = ""
            If String.IsNullOrEmpty(s2sort2) Or s2sort2 Is Nothing Then s2sort2 = ""
            If String.IsNullOrEmpty(s3sort1) Or s3sort1 Is Nothing Then s3sort1 = ""
            If String.IsNullOrEmpty(s3sort2) Or s3sort2 Is Nothing Then s3sort2 = ""
            If String.IsNullOrEmpty(s4sort1) Or s4sort1 Is Nothing Then s4sort1 = ""
            If String.IsNullOrEmpty(s4sort2) Or s4sort2 Is Nothing Then s4sort2 = ""
            If String.IsNullOrEmpty(s5sort1) Or s5sort1 Is Nothing Then s5sort1 = ""
            If String.IsNullOrEmpty(s5sort2) Or s5sort2 Is Nothing Then s5sort2 = ""

            Dim compareResult As Integer = StrCmpLogicalW(s1sort1, s1sort2)
            If compareResult = 0 Then
                compareResult = StrCmpLogicalW(s2sort1, s2sort2)
            End If
            If compareResult = 0 Then
                compareResult = StrCmpLogicalW(s3sort1, s3sort2)
            End If
            ' CDbl_Text reads "." or "," and takes empty or non-numeric text as 0. As
            ' numbers 2.5 sorts before 10, and as plain text "10" would sort first.
            If compareResult = 0 Then
                compareResult = CDbl_Text(s4sort1).CompareTo(CDbl_Text(s4sort2))
            End If
            If compareResult = 0 Then
                compareResult = CDbl_Text(s5sort1).CompareTo(CDbl_Text(s5sort2))
            End If
            Return compareResult * sortOrderModifier
        End Function

    End Class

    ''' <summary>
    ''' Six-key version, ordering by SortStolbec1 to SortStolbec6 in that priority.
    ''' </summary>
    Public Class RowComparer6
        Implements IComparer

        Private Shared sortOrderModifier As Integer = 1

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            On Error Resume Next
            If x Is Nothing Then
                Debugger.Break()
            End If
            If y Is Nothing Then
                Debugger.Break()
            End If

            Dim row1 As DataGridViewRow = CType(x, DataGridViewRow)
            Dim row2 As DataGridViewRow = CType(y, DataGridViewRow)

            Dim s1sort1 As String = row1.Cells(SortStolbec1).Value
            Dim s1sort2 As String = row2.Cells(SortStolbec1).Value

            Dim s2sort1 As String = row1.Cells(SortStolbec2).Value
            Dim s2sort2 As String = row2.Cells(SortStolbec2).Value

            Dim s3sort1 As String = row1.Cells(SortStolbec3).Value
            Dim s3sort2 As String = row2.Cells(SortStolbec3).Value

            Dim s4sort1 As String = row1.Cells(SortStolbec4).Value
            Dim s4sort2 As String = row2.Cells(SortStolbec4).Value

            Dim s5sort1 As String = row1.Cells(SortStolbec5).Value
            Dim s5sort2 As String = row2.Cells(SortStolbec5).Value

            Dim s6sort1 As String = row1.Cells(SortStolbec6).Value
            Dim s6sort2 As String = row2.Cells(SortStolbec6).Value

            If String.IsNullOrEmpty(s1sort1) Or s1sort1 Is Nothing Then s1sort1 = ""
            If String.IsNullOrEmpty(s1sort2) Or s1sort2 Is Nothing Then s1sort2 = ""
            If String.IsNullOrEmpty(s2sort1) Or s2sort1 Is Nothing Then s2sort1 = ""
            If String.IsNullOrEmpty(s2sort2) Or s2sort2 Is Nothing Then s2sort2 = ""
            If String.IsNullOrEmpty(s3sort1) Or s3sort1 Is Nothing Then s3sort1 = ""
            If String.IsNullOrEmpty(s3sort2) Or s3sort2 Is Nothing Then s3sort2 = ""
            If String.IsNullOrEmpty(s4sort1) Or s4sort1 Is Nothing Then s4sort1 = ""
            If String.IsNullOrEmpty(s4sort2) Or s4sort2 Is Nothing Then s4sort2 = ""
            If String.IsNullOrEmpty(s5sort1) Or s5sort1 Is Nothing Then s5sort1 = ""
            If String.IsNullOrEmpty(s5sort2) Or s5sort2 Is Nothing Then s5sort2 = ""
            If String.IsNullOrEmpty(s6sort1) Or s6sort1 Is Nothing Then s6sort1 = ""
            If String.IsNullOrEmpty(s6sort2) Or s6sort2 Is Nothing Then s6sort2 = ""

            ' Rows equal on all six keys return 0.
            Dim compareResult As Integer = StrCmpLogicalW(s1sort1, s1sort2)
            If compareResult = 0 Then
                compareResult = StrCmpLogicalW(s2sort1, s2sort2)
            End If
            If compareResult = 0 Then
                compareResult = StrCmpLogicalW(s3sort1, s3sort2)
            End If
            If compareResult = 0 Then
                compareResult = StrCmpLogicalW(s4sort1, s4sort2)
            End If
            If compareResult = 0 Then
                compareResult = StrCmpLogicalW(s5sort1, s5sort2)
            End If
            If compareResult = 0 Then
                compareResult = StrCmpLogicalW(s6sort1, s6sort2)
            End If
            Return compareResult * sortOrderModifier
        End Function
    End Class

End Module
