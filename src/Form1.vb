' Reads two XML files from the application folder into two datasets and binds the first table of
' each to a grid, with grid 1's column captions listed in a multi-select picker. The filter button
' first shows every grid 1 row. Then, when the first radio button is checked, it hides each grid 1
' row whose cell text, in every picked column, matches no grid 2 row in that column. The reset
' button reloads both files and refills the picker. Both datasets are reused, so each is cleared
' before it is read.
Imports C1
Imports System.IO
Public Class Form1

    Public fsLinkAOP5A As FileStream
    Public dtsetLinkAOP5A As DataSet = New DataSet
    Public fsLinkAOP5B As FileStream
    Public dtsetLinkAOP5B As DataSet = New DataSet
    Public vc11 As Integer = 0

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' FileMode.Open throws if the file is missing, so the form cannot load without both XML
        ' files beside the executable.
        fsLinkAOP5A = New FileStream(Application.StartupPath & "\AOP5A.xml", FileMode.Open)

        ' Clearing first empties any rows already held, so reading the file does not add to
        ' earlier data.
        dtsetLinkAOP5A.Clear()
        dtsetLinkAOP5A.ReadXml(fsLinkAOP5A)
        fsLinkAOP5A.Close()
        C1TrueDBGrid1.DataSource = dtsetLinkAOP5A.Tables(0)

        fsLinkAOP5B = New FileStream(Application.StartupPath & "\AOP5B.xml", FileMode.Open)

        dtsetLinkAOP5B.Clear()
        dtsetLinkAOP5B.ReadXml(fsLinkAOP5B)
        fsLinkAOP5B.Close()
        C1TrueDBGrid2.DataSource = dtsetLinkAOP5B.Tables(0)

        For column As Integer = 0 To C1TrueDBGrid1.Columns.Count - 1

            C1MultiSelect1.Items.Add(C1TrueDBGrid1.Columns(column).Caption)

        Next
        C1MultiSelect1.TagWrap = True
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' Showing every row first means each filter starts from the full grid, so rows hidden by
        ' an earlier filter do not stay hidden.
        For row As Integer = 0 To C1TrueDBGrid1.Splits(0).Rows.Count - 1
            C1TrueDBGrid1.Splits(0).Rows(row).Visible = True
        Next

        If RadioButton1.Checked = True Then


            ' One flag per picked item; with no picks the check below skips filtering and all rows
            ' stay visible.
            Dim fieldMatched(0 To C1MultiSelect1.SelectedItems.Count - 1) As Boolean
            If C1MultiSelect1.SelectedItems.Count > 0 Then

                For row As Integer = 0 To C1TrueDBGrid1.Splits(0).Rows.Count - 1
                    For field As Integer = 0 To C1MultiSelect1.SelectedItems.Count - 1
                        fieldMatched(field) = False
                        ' If grid 1 row 0 has "X" in a picked column and grid 2 row 3 also has "X"
                        ' there, the flag for that pick turns true and the search stops at row 3.
                        For otherRow As Integer = 0 To C1TrueDBGrid2.Splits(0).Rows.Count - 1
                            ' A pick with no value never matches.
                            If C1MultiSelect1.SelectedItems(field).Value IsNot Nothing Then
                                If C1TrueDBGrid1.Columns(C1MultiSelect1.SelectedItems(field).Value.ToString()).CellText(row) = C1TrueDBGrid2.Columns(C1MultiSelect1.SelectedItems(field).Value.ToString()).CellText(otherRow) Then
                                    fieldMatched(field) = True
                                    Exit For
                                End If
                            End If
                        Next
                    Next
                    ' The row is hidden unless at least one flag was set.
                    Dim hideRow As Boolean = True
                    For flag As Integer = 0 To fieldMatched.Count - 1
                        If fieldMatched(flag) = True Then
                            hideRow = False
                            Exit For
                        End If
                    Next

                    ' A row stays visible if any picked column finds its value somewhere in grid 2.
                    If hideRow = True Then
                        C1TrueDBGrid1.Splits(0).Rows(row).Visible = False
                    End If
                Next
            End If

        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        'Need so that old Grid1 SORT mechanism will work
        'if I "Filter" and then Press Reset Grid1

        fsLinkAOP5A = New FileStream(Application.StartupPath & "\AOP5A.xml", FileMode.Open)

        ' Emptying the dataset before rereading makes the reset replace the rows instead of adding
        ' to them.
        dtsetLinkAOP5A.Clear()
        dtsetLinkAOP5A.ReadXml(fsLinkAOP5A)
        fsLinkAOP5A.Close()
        C1TrueDBGrid1.DataSource = dtsetLinkAOP5A.Tables(0)

        fsLinkAOP5B = New FileStream(Application.StartupPath & "\AOP5B.xml", FileMode.Open)

        dtsetLinkAOP5B.Clear()
        dtsetLinkAOP5B.ReadXml(fsLinkAOP5B)
        fsLinkAOP5B.Close()
        C1TrueDBGrid2.DataSource = dtsetLinkAOP5B.Tables(0)

        ' The picker offers grid 1's captions again, as when the form opened.
        C1MultiSelect1.Items.Clear()
        For column As Integer = 0 To C1TrueDBGrid1.Columns.Count - 1

            C1MultiSelect1.Items.Add(C1TrueDBGrid1.Columns(column).Caption)

        Next
        C1MultiSelect1.TagWrap = True
    End Sub
End Class
