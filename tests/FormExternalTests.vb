Imports GRIDTESTING022520

Public Class FormExternalTests
    Inherits ShownForm(Of FormExternal)

    <Fact>
    Public Sub Opens_with_the_three_lists_and_the_shared_fields()
        Assert.Equal("5820-01-111-0001", Texts(Form.C1TrueDBGrid1, "NSN")(0))
        Assert.Equal("155.00", Texts(Form.C1TrueDBGrid2, "PRICE")(1))
        Assert.Equal("HEADSET H-250", Texts(Form.C1TrueDBGrid6, "NAME")(2))
        Assert.Equal({"NSN", "SCOUNTRY", "COUNTRY", "NAME", "QTY", "PRICE"}, Form.C1MultiSelect1.Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub Search_cross_checks_the_first_list_with_the_database()
        Tick(Form.C1MultiSelect1, "QTY")
        Form.Button1.PerformClick()
        ' Grid 1 rows whose QTY matches, then the database rows of those that differ elsewhere.
        Assert.Equal({"5820-01-111-0001", "5820-01-111-0003", "5820-01-111-0004", "5820-01-111-0005", "5820-01-111-0003", "5820-01-111-0040"}, Texts(Form.C1TrueDBGrid5, "NSN"))
        Assert.Equal("HEADSET H-250", Texts(Form.C1TrueDBGrid5, "NAME")(4))
    End Sub

    <Fact>
    Public Sub Search_cross_checks_two_files_sorted_by_NSN_and_country()
        Form.RadioButton4.Checked = True
        Tick(Form.C1MultiSelect1, "NAME")
        Form.Button1.PerformClick()
        Assert.Equal({"5820-01-111-0000", "5820-01-111-0001", "5820-01-111-0002", "5820-01-111-0002", "5820-01-111-0003", "5820-01-111-0004", "5820-01-111-0004", "5820-01-111-0005"}, Texts(Form.C1TrueDBGrid5, "NSN"))
        Assert.Equal({"DEU", "GER"}, Texts(Form.C1TrueDBGrid5, "COUNTRY").Skip(5).Take(2))
    End Sub

    <Fact>
    Public Sub All_fields_rule_keeps_fewer_rows_than_any_field_rule()
        Tick(Form.C1MultiSelect1, "NSN", "QTY")
        Form.Button1.PerformClick()
        Assert.Equal(8, Form.C1TrueDBGrid5.Splits(0).Rows.Count)
        Form.RadioButton2.Checked = True
        Form.Button1.PerformClick()
        Assert.Equal({"5820-01-111-0001", "5820-01-111-0003", "5820-01-111-0005", "5820-01-111-0003"}, Texts(Form.C1TrueDBGrid5, "NSN"))
    End Sub

    <Fact>
    Public Sub Search_with_no_field_ticked_or_the_other_mode_gives_no_rows()
        Form.Button1.PerformClick()
        Assert.Equal(6, Form.C1TrueDBGrid5.Columns.Count)
        Assert.Equal(0, Form.C1TrueDBGrid5.Splits(0).Rows.Count)
        Tick(Form.C1MultiSelect1, "QTY")
        Form.RadioButton6.Checked = True
        Form.Button1.PerformClick()
        Assert.Equal(0, Form.C1TrueDBGrid5.Splits(0).Rows.Count)
    End Sub

    <Fact>
    Public Sub Second_search_filters_by_the_picked_field_of_the_selected_rows()
        Form.Button3.PerformClick()
        Assert.Equal({"NSN", "SCOUNTRY", "COUNTRY", "NAME", "QTY", "PRICE"}, Form.ComboBox2.Items.Cast(Of String)())
        Dim table = Form.C1TrueDBGrid1.Controls.OfType(Of DataGridView)().Single()
        table.Rows(0).Selected = True
        table.Rows(2).Selected = True
        ' Closes the message box that the click shows.
        Dim closer As New Timer With {.Interval = 200}
        AddHandler closer.Tick, Sub()
                                    For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f IsNot Form).ToList()
                                        box.Close()
                                    Next
                                End Sub
        closer.Start()
        Form.Button2.PerformClick()
        closer.Stop()
        Assert.Equal("'5820-01-111-0001','5820-01-111-0003'", Form.yx)
        Assert.Equal({"5820-01-111-0001", "5820-01-111-0003"}, Texts(Form.C1TrueDBGrid5, "NSN"))
    End Sub
End Class
