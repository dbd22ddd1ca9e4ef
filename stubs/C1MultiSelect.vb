' Stand-in for the vendor's C1MultiSelect, which no registry here serves: only the members that
' src/ calls, written from those callers. A box that drops down a checked list of its items.
Namespace C1.Win.Input

    Public Class C1MultiSelect
        Inherits UserControl

        Private ReadOnly Box As New Button With {.Dock = DockStyle.Top, .TextAlign = ContentAlignment.MiddleLeft}
        Private ReadOnly List As New CheckedListBox With {.Dock = DockStyle.Fill, .CheckOnClick = True}
        Public Property TagWrap As Boolean

        Public Sub New()
            Controls.Add(List)
            Controls.Add(Box)
            ' A click on the box drops the list down over the controls below, or folds it up.
            AddHandler Box.Click, Sub()
                                      Height = If(Height > Box.Height, Box.Height, Box.Height + List.PreferredHeight)
                                      BringToFront()
                                  End Sub
            AddHandler Leave, Sub() Height = Box.Height
            ' The box shows the ticked items once the tick has been made.
            AddHandler List.ItemCheck, Sub() BeginInvoke(New MethodInvoker(
                Sub() Box.Text = String.Join(", ", SelectedItems.Select(Function(item) item.Value))))
        End Sub

        Public Overrides Property Text As String
            Get
                Return Box.Text
            End Get
            Set(ByVal value As String)
                Box.Text = value
            End Set
        End Property

        Public ReadOnly Property Items As CheckedListBox.ObjectCollection
            Get
                Return List.Items
            End Get
        End Property

        ''' <summary>The ticked items, in the order of Items.</summary>
        Public ReadOnly Property SelectedItems As List(Of SelectedItem)
            Get
                Return (From item In List.CheckedItems Select New SelectedItem With {.Value = item.ToString()}).ToList()
            End Get
        End Property
    End Class

    Public Class SelectedItem
        Public Property Value As String
    End Class
End Namespace
