' Loads three XML files into DataSets, shows them in C1TrueDBGrid controls, and finds rows that
' agree across two of those grids on the fields picked in C1MultiSelect1. Load binds grid 1 to
' AOP5A, grid 2 to AOP5B and grid 6 to AOP5C. It fills the field list with column names found in
' both grid 1 and grid 2, and gives grids 3, 4 and 5 column sets copied from grids 1 and 2.
' Button1_Click compares grid 1 with grid 6 or with grid 2, puts matched rows into grids 3 and 4,
' and merges both lists into grid 5. Button3_Click_1 fills ComboBox2 with grid 1 captions named in
' Main.xml, the chosen caption sets valueColumn, and Button2_Click_1 filters AOP5A by that
' column's values in grid 1's selected rows.
Imports C1.Win.C1TrueDBGrid
Imports System.Xml.Linq
Public Class FormExternal
    ''' <summary>
    ''' Each stream field holds an open file only while one XML read runs; it is closed right after
    ''' ReadXml and reassigned by the next read.
    ''' </summary>
    Public fsLinkAOP5A As IO.FileStream
    ''' <summary>
    ''' The DataSet fields outlive each read, and the grids bind to their first table;
    ''' Button2_Click_1 reads dtsetLinkAOP5A again while grid 1 stays bound to that table.
    ''' </summary>
    Public dtsetLinkAOP5A As DataSet = New DataSet
    Public fsLinkAOP5B As IO.FileStream
    Public dtsetLinkAOP5B As DataSet = New DataSet
    Public fsLinkAOP5C As IO.FileStream
    Public dtsetLinkAOP5C As DataSet = New DataSet
    Public vc11 As Integer = 0

    ''' <summary>
    ''' Grids 1 and 2 must be bound before the field list and the column sets of grids 3, 4 and 5
    ''' are built, since all of these are read from their display columns.
    ''' </summary>
    Private Sub FormExternal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' FileMode.Open requires the file to exist, so a missing AOP5A.xml makes the constructor
        ' throw and ends the load here.
        fsLinkAOP5A = New System.IO.FileStream(Application.StartupPath() & "..\..\..\AOP5A.xml", IO.FileMode.Open)
        ' Clear removes the rows but keeps the tables, so a repeated read does not pile new rows
        ' on top of old ones.
        dtsetLinkAOP5A.Clear()
        dtsetLinkAOP5A.ReadXml(fsLinkAOP5A)
        fsLinkAOP5A.Close()
        ' Only the first table of the DataSet is shown; any further tables that ReadXml makes from
        ' nested elements stay out of the grid.
        C1TrueDBGrid1.DataSource = dtsetLinkAOP5A.Tables(0)
        fsLinkAOP5B = New System.IO.FileStream(Application.StartupPath() & "..\..\..\AOP5B.xml", IO.FileMode.Open)
        dtsetLinkAOP5B.Clear()
        dtsetLinkAOP5B.ReadXml(fsLinkAOP5B)
        fsLinkAOP5B.Close()
        C1TrueDBGrid2.DataSource = dtsetLinkAOP5B.Tables(0)
        Dim column As Integer
        Dim otherColumn As Integer
        ' A grid 1 column name becomes an item when some grid 2 display column has the same name.
        ' Exit For stops at the first equal name, so each grid 1 column is added at most once and
        ' the items keep grid 1's order. With A holding Id, Name, Qty and B holding Qty, Id, the
        ' items are Id then Qty.
        For column = 0 To C1TrueDBGrid1.Splits(0).DisplayColumns.Count - 1
            For otherColumn = 0 To C1TrueDBGrid2.Splits(0).DisplayColumns.Count - 1
                If C1TrueDBGrid1.Splits(0).DisplayColumns(column).Name = C1TrueDBGrid2.Splits(0).DisplayColumns(otherColumn).Name Then
                    C1MultiSelect1.Items.Add(C1TrueDBGrid1.Splits(0).DisplayColumns(column).Name)
                    Exit For
                End If
            Next
        Next
        ' AOP5C.xml is read from the startup folder itself and bound to grid 6, which
        ' Button1_Click uses as the other side when RadioButton3 is checked.
        fsLinkAOP5C = New System.IO.FileStream(Application.StartupPath() & "\AOP5C.xml", IO.FileMode.Open)
        dtsetLinkAOP5C.Clear()
        dtsetLinkAOP5C.ReadXml(fsLinkAOP5C)
        fsLinkAOP5C.Close()

        C1TrueDBGrid6.DataSource = dtsetLinkAOP5C.Tables(0)
        C1MultiSelect1.TagWrap = True

        ' Grid 3 gets one column per grid 1 display column with the same name, so Button1_Click
        ' can copy grid 1 rows into it by column position.
        For column = 0 To C1TrueDBGrid1.Splits(0).DisplayColumns.Count - 1


            ' Each new column takes the data type of grid 1's display column 0, whatever the type
            ' of the column it is named after.
            C1TrueDBGrid3.Columns.Add(New C1DataColumn(C1TrueDBGrid1.Splits(0).DisplayColumns(column).Name, C1TrueDBGrid1.Splits(0).DisplayColumns(0).DataColumn.DataType))
        Next
        C1TrueDBGrid3.SetDataBinding()
        ' Grids 4 and 5 both copy grid 2's display columns in the same way, again typed from
        ' display column 0.
        For otherColumn = 0 To C1TrueDBGrid2.Splits(0).DisplayColumns.Count - 1
            C1TrueDBGrid5.Columns.Add(New C1DataColumn(C1TrueDBGrid2.Splits(0).DisplayColumns(otherColumn).Name, C1TrueDBGrid2.Splits(0).DisplayColumns(0).DataColumn.DataType))
            C1TrueDBGrid4.Columns.Add(New C1DataColumn(C1TrueDBGrid2.Splits(0).DisplayColumns(otherColumn).Name, C1TrueDBGrid2.Splits(0).DisplayColumns(0).DataColumn.DataType))
        Next
        C1TrueDBGrid4.SetDataBinding()
        C1TrueDBGrid5.SetDataBinding()
        ' Setting NumberFormat to "FormatText Event" makes grid 1 raise FormatText for column 5,
        ' so grid 1 needs at least six columns for this index.
        C1TrueDBGrid1.Columns(5).NumberFormat = "FormatText Event"
    End Sub
    ''' <summary>
    ''' The mode comes from RadioButton3 or RadioButton4 together with RadioButton5: grid 1 against
    ''' grid 6, or grid 1 against grid 2; with neither pair checked nothing happens. RadioButton2
    ''' keeps a row only when all selected fields match, RadioButton1 when any does. With neither
    ''' checked no rows are added, and grid 5 then gets a table with columns only.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If RadioButton3.Checked = True And RadioButton5.Checked = True Then
            Dim row As Integer
            Dim field As Integer
            C1TrueDBGrid3.Rows.Clear()
            ' The upper bound is the selected count minus one, so there is one flag per selected
            ' field. With nothing selected the bound is -1 and the array is empty, and the If
            ' below skips both passes.
            Dim fieldMatched(C1MultiSelect1.SelectedItems.Count - 1) As Boolean
            C1TrueDBGrid4.Rows.Clear()
            If C1MultiSelect1.SelectedItems.Count > 0 Then
                ' For each grid 1 row, every selected field is searched through all of grid 6, so
                ' the work grows with grid 1 rows times fields times grid 6 rows. Each field is
                ' matched on its own: the X value may be found on one grid 6 row and the Y value
                ' on another.
                For row = 0 To C1TrueDBGrid1.Splits(0).Rows.Count - 1
                    For field = 0 To C1MultiSelect1.SelectedItems.Count - 1
                        fieldMatched(field) = False
                        ' A field matches when the grid 1 row holds a value that the field has on
                        ' any row of grid 6. Both sides are compared as cell text, so the displayed
                        ' formatting of a value decides whether it matches.
                        For otherRow = 0 To C1TrueDBGrid6.Splits(0).Rows.Count - 1
                            ' The selected names come from grid 1 and grid 2 columns, yet here
                            ' they also index grid 6, so AOP5C's table needs a column of each
                            ' selected name.
                            If C1TrueDBGrid1.Columns(C1MultiSelect1.SelectedItems(field).Value.ToString).CellText(row) = C1TrueDBGrid6.Columns(C1MultiSelect1.SelectedItems(field).Value.ToString).CellText(otherRow) Then
                                fieldMatched(field) = True
                                Exit For
                            End If
                        Next
                    Next
                    ' All-field rule: leftOut turns True at the first False flag. With flags
                    ' {True, False} the row is dropped here, while the any-field rule below keeps
                    ' it.
                    If RadioButton2.Checked = True Then
                        Dim leftOut As Boolean = False
                        For flag = 0 To fieldMatched.Count - 1
                            If fieldMatched(flag) = False Then
                                'This means data in all selected field not match so break
                                leftOut = True
                                Exit For
                            End If
                        Next
                        If leftOut = False Then
                            Dim dr As DataRow
                            ' The new row is filled by position from grid 1's display columns with
                            ' cell text, not raw values, so grid 3 holds what grid 1 showed.
                            dr = C1TrueDBGrid3.NewRow
                            Dim column As Integer
                            For column = 0 To C1TrueDBGrid1.Splits(0).DisplayColumns.Count - 1
                                dr(column) = C1TrueDBGrid1.Splits(0).DisplayColumns(column).DataColumn.CellText(row)
                            Next
                            C1TrueDBGrid3.Rows.Add(dr)
                        End If
                    End If
                    ' Any-field rule: leftOut stays True while nothing matched. The first matching
                    ' field clears it and the row is kept.
                    If RadioButton1.Checked = True Then
                        Dim leftOut As Boolean = True
                        For flag = 0 To fieldMatched.Count - 1
                            If fieldMatched(flag) = True Then
                                'This means data in all selected field at least one filed not match so not break not include
                                leftOut = False
                                Exit For
                            End If
                        Next
                        If leftOut = False Then
                            Dim dr As DataRow
                            dr = C1TrueDBGrid3.NewRow
                            Dim column As Integer
                            For column = 0 To C1TrueDBGrid1.Splits(0).DisplayColumns.Count - 1
                                dr(column) = C1TrueDBGrid1.Splits(0).DisplayColumns(column).DataColumn.CellText(row)
                            Next
                            C1TrueDBGrid3.Rows.Add(dr)
                        End If
                    End If
                Next
            End If
            ' Grid 4 is emptied before the reverse pass, so at the end it holds only rows added by
            ' that pass.
            C1TrueDBGrid4.Rows.Clear()
            If C1MultiSelect1.SelectedItems.Count > 0 Then
                For row = 0 To C1TrueDBGrid6.Splits(0).Rows.Count - 1
                    ' fieldMatched is reused: each row resets every flag before its search, so
                    ' nothing carries over from the first pass or from the previous row.
                    For field = 0 To C1MultiSelect1.SelectedItems.Count - 1
                        fieldMatched(field) = False
                        ' The same search the other way round: each row of grid 6 is checked against
                        ' every row of grid 1, and matches fill grid 4.
                        For otherRow = 0 To C1TrueDBGrid1.Splits(0).Rows.Count - 1
                            If C1TrueDBGrid6.Columns(C1MultiSelect1.SelectedItems(field).Value.ToString).CellText(row) = C1TrueDBGrid1.Columns(C1MultiSelect1.SelectedItems(field).Value.ToString).CellText(otherRow) Then
                                fieldMatched(field) = True
                                Exit For
                            End If
                        Next
                    Next
                    If RadioButton2.Checked = True Then
                        Dim leftOut As Boolean = False
                        For flag = 0 To fieldMatched.Count - 1
                            If fieldMatched(flag) = False Then
                                'This means data in all selected field not match so break
                                leftOut = True
                                Exit For
                            End If
                        Next
                        If leftOut = False Then
                            Dim dr As DataRow
                            ' Grid 4's columns were copied from grid 2, so grid 6 text lands in
                            ' them by position, column i into column i.
                            dr = C1TrueDBGrid4.NewRow
                            Dim column As Integer
                            For column = 0 To C1TrueDBGrid6.Splits(0).DisplayColumns.Count - 1
                                dr(column) = C1TrueDBGrid6.Splits(0).DisplayColumns(column).DataColumn.CellText(row)
                            Next
                            C1TrueDBGrid4.Rows.Add(dr)
                        End If
                    End If
                    If RadioButton1.Checked = True Then
                        Dim leftOut As Boolean = True
                        For flag = 0 To fieldMatched.Count - 1
                            If fieldMatched(flag) = True Then
                                'This means data in all selected field at least one filed not match so not break not include
                                leftOut = False
                                Exit For
                            End If
                        Next
                        If leftOut = False Then
                            Dim dr As DataRow
                            dr = C1TrueDBGrid4.NewRow
                            Dim column As Integer
                            For column = 0 To C1TrueDBGrid6.Splits(0).DisplayColumns.Count - 1
                                dr(column) = C1TrueDBGrid6.Splits(0).DisplayColumns(column).DataColumn.CellText(row)
                            Next
                            C1TrueDBGrid4.Rows.Add(dr)
                        End If
                    End If
                Next
            End If
            ' Merge: the combined table takes grid 6's display column names, grid 3 rows go in
            ' first, then the grid 4 rows that have no identical grid 3 row.
            Dim combinedTable As DataTable
            combinedTable = New DataTable

            Dim combinedColumn As DataColumn
            For column = 0 To C1TrueDBGrid6.Splits(0).DisplayColumns.Count - 1
                combinedColumn = New DataColumn
                combinedColumn.ColumnName = C1TrueDBGrid6.Splits(0).DisplayColumns(column).Name
                combinedColumn.Caption = combinedColumn.ColumnName

                ' Every column gets the type of grid 6's display column 0, and the values written
                ' below are cell text, so each must convert to that type when the row is filled.
                combinedColumn.DataType = C1TrueDBGrid6.Splits(0).DisplayColumns(0).DataColumn.DataType
                combinedTable.Columns.Add(combinedColumn)
            Next
            Dim firstListRow As DataRow
            For firstMatch = 0 To C1TrueDBGrid3.Splits(0).Rows.Count - 1
                firstListRow = combinedTable.NewRow
                For column = 0 To C1TrueDBGrid3.Splits(0).DisplayColumns.Count - 1
                    ' Grid 3 columns came from grid 1 and are written into the combined row by
                    ' position, so grid 3 may not have more columns than grid 6 has display
                    ' columns.
                    firstListRow(column) = C1TrueDBGrid3.Splits(0).DisplayColumns(column).DataColumn.CellText(firstMatch)
                Next
                combinedTable.Rows.Add(firstListRow)
            Next
            For otherMatch = 0 To C1TrueDBGrid4.Splits(0).Rows.Count - 1
                Dim otherListRow As DataRow
                otherListRow = combinedTable.NewRow
                Dim notfound As Boolean = True

                For column = 0 To C1TrueDBGrid4.Splits(0).DisplayColumns.Count - 1
                    otherListRow(column) = C1TrueDBGrid4.Splits(0).DisplayColumns(column).DataColumn.CellText(otherMatch)
                Next
                ' A grid 4 row is appended once, unless some grid 3 row holds the same text in
                ' every column. With no grid 3 rows it is always appended.
                For firstMatch = 0 To C1TrueDBGrid3.Splits(0).Rows.Count - 1
                    ' notfound is reset for each grid 3 row and set again at the first column that
                    ' differs; a grid 3 row equal in every column leaves it False and ends the
                    ' search.
                    notfound = False
                    For column = 0 To C1TrueDBGrid3.Splits(0).DisplayColumns.Count - 1
                        If (otherListRow(column) <> C1TrueDBGrid3.Splits(0).DisplayColumns(column).DataColumn.CellText(firstMatch)) Then
                            notfound = True ' => does not exist return
                            Exit For
                        End If
                    Next
                    If (notfound = False) Then 'row found in dt1
                        Exit For
                    End If
                Next
                If (notfound = True) Then 'row notfound in dt1
                    combinedTable.Rows.Add(otherListRow)
                End If
            Next
            ' Grid 5 is rebound to a fresh table on each click, so no rows from an earlier click
            ' carry over.
            C1TrueDBGrid5.DataSource = combinedTable

        ElseIf RadioButton4.Checked = True And RadioButton5.Checked = True Then
            Dim row As Integer
            Dim field As Integer

            C1TrueDBGrid3.Rows.Clear()
            Dim fieldMatched(C1MultiSelect1.SelectedItems.Count - 1) As Boolean
            C1TrueDBGrid4.Rows.Clear()
            If C1MultiSelect1.SelectedItems.Count > 0 Then
                For row = 0 To C1TrueDBGrid1.Splits(0).Rows.Count - 1
                    For field = 0 To C1MultiSelect1.SelectedItems.Count - 1
                        fieldMatched(field) = False
                        ' Unlike the first mode, the search runs over grid 2, so the selected
                        ' names, which came from grid 1 and grid 2, exist on both sides here.
                        For otherRow = 0 To C1TrueDBGrid2.Splits(0).Rows.Count - 1
                            If C1TrueDBGrid1.Columns(C1MultiSelect1.SelectedItems(field).Value.ToString).CellText(row) = C1TrueDBGrid2.Columns(C1MultiSelect1.SelectedItems(field).Value.ToString).CellText(otherRow) Then
                                fieldMatched(field) = True
                                Exit For
                            End If
                        Next
                    Next
                    If RadioButton2.Checked = True Then
                        Dim leftOut As Boolean = False
                        For flag = 0 To fieldMatched.Count - 1
                            If fieldMatched(flag) = False Then
                                'This means data in all selected field not match so break
                                leftOut = True
                                Exit For
                            End If
                        Next
                        If leftOut = False Then
                            Dim dr As DataRow
                            dr = C1TrueDBGrid3.NewRow
                            Dim column As Integer
                            For column = 0 To C1TrueDBGrid1.Splits(0).DisplayColumns.Count - 1
                                dr(column) = C1TrueDBGrid1.Splits(0).DisplayColumns(column).DataColumn.CellText(row)
                            Next
                            C1TrueDBGrid3.Rows.Add(dr)
                        End If
                        If leftOut = False Then
                            Dim dr As DataRow
                            dr = C1TrueDBGrid4.NewRow
                            Dim column As Integer
                            For column = 0 To C1TrueDBGrid1.Splits(0).DisplayColumns.Count - 1
                                dr(column) = C1TrueDBGrid1.Splits(0).DisplayColumns(column).DataColumn.CellText(row)
                            Next
                            C1TrueDBGrid4.Rows.Add(dr)
                        End If
                    End If
                    If RadioButton1.Checked = True Then
                        Dim leftOut As Boolean = True
                        For flag = 0 To fieldMatched.Count - 1
                            If fieldMatched(flag) = True Then
                                'This means data in all selected field at least one filed not match so not break not include
                                leftOut = False
                                Exit For
                            End If
                        Next
                        If leftOut = False Then
                            Dim dr As DataRow
                            dr = C1TrueDBGrid3.NewRow
                            Dim column As Integer
                            For column = 0 To C1TrueDBGrid1.Splits(0).DisplayColumns.Count - 1
                                dr(column) = C1TrueDBGrid1.Splits(0).DisplayColumns(column).DataColumn.CellText(row)
                            Next
                            C1TrueDBGrid3.Rows.Add(dr)
                        End If
                    End If
                Next
            End If
            ' Grid 4 is emptied before the reverse pass, so at the end it holds only grid 2 rows
            ' matched against grid 1.
            C1TrueDBGrid4.Rows.Clear()
            If C1MultiSelect1.SelectedItems.Count > 0 Then
                For row = 0 To C1TrueDBGrid2.Splits(0).Rows.Count - 1
                    For field = 0 To C1MultiSelect1.SelectedItems.Count - 1
                        fieldMatched(field) = False
                        For otherRow = 0 To C1TrueDBGrid1.Splits(0).Rows.Count - 1
                            If C1TrueDBGrid2.Columns(C1MultiSelect1.SelectedItems(field).Value.ToString).CellText(row) = C1TrueDBGrid1.Columns(C1MultiSelect1.SelectedItems(field).Value.ToString).CellText(otherRow) Then
                                fieldMatched(field) = True
                                Exit For
                            End If
                        Next
                    Next
                    If RadioButton2.Checked = True Then
                        Dim leftOut As Boolean = False
                        For flag = 0 To fieldMatched.Count - 1
                            If fieldMatched(flag) = False Then
                                'This means data in all selected field not match so break
                                leftOut = True
                                Exit For
                            End If
                        Next
                        If leftOut = False Then
                            Dim dr As DataRow
                            dr = C1TrueDBGrid4.NewRow
                            Dim column As Integer
                            For column = 0 To C1TrueDBGrid2.Splits(0).DisplayColumns.Count - 1
                                dr(column) = C1TrueDBGrid2.Splits(0).DisplayColumns(column).DataColumn.CellText(row)
                            Next
                            C1TrueDBGrid4.Rows.Add(dr)
                        End If
                    End If
                    If RadioButton1.Checked = True Then
                        Dim leftOut As Boolean = True
                        For flag = 0 To fieldMatched.Count - 1
                            If fieldMatched(flag) = True Then
                                'This means data in all selected field at least one filed not match so not break not include
                                leftOut = False
                                Exit For
                            End If
                        Next
                        If leftOut = False Then
                            Dim dr As DataRow
                            dr = C1TrueDBGrid4.NewRow
                            Dim column As Integer
                            For column = 0 To C1TrueDBGrid2.Splits(0).DisplayColumns.Count - 1
                                dr(column) = C1TrueDBGrid2.Splits(0).DisplayColumns(column).DataColumn.CellText(row)
                            Next
                            C1TrueDBGrid4.Rows.Add(dr)
                        End If
                    End If
                Next
            End If
            ' The combined table is built as in the first mode, but its column names and types
            ' come from grid 2's display columns.
            Dim combinedTable As DataTable
            combinedTable = New DataTable

            Dim combinedColumn As DataColumn
            For column = 0 To C1TrueDBGrid2.Splits(0).DisplayColumns.Count - 1
                combinedColumn = New DataColumn
                combinedColumn.ColumnName = C1TrueDBGrid2.Splits(0).DisplayColumns(column).Name
                combinedColumn.Caption = combinedColumn.ColumnName

                combinedColumn.DataType = C1TrueDBGrid2.Splits(0).DisplayColumns(0).DataColumn.DataType
                combinedTable.Columns.Add(combinedColumn)
            Next
            Dim firstListRow As DataRow
            For firstMatch = 0 To C1TrueDBGrid3.Splits(0).Rows.Count - 1
                firstListRow = combinedTable.NewRow
                For column = 0 To C1TrueDBGrid3.Splits(0).DisplayColumns.Count - 1
                    firstListRow(column) = C1TrueDBGrid3.Splits(0).DisplayColumns(column).DataColumn.CellText(firstMatch)
                Next
                combinedTable.Rows.Add(firstListRow)
            Next
            For otherMatch = 0 To C1TrueDBGrid4.Splits(0).Rows.Count - 1
                Dim otherListRow As DataRow
                otherListRow = combinedTable.NewRow
                Dim notfound As Boolean = True

                For column = 0 To C1TrueDBGrid4.Splits(0).DisplayColumns.Count - 1
                    otherListRow(column) = C1TrueDBGrid4.Splits(0).DisplayColumns(column).DataColumn.CellText(otherMatch)
                Next
                For firstMatch = 0 To C1TrueDBGrid3.Splits(0).Rows.Count - 1
                    notfound = False
                    For column = 0 To C1TrueDBGrid3.Splits(0).DisplayColumns.Count - 1
                        If (otherListRow(column) <> C1TrueDBGrid3.Splits(0).DisplayColumns(column).DataColumn.CellText(firstMatch)) Then
                            notfound = True ' => does not exist return
                            Exit For
                        End If
                    Next
                    If (notfound = False) Then 'row found in dt1
                        Exit For
                    End If
                Next
                If (notfound = True) Then 'row notfound in dt1
                    combinedTable.Rows.Add(otherListRow)
                End If
            Next
            C1TrueDBGrid5.DataSource = combinedTable
            ' The view sorts by NSN, then SCOUNTRY, then COUNTRY, all ascending. The combined
            ' table, named after grid 2's display columns, must have all three, or setting Sort
            ' throws. Binding the view replaces the table binding made just above.
            Dim dv As DataView = combinedTable.AsDataView()
            dv.Sort = " NSN ASC,SCOUNTRY ASC,COUNTRY ASC"
            C1TrueDBGrid5.DataSource = dv
        End If

    End Sub

    ''' <summary>
    ''' Has no Handles clause, so this declaration wires it to no event. It reads AOP5A and AOP5B
    ''' from the startup folder into the same DataSets. It then appends all of grid 1's column
    ''' captions, not just names shared with grid 2, to the field list without clearing it, so a
    ''' second call lists every caption twice.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        fsLinkAOP5A = New System.IO.FileStream(Application.StartupPath() & "\AOP5A.xml", IO.FileMode.Open)
        dtsetLinkAOP5A.Clear()
        dtsetLinkAOP5A.ReadXml(fsLinkAOP5A)
        fsLinkAOP5A.Close()
        C1TrueDBGrid1.DataSource = dtsetLinkAOP5A.Tables(0)
        fsLinkAOP5B = New System.IO.FileStream(Application.StartupPath() & "\AOP5B.xml", IO.FileMode.Open)
        dtsetLinkAOP5B.Clear()
        dtsetLinkAOP5B.ReadXml(fsLinkAOP5B)
        fsLinkAOP5B.Close()
        C1TrueDBGrid2.DataSource = dtsetLinkAOP5B.Tables(0)
        Dim column As Integer
        For column = 0 To C1TrueDBGrid1.Columns.Count - 1
            C1MultiSelect1.Items.Add(C1TrueDBGrid1.Columns(column).Caption)
        Next
        C1MultiSelect1.TagWrap = True
    End Sub

    ''' <summary>
    ''' Has no Handles clause either. Unlike Button1_Click it compares by row position: grid 2 row n
    ''' is checked only against grid 1 row n on each selected field, with no search through other
    ''' rows. Matches fill grid 4 under the same all-field or any-field rule.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim row As Integer
        C1TrueDBGrid4.Rows.Clear()
        Dim fieldMatched(C1MultiSelect1.SelectedItems.Count - 1) As Boolean
        If C1MultiSelect1.SelectedItems.Count > 0 Then
            For row = 0 To C1TrueDBGrid2.Splits(0).Rows.Count - 1
                For field = 0 To C1MultiSelect1.SelectedItems.Count - 1
                    fieldMatched(field) = False
                    ' Each flag comes from one comparison, so with field X equal on row 3 of both
                    ' grids and Y not, row 3 gets flags {True, False}.
                    If C1TrueDBGrid2.Columns(C1MultiSelect1.SelectedItems(field).Value.ToString).CellText(row) = C1TrueDBGrid1.Columns(C1MultiSelect1.SelectedItems(field).Value.ToString).CellText(row) Then
                        fieldMatched(field) = True
                    End If
                Next
                If RadioButton2.Checked = True Then
                    Dim leftOut As Boolean = False
                    For flag = 0 To fieldMatched.Count - 1
                        If fieldMatched(flag) = False Then
                            'This means data in all selected field not match so break
                            leftOut = True
                            Exit For
                        End If
                    Next
                    If leftOut = False Then
                        Dim dr As DataRow
                        dr = C1TrueDBGrid4.NewRow
                        Dim column As Integer
                        For column = 0 To C1TrueDBGrid2.Splits(0).DisplayColumns.Count - 1
                            dr(column) = C1TrueDBGrid2.Splits(0).DisplayColumns(column).DataColumn.CellText(row)
                        Next
                        C1TrueDBGrid4.Rows.Add(dr)
                    End If
                End If
                If RadioButton1.Checked = True Then
                    Dim leftOut As Boolean = True
                    For flag = 0 To fieldMatched.Count - 1
                        If fieldMatched(flag) = True Then
                            'This means data in all selected field at least one filed not match so not break not include
                            leftOut = False
                            Exit For
                        End If
                    Next
                    If leftOut = False Then
                        Dim dr As DataRow
                        dr = C1TrueDBGrid4.NewRow
                        Dim column As Integer
                        For column = 0 To C1TrueDBGrid2.Splits(0).DisplayColumns.Count - 1
                            dr(column) = C1TrueDBGrid2.Splits(0).DisplayColumns(column).DataColumn.CellText(row)
                        Next
                        C1TrueDBGrid4.Rows.Add(dr)
                    End If
                End If
            Next
        End If
    End Sub

    Private Sub C1TrueDBGrid3_FormatText(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FormatTextEventArgs) Handles C1TrueDBGrid3.FormatText

    End Sub

    Private Sub C1TrueDBGrid4_FormatText(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FormatTextEventArgs) Handles C1TrueDBGrid4.FormatText

    End Sub

    ''' <summary>
    ''' Receives the FormatText calls that column 5's NumberFormat setting asks for; the body is
    ''' empty, so e is left as the grid passed it.
    ''' </summary>
    Private Sub C1TrueDBGrid1_FormatText(ByVal sender As System.Object, ByVal e As C1.Win.C1TrueDBGrid.FormatTextEventArgs) Handles C1TrueDBGrid1.FormatText

    End Sub

    Private Sub C1TrueDBGrid2_FormatText(ByVal sender As System.Object, ByVal e As C1.Win.C1TrueDBGrid.FormatTextEventArgs) Handles C1TrueDBGrid2.FormatText

    End Sub
    ''' <summary>
    ''' Quoted, comma-joined values built by Button2_Click_1 from grid 1's selected rows; the text
    ''' is kept after the click.
    ''' </summary>
    Public selectedValues As String
    ''' <summary>
    ''' Index of the grid 1 column that supplies those values; ComboBox2 sets it, and until then it
    ''' is 0, the starting value of an Integer field.
    ''' </summary>
    Public valueColumn As Integer
    ''' <summary>
    ''' Collects one value per selected grid 1 row, shows the list, then shows in grid 5 the AOP5A
    ''' rows where some column equals one of those values.
    ''' </summary>
    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        selectedValues = ""

        Dim i As Integer

        ' SelectedRows yields row indexes, and CellText takes each one to read the cell of column
        ' valueColumn on that row.
        For Each row In C1TrueDBGrid1.SelectedRows
            If i > 0 Then
                ' Column valueColumn of grid 1 supplies the values. Each value is wrapped in single
                ' quotes, with its own quotes doubled, and joined with commas, so A and B'C give
                ' 'A','B''C'. i starts at 0, so the first value gets no leading comma.
                selectedValues += ",'" + (C1TrueDBGrid1.Columns(valueColumn).CellText(row)).Replace("'", "''") + "'"
            Else
                selectedValues = "'" + (C1TrueDBGrid1.Columns(valueColumn).CellText(row)).Replace("'", "''") + "'"
            End If

            i += 1
        Next
        ' The list is shown before the empty check, so with no selected rows an empty box appears
        ' and the next line ends the click.
        MsgBox(selectedValues)
        ' With no selected rows there is no value to filter by.
        If selectedValues = "" Then Exit Sub
        ' AOP5A is read again only after the values were captured. Grid 1 is bound to this
        ' DataSet's first table, so it also shows the fresh rows, and the values already taken are
        ' not affected.
        fsLinkAOP5A = New System.IO.FileStream(Application.StartupPath() & "\AOP5A.xml", IO.FileMode.Open)
        dtsetLinkAOP5A.Clear()
        dtsetLinkAOP5A.ReadXml(fsLinkAOP5A)
        fsLinkAOP5A.Close()
        Dim firstList As DataTable
        firstList = dtsetLinkAOP5A.Tables(0)



        ' Only a comma between a closing and an opening quote parts two values, so a comma
        ' within a value stays in it.
        Dim values() As String = System.Text.RegularExpressions.Regex.Split(selectedValues, "(?<='),(?=')")
        Dim rowFilter As String = ""
        Dim columnFilter As String = ""
        Dim value As String
        ' Every column takes part in the filter. With columns X and Y and values 'A','B', the
        ' result is (X='A' OR X='B') OR (Y='A' OR Y='B'), apart from spaces. A row passes when any
        ' column holds any selected value.
        For column = 0 To firstList.Columns.Count - 1
            ' Column names go into the expression bare, with no brackets, so each must be a plain
            ' name that a RowFilter expression accepts.
            Dim columnName As String = firstList.Columns(column).ColumnName
            columnFilter = ""
            ' Each value keeps its quotes from selectedValues, so it is already a string literal
            ' such as 'A' or 'B''C'.
            For Each value In values
                columnFilter = columnFilter + " OR " + (columnName + "=" + value)
            Next
            ' For column X and values 'A','B', columnFilter is " OR X='A' OR X='B'"; Mid from 4
            ' drops " OR", giving " (  X='A' OR X='B')".
            columnFilter = " ( " + Mid(columnFilter, 4) + ")"
            rowFilter = (rowFilter & " OR " & columnFilter)
        Next
        ' Mid from position 4 drops the leading " OR" (three characters) left by the first append.
        rowFilter = Mid(rowFilter, 4)
        Dim dv As New DataView(firstList)
        ' Setting RowFilter applies the expression at once, so any parse or evaluation error
        ' surfaces on this line.
        dv.RowFilter = rowFilter

        ' Grid 5 shows the view, so only rows passing the filter appear. The view sits on the
        ' first table of dtsetLinkAOP5A, which the next read of AOP5A refills.
        C1TrueDBGrid5.DataSource = dv

    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        ' Positions 0 to 9 become the grid 1 column index used by Button2_Click_1. Any other
        ' position, including -1 for no selection, leaves valueColumn unchanged. Once Load
        ' ComboBox has run, the items are grid 1 captions, and the picked caption names the column.
        If ComboBox2.SelectedIndex = 0 Then
            valueColumn = 0
        ElseIf ComboBox2.SelectedIndex = 1 Then
            valueColumn = 1
        ElseIf ComboBox2.SelectedIndex = 2 Then
            valueColumn = 2
        ElseIf ComboBox2.SelectedIndex = 3 Then
            valueColumn = 3
        ElseIf ComboBox2.SelectedIndex = 4 Then
            valueColumn = 4
        ElseIf ComboBox2.SelectedIndex = 5 Then
            valueColumn = 5
        ElseIf ComboBox2.SelectedIndex = 6 Then
            valueColumn = 6
        ElseIf ComboBox2.SelectedIndex = 7 Then
            valueColumn = 7
        ElseIf ComboBox2.SelectedIndex = 8 Then
            valueColumn = 8
        ElseIf ComboBox2.SelectedIndex = 9 Then
            valueColumn = 9
        End If
        ' CStr turns the selected item, a caption from the list that Button3_Click_1 binds, into a
        ' column key for grid 1.
        Dim picked As C1DataColumn = C1TrueDBGrid1.Columns(CStr(ComboBox2.SelectedItem))
        ' When the caption finds a column, its index replaces the position set above. The list
        ' holds only some of grid 1's captions, so its positions can differ from grid 1's column
        ' indexes.
        If picked IsNot Nothing Then valueColumn = C1TrueDBGrid1.Columns.IndexOf(picked)
    End Sub

    ''' <summary>
    ''' XDocument.Load resolves the relative name against the process's current folder, not the
    ''' startup folder. A root with no Fields element makes Element return Nothing, and the
    ''' Descendants call then throws.
    ''' </summary>
    Private Sub Button3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim mainXml As XDocument = XDocument.Load("Main.xml")

        ' Descendants reaches every element under Fields at any depth, and each element's local
        ' name becomes a field name, duplicates included.
        Dim fieldNames = (From col In mainXml.Root.Element("Fields").Descendants Select col.Name.LocalName).ToList()


        ' Only grid 1 columns whose caption is a field name are kept, in grid 1's column order.
        ' With columns Id, Name, Qty and fields Qty, Id, the list is Id, Qty.
        Dim similarColumns = From col As C1DataColumn In C1TrueDBGrid1.Columns
                             Where fieldNames.Contains(col.Caption)

        Me.ComboBox2.DataSource = (similarColumns.Select(Function(col) col.Caption)).ToList()

        ' ComboBox2 is enabled only once it has a list, so a choice always refers to one of these
        ' captions.
        ComboBox2.Enabled = True

    End Sub

    Private Sub C1TrueDBGrid1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1TrueDBGrid1.Click

    End Sub

    Private Sub GroupBox3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox3.Enter

    End Sub

    ''' <summary>
    ''' The radio button handlers do nothing. Button1_Click and Button3_Click read each Checked
    ''' value at click time, so a changed choice counts from the next click.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged

    End Sub

    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged

    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged

    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged

    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged

    End Sub

    Private Sub C1TrueDBGrid6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1TrueDBGrid6.Click

    End Sub
End Class
