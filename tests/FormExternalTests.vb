Imports GRIDTESTING022520

''' <summary>
''' Drives FormExternal as a user would: fields are ticked in the picker, a mode is chosen by radio
''' button, and Button1 fills grid 5 from the lists shown in grids 1, 2 and 6. Button3 reads the
''' field captions into ComboBox2 from Main.xml in the current directory. Button2 then searches by
''' the picked field of the rows selected in grid 1, and ClickClosingBoxes dismisses the message
''' boxes it shows. Results are read back as grid 5's column texts or row counts.
''' </summary>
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
        ' Rows six and seven share an NSN and are ordered by COUNTRY, DEU before GER.
        Assert.Equal({"DEU", "GER"}, Texts(Form.C1TrueDBGrid5, "COUNTRY").Skip(5).Take(2))
    End Sub

    <Fact>
    Public Sub Search_finds_matches_at_other_positions_and_leaves_out_rows_shown_already()
        ' The database and the second file each lose their second row and take their first last.
        For Each list In {Form.dtsetLinkAOP5C.Tables(0), Form.dtsetLinkAOP5B.Tables(0)}
            ' The copy of the first row goes to the end before any removal. RemoveAt(1) runs
            ' before RemoveAt(0) so that it takes the original second row; after removing row 0
            ' first, index 1 would be the original third.
            list.Rows.Add(list.Rows(0).ItemArray)
            list.Rows.RemoveAt(1)
            list.Rows.RemoveAt(0)
        Next
        Tick(Form.C1MultiSelect1, "QTY")
        Form.Button1.PerformClick()
        ' The same six NSNs are expected as with the rows in their first order, so matches do not
        ' depend on rows standing at the same position.
        Assert.Equal({"5820-01-111-0001", "5820-01-111-0003", "5820-01-111-0004", "5820-01-111-0005", "5820-01-111-0003", "5820-01-111-0040"}, Texts(Form.C1TrueDBGrid5, "NSN"))
        Form.RadioButton4.Checked = True
        Form.Button1.PerformClick()
        Assert.Equal({"5820-01-111-0000", "5820-01-111-0001", "5820-01-111-0003", "5820-01-111-0004", "5820-01-111-0004", "5820-01-111-0005"}, Texts(Form.C1TrueDBGrid5, "NSN"))
    End Sub

    <Fact>
    Public Sub All_fields_rule_keeps_fewer_rows_than_any_field_rule()
        Tick(Form.C1MultiSelect1, "NSN", "QTY")
        Form.Button1.PerformClick()
        ' With NSN and QTY both ticked, the default rule keeps eight rows and RadioButton2's rule
        ' keeps four.
        Assert.Equal(8, Form.C1TrueDBGrid5.Splits(0).Rows.Count)
        Form.RadioButton2.Checked = True
        Form.Button1.PerformClick()
        Assert.Equal({"5820-01-111-0001", "5820-01-111-0003", "5820-01-111-0005", "5820-01-111-0003"}, Texts(Form.C1TrueDBGrid5, "NSN"))
    End Sub

    <Fact>
    Public Sub Search_with_no_field_ticked_or_the_other_mode_gives_no_rows()
        Form.Button1.PerformClick()
        ' Grid 5 still gets all six columns when no field is ticked, just no rows.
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
        ' Rows are selected on the DataGridView inside grid 1, as a user's clicks would select
        ' them.
        Dim table = Form.C1TrueDBGrid1.Controls.OfType(Of DataGridView)().Single()
        table.Rows(0).Selected = True
        table.Rows(2).Selected = True
        ClickClosingBoxes(Form.Button2)
        ' Each selected row's NSN is put in single quotes, and the results are joined by commas in
        ' grid order.
        Assert.Equal("'5820-01-111-0001','5820-01-111-0003'", Form.selectedValues)
        Assert.Equal({"5820-01-111-0001", "5820-01-111-0003"}, Texts(Form.C1TrueDBGrid5, "NSN"))
    End Sub

    <Fact>
    Public Sub Second_search_takes_the_picked_caption_s_column_and_quotes_any_value()
        ClickClosingBoxes(Form.Button2)
        ' With no row selected the value list stays empty, and grid 5 gets no rows.
        Assert.Equal("", Form.selectedValues)
        Assert.Equal(0, Form.C1TrueDBGrid5.Splits(0).Rows.Count)
        ' A Main.xml of a folder of its own offers two fields.
        Dim folder = System.IO.Directory.CreateDirectory(System.IO.Path.Combine(System.IO.Path.GetTempPath(), System.IO.Path.GetRandomFileName())).FullName
        System.IO.File.WriteAllText(System.IO.Path.Combine(folder, "Main.xml"), "<Main><Fields><COUNTRY /><NAME /></Fields></Main>")
        Dim start = Environment.CurrentDirectory
        Environment.CurrentDirectory = folder
        Form.Button3.PerformClick()
        ' The working directory is set back right after Button3 has read the file, before the
        ' folder is removed.
        Environment.CurrentDirectory = start
        System.IO.Directory.Delete(folder, True)
        ' Index 1 is NAME, the second field of the Main.xml written above.
        Form.ComboBox2.SelectedIndex = 1
        Form.dtsetLinkAOP5A.Tables(0).Rows(2)("NAME") = "O'NEIL HEADSET"
        Dim table = Form.C1TrueDBGrid1.Controls.OfType(Of DataGridView)().Single()
        table.Rows(0).Selected = True
        table.Rows(2).Selected = True
        ClickClosingBoxes(Form.Button2)
        ' The apostrophe in the changed name is doubled inside its quotes.
        Assert.Equal("'RADIO SET, HF','O''NEIL HEADSET'", Form.selectedValues)
        Assert.Equal({"5820-01-111-0001"}, Texts(Form.C1TrueDBGrid5, "NSN"))
    End Sub
End Class
