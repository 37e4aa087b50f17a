<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ViewMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridLayout3 As Infragistics.Win.UltraWinGrid.UltraGridLayout = New Infragistics.Win.UltraWinGrid.UltraGridLayout()
        Me.ugExample = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.UltraCalcManager = New Infragistics.Win.UltraWinCalcManager.UltraCalcManager(Me.components)
        CType(Me.ugExample, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraCalcManager, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ugExample
        '
        Me.ugExample.CalcManager = Me.UltraCalcManager
        Me.ugExample.DisplayLayout.AllowCardPrinting = Infragistics.Win.UltraWinGrid.AllowCardPrinting.RootBandOnly
        Me.ugExample.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance2.TextHAlignAsString = "Left"
        Me.ugExample.DisplayLayout.CaptionAppearance = Appearance2
        Me.ugExample.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Me.ugExample.DisplayLayout.ColumnChooserEnabled = Infragistics.Win.DefaultableBoolean.[True]
        Appearance13.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance13.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance13.BorderColor = System.Drawing.SystemColors.Window
        Me.ugExample.DisplayLayout.GroupByBox.Appearance = Appearance13
        Appearance14.ForeColor = System.Drawing.SystemColors.GrayText
        Me.ugExample.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance14
        Me.ugExample.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance15.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance15.BackColor2 = System.Drawing.SystemColors.Control
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance15.ForeColor = System.Drawing.SystemColors.GrayText
        Me.ugExample.DisplayLayout.GroupByBox.PromptAppearance = Appearance15
        Me.ugExample.DisplayLayout.InterBandSpacing = 8
        Me.ugExample.DisplayLayout.MaxColScrollRegions = 1
        Me.ugExample.DisplayLayout.MaxRowScrollRegions = 1
        Appearance16.BackColor = System.Drawing.SystemColors.Window
        Appearance16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ugExample.DisplayLayout.Override.ActiveCellAppearance = Appearance16
        Appearance18.BackColor = System.Drawing.SystemColors.Highlight
        Appearance18.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.ugExample.DisplayLayout.Override.ActiveRowAppearance = Appearance18
        Me.ugExample.DisplayLayout.Override.AllowGroupBy = Infragistics.Win.DefaultableBoolean.[True]
        Me.ugExample.DisplayLayout.Override.AllowMultiCellOperations = CType(2, Infragistics.Win.UltraWinGrid.AllowMultiCellOperation)
        Me.ugExample.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
        Me.ugExample.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Solid
        Me.ugExample.DisplayLayout.Override.BorderStyleSpecialRowSeparator = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance6.BackColor = System.Drawing.SystemColors.Window
        Me.ugExample.DisplayLayout.Override.CardAreaAppearance = Appearance6
        Appearance7.BorderColor = System.Drawing.Color.Black
        Appearance7.TextTrimming = CType(3, Infragistics.Win.TextTrimming)
        Me.ugExample.DisplayLayout.Override.CellAppearance = Appearance7
        Me.ugExample.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.ugExample.DisplayLayout.Override.CellPadding = 0
        Me.ugExample.DisplayLayout.Override.ColumnSizingArea = Infragistics.Win.UltraWinGrid.ColumnSizingArea.EntireColumn
        Me.ugExample.DisplayLayout.Override.GroupByColumnsHidden = Infragistics.Win.DefaultableBoolean.[False]
        Appearance8.BackColor = System.Drawing.SystemColors.Control
        Appearance8.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance8.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance8.BorderColor = System.Drawing.SystemColors.Window
        Me.ugExample.DisplayLayout.Override.GroupByRowAppearance = Appearance8
        Appearance9.TextHAlignAsString = "Left"
        Me.ugExample.DisplayLayout.Override.HeaderAppearance = Appearance9
        Me.ugExample.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Appearance10.BackColor = System.Drawing.SystemColors.Window
        Appearance10.BorderColor = System.Drawing.Color.Black
        Me.ugExample.DisplayLayout.Override.RowAppearance = Appearance10
        Me.ugExample.DisplayLayout.Override.RowFilterMode = Infragistics.Win.UltraWinGrid.RowFilterMode.AllRowsInBand
        Appearance11.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance11.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.ugExample.DisplayLayout.Override.RowSelectorHeaderAppearance = Appearance11
        Me.ugExample.DisplayLayout.Override.RowSelectorHeaderStyle = CType(3, Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle)
        Me.ugExample.DisplayLayout.Override.RowSelectorNumberStyle = CType(4, Infragistics.Win.UltraWinGrid.RowSelectorNumberStyle)
        Me.ugExample.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Me.ugExample.DisplayLayout.Override.RowSelectorStyle = CType(4, Infragistics.Win.HeaderStyle)
        Me.ugExample.DisplayLayout.Override.SpecialRowSeparator = CType(60, Infragistics.Win.UltraWinGrid.SpecialRowSeparator)
        Appearance12.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ugExample.DisplayLayout.Override.SpecialRowSeparatorAppearance = Appearance12
        Me.ugExample.DisplayLayout.Override.SpecialRowSeparatorHeight = 5
        Me.ugExample.DisplayLayout.Override.SummaryDisplayArea = CType(48, Infragistics.Win.UltraWinGrid.SummaryDisplayAreas)
        Me.ugExample.DisplayLayout.Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance17.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ugExample.DisplayLayout.Override.TemplateAddRowAppearance = Appearance17
        Me.ugExample.DisplayLayout.RowConnectorStyle = CType(5, Infragistics.Win.UltraWinGrid.RowConnectorStyle)
        Me.ugExample.DisplayLayout.ScrollBounds = CType(0, Infragistics.Win.UltraWinGrid.ScrollBounds)
        Me.ugExample.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.ugExample.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.ugExample.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ugExample.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ugExample.Layouts.Add(UltraGridLayout3)
        Me.ugExample.Location = New System.Drawing.Point(0, 0)
        Me.ugExample.Margin = New System.Windows.Forms.Padding(0)
        Me.ugExample.Name = "ugExample"
        Me.ugExample.Size = New System.Drawing.Size(1247, 535)
        Me.ugExample.TabIndex = 1
        Me.ugExample.TextRenderingMode = CType(2, Infragistics.Win.TextRenderingMode)
        '
        'UltraCalcManager
        '
        Me.UltraCalcManager.CalcFrequency = CType(1, Infragistics.Win.UltraWinCalcManager.CalcFrequency)
        Me.UltraCalcManager.ContainingControl = Me
        '
        'ViewMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1247, 535)
        Me.Controls.Add(Me.ugExample)
        Me.Name = "ViewMain"
        Me.Text = "ViewMain"
        CType(Me.ugExample, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraCalcManager, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraGridExcelExporter1 As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
    Friend WithEvents ugExample As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents UltraCalcManager As Infragistics.Win.UltraWinCalcManager.UltraCalcManager

End Class
