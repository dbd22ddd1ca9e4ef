Imports GRIDTESTING022520

Public Class FormExternalTests
    Implements IDisposable

    Private ReadOnly Form As New FormExternal

    Public Sub New()
        Form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Dispose()
    End Sub

    <Fact>
    Public Sub Opens_with_the_three_lists_and_the_shared_fields()
        Assert.Equal("5820-01-111-0001", Texts(Form.C1TrueDBGrid1, "NSN")(0))
        Assert.Equal("155.00", Texts(Form.C1TrueDBGrid2, "PRICE")(1))
        Assert.Equal("HEADSET H-250", Texts(Form.C1TrueDBGrid6, "NAME")(2))
        Assert.Equal({"NSN", "SCOUNTRY", "COUNTRY", "NAME", "QTY", "PRICE"}, Form.C1MultiSelect1.Items.Cast(Of String)())
    End Sub
End Class
