Imports GRIDTESTING022520

Public Class Form1Tests
    Inherits ShownForm(Of Form1)

    <Fact>
    Public Sub Filter_hides_rows_whose_ticked_values_grid2_lacks()
        Tick(Form.C1MultiSelect1, "NSN", "COUNTRY")
        Form.Button1.PerformClick()
        Assert.Equal({True, True, True, False, False}, Shown(Form.C1TrueDBGrid1))
        Form.RadioButton2.Checked = True
        Form.Button1.PerformClick()
        Assert.Equal({True, True, True, True, True}, Shown(Form.C1TrueDBGrid1))
    End Sub

    <Fact>
    Public Sub Reset_shows_both_files_in_full_and_adds_grid2_captions()
        Tick(Form.C1MultiSelect1, "COUNTRY")
        Form.Button1.PerformClick()
        Assert.False(Shown(Form.C1TrueDBGrid1)(3))
        Form.Button2.PerformClick()
        Assert.Equal({True, True, True, True, True}, Shown(Form.C1TrueDBGrid1))
        Assert.Equal(5, Form.C1TrueDBGrid2.Splits(0).Rows.Count)
        Assert.Equal(12, Form.C1MultiSelect1.Items.Count)
    End Sub
End Class
