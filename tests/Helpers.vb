Imports C1.Win.C1TrueDBGrid
Imports C1.Win.Input

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Each test gets its form new and shown, as the program shows it.</summary>
Public MustInherit Class ShownForm(Of T As {Form, New})
    Implements IDisposable

    Protected ReadOnly Form As New T

    Public Sub New()
        Form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Dispose()
    End Sub
End Class

Module Helpers
    ''' <summary>Ticks the named items in the picker's list, as a user's clicks do.</summary>
    Sub Tick(ByVal picker As C1MultiSelect, ByVal ParamArray names() As String)
        Dim list = picker.Controls.OfType(Of CheckedListBox)().Single()
        For Each name In names
            list.SetItemChecked(list.Items.IndexOf(name), True)
        Next
    End Sub

    ''' <summary>The text of one column on each row that the grid holds.</summary>
    Function Texts(ByVal grid As C1TrueDBGrid, ByVal caption As String) As String()
        Return Enumerable.Range(0, grid.Splits(0).Rows.Count).Select(Function(row) grid.Columns(caption).CellText(row)).ToArray()
    End Function

    ''' <summary>Whether each row of the grid is shown.</summary>
    Function Shown(ByVal grid As C1TrueDBGrid) As Boolean()
        Return Enumerable.Range(0, grid.Splits(0).Rows.Count).Select(Function(row) grid.Splits(0).Rows(row).Visible).ToArray()
    End Function

    ''' <summary>Clicks the button, closing each message box that the click shows.</summary>
    Sub ClickClosingBoxes(ByVal button As Button)
        Dim closer As New Timer With {.Interval = 200}
        AddHandler closer.Tick, Sub()
                                    For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f IsNot button.FindForm()).ToList()
                                        box.Close()
                                    Next
                                End Sub
        closer.Start()
        Try
            button.PerformClick()
        Finally
            closer.Stop()
        End Try
    End Sub
End Module
