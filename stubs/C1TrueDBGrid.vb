' Stand-in for the vendor's C1TrueDBGrid, which no registry here serves: only the members that
' src/ calls, written from those callers. Windows Forms' own DataGridView shows the rows.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing.Printing

Namespace C1.Win.C1TrueDBGrid

    Public Class C1TrueDBGrid
        Inherits UserControl
        Implements ISupportInitialize

        Private ReadOnly Table As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True,
            .AllowUserToAddRows = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .MultiSelect = True}
        Private ReadOnly CaptionLabel As New Label With {.Dock = DockStyle.Top, .Visible = False}
        ' The rows in the order the grid shows them.
        Friend Source As DataView

        Public ReadOnly Property Columns As New C1DataColumnCollection(Me)
        Public ReadOnly Property Splits As Split() = {New Split(Me)}
        Public ReadOnly Property Images As New List(Of Image)
        Public ReadOnly Property PreviewInfo As New PreviewInfo
        Public ReadOnly Property PrintInfo As New PrintInfo
        Public Property GroupByCaption As String
        Public Property PropBag As String
        Public Property UseCompatibleTextRendering As Boolean
        Public Event FormatText(ByVal sender As Object, ByVal e As FormatTextEventArgs)

        Public Sub New()
            Controls.Add(Table)
            Controls.Add(CaptionLabel)
            AddHandler Table.CellFormatting, Sub(s, e)
                                                 e.Value = Columns(e.ColumnIndex).CellText(e.RowIndex)
                                                 e.FormattingApplied = True
                                             End Sub
        End Sub

        Public Property Caption As String
            Get
                Return CaptionLabel.Text
            End Get
            Set(ByVal value As String)
                CaptionLabel.Text = value
                CaptionLabel.Visible = value <> ""
            End Set
        End Property

        ''' <summary>A DataTable or a DataView; one column is made for each of its data columns.</summary>
        Public WriteOnly Property DataSource As Object
            Set(ByVal value As Object)
                Dim view As DataView = If(TypeOf value Is DataView, value, CType(value, DataTable).DefaultView)
                Columns.Clear()
                For Each column As DataColumn In view.Table.Columns
                    Columns.Add(New C1DataColumn(column.ColumnName, column.DataType))
                Next
                Bind(view)
            End Set
        End Property

        ''' <summary>Binds the grid to a table of its own made from the columns added.</summary>
        Public Sub SetDataBinding()
            Dim own As New DataTable
            For Each column In Columns
                own.Columns.Add(column.Caption, column.DataType)
            Next
            Bind(own.DefaultView)
        End Sub

        Private Sub Bind(ByVal view As DataView)
            Source = view
            Table.DataSource = view
            ' No row is selected until the user selects one.
            Table.ClearSelection()
        End Sub

        Public ReadOnly Property Rows As DataRowCollection
            Get
                Return Source.Table.Rows
            End Get
        End Property

        Public Function NewRow() As DataRow
            Return Source.Table.NewRow()
        End Function

        ''' <summary>The indexes of the rows that the user selected, in the grid's order.</summary>
        Public ReadOnly Property SelectedRows As List(Of Integer)
            Get
                Return (From row As DataGridViewRow In Table.SelectedRows Select row.Index Order By Index).ToList()
            End Get
        End Property

        Friend Function RaiseFormatText(ByVal text As String) As String
            Dim e As New FormatTextEventArgs With {.Value = text}
            RaiseEvent FormatText(Me, e)
            Return e.Value
        End Function

        ' DataGridView refuses to hide the current row (seen under Mono too), so the row handed out
        ' is never the current one.
        Friend Function ShownRow(ByVal index As Integer) As DataGridViewRow
            If Table.CurrentCell IsNot Nothing AndAlso Table.CurrentCell.RowIndex = index Then Table.CurrentCell = Nothing
            Return Table.Rows(index)
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class C1DataColumn
        Friend Grid As C1TrueDBGrid

        Public Property Caption As String
        Public Property DataType As Type
        ''' <summary>"FormatText Event" makes the grid raise FormatText for each cell's text.</summary>
        Public Property NumberFormat As String

        Public Sub New(ByVal caption As String, ByVal dataType As Type)
            Me.Caption = caption
            Me.DataType = dataType
        End Sub

        ''' <summary>The text that the grid shows in this column for the row at that index.</summary>
        Public Function CellText(ByVal row As Integer) As String
            Dim text As String = Grid.Source(row)(Grid.Columns.IndexOf(Me)).ToString()
            If NumberFormat = "FormatText Event" Then text = Grid.RaiseFormatText(text)
            Return text
        End Function
    End Class

    Public Class C1DataColumnCollection
        Inherits Collection(Of C1DataColumn)
        Private ReadOnly Grid As C1TrueDBGrid

        Friend Sub New(ByVal grid As C1TrueDBGrid)
            Me.Grid = grid
        End Sub

        Default Public Overloads ReadOnly Property Item(ByVal caption As String) As C1DataColumn
            Get
                Return Me.FirstOrDefault(Function(column) column.Caption = caption)
            End Get
        End Property

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As C1DataColumn)
            item.Grid = Grid
            MyBase.InsertItem(index, item)
        End Sub
    End Class

    Public Class Split
        Public ReadOnly Property Rows As SplitRowCollection
        Private ReadOnly Grid As C1TrueDBGrid

        Friend Sub New(ByVal grid As C1TrueDBGrid)
            Me.Grid = grid
            Rows = New SplitRowCollection(grid)
        End Sub

        Public ReadOnly Property DisplayColumns As List(Of C1DisplayColumn)
            Get
                Return Grid.Columns.Select(Function(column) New C1DisplayColumn With {.DataColumn = column}).ToList()
            End Get
        End Property
    End Class

    Public Class SplitRowCollection
        Private ReadOnly Grid As C1TrueDBGrid

        Friend Sub New(ByVal grid As C1TrueDBGrid)
            Me.Grid = grid
        End Sub

        ''' <summary>The rows that the grid holds now.</summary>
        Public ReadOnly Property Count As Integer
            Get
                Return Grid.Source.Count
            End Get
        End Property

        ''' <summary>The row on screen; its Visible hides or shows it.</summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As DataGridViewRow
            Get
                Return Grid.ShownRow(index)
            End Get
        End Property
    End Class

    Public Class C1DisplayColumn
        Public Property DataColumn As C1DataColumn

        Public ReadOnly Property Name As String
            Get
                Return DataColumn.Caption
            End Get
        End Property
    End Class

    Public Class FormatTextEventArgs
        Inherits EventArgs
        Public Property Value As String
    End Class

    Public Class PreviewInfo
        Public Property Location As Point
        Public Property Size As Size
        Public Property ZoomFactor As Double
    End Class

    Public Class PrintInfo
        Public Enum MeasurementDeviceEnum
            Screen
            Printer
        End Enum

        Public Property MeasurementDevice As MeasurementDeviceEnum
        Public Property MeasurementPrinterName As String
        Public Property PageSettings As PageSettings
    End Class
End Namespace
