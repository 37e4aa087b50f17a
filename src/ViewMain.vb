' Builds an in-memory parent/child data set, binds it to an Infragistics grid, and adds sum
' summaries to both bands. The load handler calls InitDataSource first, because the band and
' column lookups that follow only exist after binding.
Imports Infragistics.Win.UltraWinGrid

Public Class ViewMain
    Private Sub ViewMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ugExample.CalcManager = UltraCalcManager
        Me.InitDataSource()

        ugExample.DisplayLayout.Override.AllowAddNew = AllowAddNew.FixedAddRowOnTop

        ' Band 0 is table1; band 1 is the child band for table2, which the grid shows because of
        ' the relation added in InitDataSource.
        ugExample.DisplayLayout.Bands(0).Summaries.Add(SummaryType.Sum, ugExample.DisplayLayout.Bands(0).Columns("id"))
        ugExample.DisplayLayout.Bands(0).Summaries.Add(SummaryType.Sum, ugExample.DisplayLayout.Bands(0).Columns("price"))

        ugExample.DisplayLayout.Bands(1).Summaries.Add(SummaryType.Sum, ugExample.DisplayLayout.Bands(1).Columns("parent_id"))


    End Sub

    Private Sub InitDataSource()

        'NOT TO BE CHANGED

        Dim ds = New DataSet()

        Dim dt1 = ds.Tables.Add("table1")
        Dim dt2 = ds.Tables.Add("table2")
        Dim bs = New BindingSource(ds, "table1")

        ' AutoIncrement starts at 0 with step 1, so the three rows passed Nothing below get ids 0,
        ' 1 and 2.
        dt1.Columns.Add("id", GetType(Integer)).AutoIncrement = True
        dt1.Columns.Add("Name", GetType(String))
        dt1.Columns.Add("Quantity", GetType(Integer))
        dt1.Columns.Add("Price", GetType(Double))
        dt1.Columns.Add("Date", GetType(DateTime))

        dt2.Columns.Add("id", GetType(Integer)).AutoIncrement = True
        dt2.Columns.Add("parent_id", GetType(Integer))
        dt2.Columns.Add("value", GetType(String))

        dt1.Rows.Add(Nothing, "Beverage", 50, 10.2, New DateTime(2008, 4, 22))
        dt1.Rows.Add(Nothing, "Appliances", 5, 90, New DateTime(2012, 5, 10))
        dt1.Rows.Add(Nothing, "FastFood", 20, 32, New DateTime(2005, 10, 5))

        ' Parent ids 1 and 2 match the Appliances and FastFood rows, so Beverage (id 0) gets no
        ' children.
        dt2.Rows.Add(Nothing, 1, "something")
        dt2.Rows.Add(Nothing, 1, "special")
        dt2.Rows.Add(Nothing, 2, "happend")

        ' Adding the relation checks existing rows, so it would throw if any parent_id had no
        ' matching table1 id.
        ds.Relations.Add(dt1.Columns(0), dt2.Columns(1))

        ugExample.DataSource = bs

    End Sub

End Class
