' Each test opens ViewMain as the program does and reads what its window shows: each band's view,
' the add-row under it and the footer with its sums.
Public Class ViewMainTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes a new instance of this class for each test, so each Fact gets a fresh window,
    ''' which Dispose closes.
    ''' </summary>
    Private ReadOnly Window As New ViewMain
    Private ReadOnly Views As New List(Of DataGridView)
    Private ReadOnly AddRows As New List(Of DataGridView)
    Private ReadOnly Footers As New List(Of Label)

    Public Sub New()
        Window.Show()
        ' The band panels sit in band order inside the grid's first child, so index n in the three
        ' lists is band n.
        For Each Band As Control In Window.Controls.OfType(Of UltraGrid).Single().Controls(0).Controls
            Dim Grids = Band.Controls.OfType(Of DataGridView)
            ' Only the view is ever bound, which tells it apart from the add-row.
            Views.Add(Grids.Single(Function(Grid) Grid.DataSource IsNot Nothing))
            AddRows.Add(Grids.Single(Function(Grid) Grid.DataSource Is Nothing))
            Footers.Add(Band.Controls.OfType(Of Label).Single())
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Window.Dispose()
    End Sub

    Private Sub Choose(Parent As Integer)
        ' Moving the current cell moves band 0's BindingSource, and its CurrentChanged rebinds
        ' band 1 to that parent's children.
        Views(0).CurrentCell = Views(0).Rows(Parent).Cells(0)
    End Sub

    Private Function Shown(Band As Integer, Column As String) As Object()
        Return Views(Band).Rows.Cast(Of DataGridViewRow).Select(Function(Row) Row.Cells(Column).Value).ToArray()
    End Function

    ' Types a value into a band's add-row, then moves the focus on, as a user leaves the row.
    Private Sub Type(Band As Integer, Column As String, Value As String)
        ' Focus returning to the view validates the add-row, whose Validated handler adds the
        ' typed row.
        AddRows(Band).Focus()
        AddRows(Band).Rows(0).Cells(Column).Value = Value
        Views(Band).Focus()
    End Sub

    <Fact>
    Public Sub OpensWithTable1AndTheChildrenOfTheChosenParent()
        Assert.Equal(2, Views.Count)
        Assert.Equal({"Beverage", "Appliances", "FastFood"}, Shown(0, "Name"))
        Choose(1)
        Assert.Equal({"something", "special"}, Shown(1, "value"))
        Choose(2)
        Assert.Equal({"happend"}, Shown(1, "value"))
        Choose(0)
        Assert.Empty(Shown(1, "value"))
    End Sub

    <Fact>
    Public Sub FootersShowTheSumsOfTheRowsShown()
        Assert.Equal("id Sum = 3    Price Sum = 132.2", Footers(0).Text)
        Choose(1)
        ' Both children of parent 1 have parent_id 1, so the footer's sum is 1 + 1 = 2.
        Assert.Equal("parent_id Sum = 2", Footers(1).Text)
        Type(0, "Price", "7")
        Assert.Equal("id Sum = 6    Price Sum = 139.2", Footers(0).Text)
    End Sub

    <Fact>
    Public Sub AddsRowsUnderTheRelation()
        Assert.True(AddRows.All(Function(Grid) Grid.Visible))
        Choose(1)
        Type(1, "value", "new")
        Assert.Equal({"something", "special", "new"}, Shown(1, "value"))
        ' Only value was typed, and the child view filled in parent_id.
        Assert.Equal({1, 1, 1}, Shown(1, "parent_id"))
        Dim Children = CType(CType(Views(1).DataSource, BindingSource).List, DataView).Table
        ' A parent_id of 99 matches no parent row, so the relation's constraint refuses it.
        Assert.Throws(Of InvalidConstraintException)(Sub() Children.Rows.Add(Nothing, 99, "orphan"))
    End Sub

End Class
