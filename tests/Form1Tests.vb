Imports GRIDTESTING022520

''' <summary>
''' Checks Form1's filter on grid 1 and its reset, each on a new shown form. Fields are ticked in
''' the picker and Button1 or Button2 is clicked. Then the rows grid 1 shows, grid 2's row count and
''' the picker's items are read back.
''' </summary>
Public Class Form1Tests
    Inherits ShownForm(Of Form1)

    <Fact>
    Public Sub Filter_hides_rows_in_which_no_ticked_value_stands_in_grid2()
        Tick(Form.C1MultiSelect1, "NSN")
        Form.Button1.PerformClick()
        Assert.Equal({True, True, True, True, False}, Shown(Form.C1TrueDBGrid1))
        Form.RadioButton2.Checked = True
        Form.Button1.PerformClick()
        Assert.Equal({True, True, True, True, True}, Shown(Form.C1TrueDBGrid1))
        ' Row 4's COUNTRY and row 5's NSN are not in grid 2, but each row matches in the other field.
        Form.RadioButton1.Checked = True
        ' NSN stays ticked from the first step, so this search uses both NSN and COUNTRY.
        Tick(Form.C1MultiSelect1, "COUNTRY")
        Form.Button1.PerformClick()
        Assert.Equal({True, True, True, True, True}, Shown(Form.C1TrueDBGrid1))
    End Sub

    <Fact>
    Public Sub Reset_shows_both_files_in_full_and_offers_grid1_captions_once()
        Tick(Form.C1MultiSelect1, "NSN")
        Form.Button1.PerformClick()
        Assert.False(Shown(Form.C1TrueDBGrid1)(4))
        Form.Button2.PerformClick()
        Assert.Equal({True, True, True, True, True}, Shown(Form.C1TrueDBGrid1))
        Assert.Equal(5, Form.C1TrueDBGrid2.Splits(0).Rows.Count)
        ' After Button2 the picker lists each grid 1 caption just once.
        Assert.Equal({"NSN", "SCOUNTRY", "COUNTRY", "NAME", "QTY", "PRICE"}, Form.C1MultiSelect1.Items.Cast(Of String)())
    End Sub
End Class
