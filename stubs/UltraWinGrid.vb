' Stand-in for Infragistics.Win.UltraWinGrid, which no registry here serves. UltraGrid draws no grid
' of its own: each band is a DataGridView over its rows, with a footer that shows its summaries.
Namespace Infragistics.Win.UltraWinGrid

    Public Class UltraGrid
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly BandPanel As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 1}
        Private _DataSource As Object

        Public Sub New()
            Controls.Add(BandPanel)
        End Sub

        Public ReadOnly Property DisplayLayout As New UltraGridLayout
        Public ReadOnly Property Layouts As New List(Of UltraGridLayout)
        Public Property CalcManager As UltraWinCalcManager.UltraCalcManager
        Public Property TextRenderingMode As TextRenderingMode

        ' Band 0 shows the bound table, and one more band for each child relation of that table.
        Public Property DataSource As Object
            Get
                Return _DataSource
            End Get
            Set(value As Object)
                ' The value must be a BindingSource whose List is a DataView, or the casts throw.
                ' Only the bound table's direct child relations get bands. Infragistics' grid can
                ' also bind a DataTable or DataSet itself, and it nests a band for every level of
                ' relations.
                _DataSource = value
                Dim Source As BindingSource = value
                Dim Table = CType(Source.List, DataView).Table
                Dim Bands = DisplayLayout.Bands
                Bands.Add(New UltraGridBand(DisplayLayout, Table))
                Bands(0).Bind(Source)
                For Each Relation As DataRelation In Table.ChildRelations
                    ' A child band shows the children of the row that is active in band 0, each time
                    ' through a new source: Mono's CurrencyManager keeps a stale position when the
                    ' list under a bound BindingSource is swapped for a shorter one.
                    Dim Band As New UltraGridBand(DisplayLayout, Relation.ChildTable)
                    Dim ShowChildren = Sub()
                                           If Source.Current Is Nothing Then Return
                                           Band.Bind(New BindingSource(CType(Source.Current, DataRowView).CreateChildView(Relation), Nothing))
                                       End Sub
                    ShowChildren()
                    AddHandler Source.CurrentChanged, ShowChildren
                    Bands.Add(Band)
                Next
                For Each Band In Bands
                    BandPanel.RowStyles.Add(New RowStyle(SizeType.Percent, 100 / Bands.Count))
                    BandPanel.Controls.Add(Band.Panel)
                Next
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class UltraGridLayout
        Public ReadOnly Property Bands As New List(Of UltraGridBand)
        Public ReadOnly Property GroupByBox As New GroupByBox
        Public ReadOnly Property Override As New UltraGridOverride(Me)
        Public Property AllowCardPrinting As AllowCardPrinting
        Public Property BorderStyle As UIElementBorderStyle
        Public Property CaptionAppearance As Appearance
        Public Property CaptionVisible As DefaultableBoolean
        Public Property ColumnChooserEnabled As DefaultableBoolean
        Public Property InterBandSpacing As Integer
        Public Property MaxColScrollRegions As Integer
        Public Property MaxRowScrollRegions As Integer
        Public Property RowConnectorStyle As RowConnectorStyle
        Public Property ScrollBounds As ScrollBounds
        Public Property ScrollStyle As ScrollStyle
        Public Property ViewStyleBand As ViewStyleBand
    End Class

    Public Class GroupByBox
        Public Property Appearance As Appearance
        Public Property BandLabelAppearance As Appearance
        Public Property BorderStyle As UIElementBorderStyle
        Public Property PromptAppearance As Appearance
    End Class

    Public Class UltraGridOverride
        Private ReadOnly Layout As UltraGridLayout
        Private _AllowAddNew As AllowAddNew

        Friend Sub New(Layout As UltraGridLayout)
            Me.Layout = Layout
        End Sub

        ' Every band shows its add-row for the template and fixed add-row values.
        Public Property AllowAddNew As AllowAddNew
            Get
                Return _AllowAddNew
            End Get
            Set(value As AllowAddNew)
                _AllowAddNew = value
                For Each Band In Layout.Bands
                    Band.AddRow.Visible = ShowsAddRow
                Next
            End Set
        End Property

        Friend ReadOnly Property ShowsAddRow As Boolean
            Get
                ' Any template or fixed-row value shows the add-row, and always under the view,
                ' because it docks at the bottom. Infragistics puts the add-row above the rows for
                ' the OnTop values.
                Return _AllowAddNew >= AllowAddNew.TemplateOnBottom AndAlso _AllowAddNew <= AllowAddNew.FixedAddRowOnBottom
            End Get
        End Property

        Public Property ActiveCellAppearance As Appearance
        Public Property ActiveRowAppearance As Appearance
        Public Property AllowGroupBy As DefaultableBoolean
        Public Property AllowMultiCellOperations As AllowMultiCellOperation
        Public Property BorderStyleCell As UIElementBorderStyle
        Public Property BorderStyleRow As UIElementBorderStyle
        Public Property BorderStyleSpecialRowSeparator As UIElementBorderStyle
        Public Property CardAreaAppearance As Appearance
        Public Property CellAppearance As Appearance
        Public Property CellClickAction As CellClickAction
        Public Property CellPadding As Integer
        Public Property ColumnSizingArea As ColumnSizingArea
        Public Property GroupByColumnsHidden As DefaultableBoolean
        Public Property GroupByRowAppearance As Appearance
        Public Property HeaderAppearance As Appearance
        Public Property HeaderClickAction As HeaderClickAction
        Public Property RowAppearance As Appearance
        Public Property RowFilterMode As RowFilterMode
        Public Property RowSelectorHeaderAppearance As Appearance
        Public Property RowSelectorHeaderStyle As RowSelectorHeaderStyle
        Public Property RowSelectorNumberStyle As RowSelectorNumberStyle
        Public Property RowSelectors As DefaultableBoolean
        Public Property RowSelectorStyle As HeaderStyle
        Public Property SpecialRowSeparator As SpecialRowSeparator
        Public Property SpecialRowSeparatorAppearance As Appearance
        Public Property SpecialRowSeparatorHeight As Integer
        Public Property SummaryDisplayArea As SummaryDisplayAreas
        Public Property SummaryFooterCaptionVisible As DefaultableBoolean
        Public Property TemplateAddRowAppearance As Appearance
    End Class

    Public Class UltraGridBand
        Friend ReadOnly Panel As New Panel With {.Dock = DockStyle.Fill}
        Friend ReadOnly View As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False}
        ' Mono's DataGridView fails on its own new row in bound mode, so the add-row is a grid of its
        ' own, under the view: a row typed into it is added when the focus leaves it.
        Friend ReadOnly AddRow As New DataGridView With {.Dock = DockStyle.Bottom, .AllowUserToAddRows = False, .ColumnHeadersVisible = False, .ScrollBars = ScrollBars.None}
        Friend ReadOnly Footer As New Label With {.Dock = DockStyle.Bottom, .AutoSize = True}
        Private Source As BindingSource

        ' Looked up by key without regard to case, as DataColumnCollection does.
        Public ReadOnly Property Columns As New Dictionary(Of String, UltraGridColumn)(StringComparer.OrdinalIgnoreCase)
        Public ReadOnly Property Summaries As New SummarySettingsCollection

        Friend Sub New(Layout As UltraGridLayout, Table As DataTable)
            For Each Column As DataColumn In Table.Columns
                Columns.Add(Column.ColumnName, New UltraGridColumn With {.Key = Column.ColumnName})
                AddRow.Columns.Add(Column.ColumnName, Column.ColumnName)
            Next
            AddRow.Rows.Add()
            AddRow.Height = AddRow.RowTemplate.Height + 3
            AddRow.Visible = Layout.Override.ShowsAddRow
            Panel.Controls.AddRange({View, AddRow, Footer})
            AddHandler AddRow.Validated, AddressOf AddTypedRow
            AddHandler Summaries.Added, AddressOf ShowSummaries
        End Sub

        Private ReadOnly Property Rows As DataView
            Get
                Return Source.List
            End Get
        End Property

        ' Shows Source in the view, and the summaries of its rows, again whenever they change.
        Friend Sub Bind(Source As BindingSource)
            If Me.Source IsNot Nothing Then RemoveHandler Me.Source.ListChanged, AddressOf ShowSummaries
            Me.Source = Source
            View.DataSource = Source
            AddHandler Source.ListChanged, AddressOf ShowSummaries
            ShowSummaries()
        End Sub

        Private Sub ShowSummaries()
            Dim Shown = Rows.ToTable()
            Footer.Text = String.Join("    ", Summaries.Select(
                Function(Summary) $"{Summary.Column.Key} {Summary.Type} = {Shown.Compute($"{If(Summary.Type = SummaryType.Average, "Avg", "Sum")}([{Summary.Column.Key}])", Nothing)}"))
        End Sub

        ' A child row takes its parent's key from the view. Mono's DataView announces the row again
        ' when it is committed, so the view is reset to show it once.
        Private Sub AddTypedRow()
            AddRow.EndEdit()
            Dim Typed = AddRow.Rows(0).Cells.Cast(Of DataGridViewCell).Where(Function(Cell) Cell.Value IsNot Nothing).ToList()
            If Typed.Count = 0 Then Return
            Dim Row = Rows.AddNew()
            Try
                For Each Cell In Typed
                    Row(Cell.OwningColumn.Name) = Cell.Value
                Next
                Row.EndEdit()
                Typed.ForEach(Sub(Cell) Cell.Value = Nothing)
            Catch Refused As Exception
                Row.CancelEdit()
                MessageBox.Show(Refused.Message)
            End Try
            Source.ResetBindings(False)
        End Sub
    End Class

    ''' <summary>
    ''' Only Key is kept here, while Infragistics' UltraGridColumn also carries its header, its
    ''' width and whether it is hidden.
    ''' </summary>
    Public Class UltraGridColumn
        Public Property Key As String
    End Class

    Public Class SummarySettingsCollection
        Inherits List(Of SummarySettings)

        Friend Event Added()

        Public Overloads Function Add(Type As SummaryType, Column As UltraGridColumn) As SummarySettings
            Dim Summary As New SummarySettings With {.Type = Type, .Column = Column}
            Add(Summary)
            RaiseEvent Added()
            Return Summary
        End Function
    End Class

    Public Class SummarySettings
        Friend Type As SummaryType
        Friend Column As UltraGridColumn
    End Class

    Public Enum AllowAddNew
        [Default] = 0
        Yes = 1
        No = 2
        TabRepeat = 3
        TemplateOnBottom = 4
        TemplateOnTop = 5
        TemplateOnTopWithTabRepeat = 6
        FixedAddRowOnTop = 7
        FixedAddRowOnBottom = 8
    End Enum

    ''' <summary>
    ''' This stub has only two types, and ShowSummaries computes Sum for any type but Average, while
    ''' Infragistics' SummaryType also has Count, Minimum and Maximum.
    ''' </summary>
    Public Enum SummaryType
        Average = 0
        Sum = 1
    End Enum

    Public Enum AllowCardPrinting
        RootBandOnly
    End Enum

    Public Enum AllowMultiCellOperation
        [Default]
    End Enum

    Public Enum CellClickAction
        EditAndSelectText
    End Enum

    Public Enum ColumnSizingArea
        EntireColumn
    End Enum

    Public Enum HeaderClickAction
        SortMulti
    End Enum

    Public Enum RowConnectorStyle
        [Default]
    End Enum

    Public Enum RowFilterMode
        AllRowsInBand
    End Enum

    Public Enum RowSelectorHeaderStyle
        [Default]
    End Enum

    Public Enum RowSelectorNumberStyle
        [Default]
    End Enum

    Public Enum ScrollBounds
        [Default]
    End Enum

    Public Enum ScrollStyle
        Immediate
    End Enum

    Public Enum SpecialRowSeparator
        [Default]
    End Enum

    Public Enum SummaryDisplayAreas
        [Default]
    End Enum

    Public Enum ViewStyleBand
        OutlookGroupBy
    End Enum

End Namespace
