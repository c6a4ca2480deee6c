''' <summary>
''' BUSINESS_PROCESSTableAdapter over its settings' connection string, which this project's app.config
''' points at the SQL Server stand-in that the tests start. Each test works on its own seeded row.
''' </summary>
Public Class BusinessProcessAdapter
    Private ReadOnly Adapter As New BUSINESS_PROCESSTableAdapter()

    Shared Sub New()
        Dim port As String = New SqlClient.SqlConnectionStringBuilder(MySettings.Default.TotalAgility71ConnectionString).DataSource.Split(","c)(1)
        Dim server As New Threading.Thread(Sub() SqlServer.SqlServer.Main({port})) With {.IsBackground = True}
        server.Start()
        Threading.Thread.Sleep(1000)
    End Sub

    Private Function Row(ByVal table As DataTable, ByVal name As String) As DataRow
        ' SingleOrDefault gives Nothing when no row has the name and throws when more than one has
        ' it.
        Return table.Select("PROCESS_NAME = '" & name & "'").SingleOrDefault()
    End Function

    <Fact>
    Public Sub GetDataReturnsTheSeededRowsNewestFirst()
        Dim table As TotalAgility71DataSet1.BUSINESS_PROCESSDataTable = Adapter.GetData()
        Dim dates As Date() = table.Rows.Cast(Of DataRow)().Select(Function(process) CDate(process("CREATION_DATE"))).ToArray()
        Assert.Equal(dates.OrderByDescending(Function(moment) moment), dates)
        Dim newest As DataRow = table.Rows(0)
        Assert.Equal(New Object() {"Invoice approval", 2.5D, New Date(2026, 11, 20, 14, 5, 0), 3S}, {newest("PROCESS_NAME"), newest("VERSION"), newest("CREATION_DATE"), newest("PROCESS_TYPE")})
        Assert.Equal(16, CType(newest("CREATOR"), Byte()).Length)
    End Sub

    <Fact>
    Public Sub UpdateOfAChangedRowWritesIt()
        Dim table As New TotalAgility71DataSet1.BUSINESS_PROCESSDataTable()
        Adapter.Fill(table)
        Row(table, "Supplier onboarding")("PROCESS_NAME") = "Supplier onboarding v2"
        ' Update returns the rows the generated UPDATE changed; 1 means its WHERE on the row's
        ' original values matched exactly one row.
        Assert.Equal(1, Adapter.Update(table))
        Assert.NotNull(Row(Adapter.GetData(), "Supplier onboarding v2"))
    End Sub

    <Fact>
    Public Sub DeleteByOriginalValuesRemovesTheRow()
        Dim process As DataRow = Row(Adapter.GetData(), "Claims intake")
        Assert.Equal(1, Adapter.Delete(process("PROCESS_ID"), process("VERSION"), process("CREATION_DATE"), process("CREATOR"), process("PROCESS_NAME"), process("PROCESS_TYPE")))
        Assert.Null(Row(Adapter.GetData(), "Claims intake"))
    End Sub

    <Fact>
    Public Sub UpdateOfAStaleRowRaisesDBConcurrencyException()
        Dim table As New TotalAgility71DataSet1.BUSINESS_PROCESSDataTable()
        Adapter.Fill(table)
        Dim process As DataRow = Row(table, "Mailroom sorting")
        ' This direct update moves CREATION_DATE back a day in the database, so the filled row's
        ' original values no longer match and the following Update(table) changes 0 rows, which
        ' the adapter reports as DBConcurrencyException.
        Assert.Equal(1, Adapter.Update(CDate(process("CREATION_DATE")).AddDays(-1), process("CREATOR"), "Mailroom sorting", process("PROCESS_TYPE"), process("PROCESS_ID"), process("VERSION"), process("CREATION_DATE"), process("CREATOR"), process("PROCESS_NAME"), process("PROCESS_TYPE")))
        process("PROCESS_TYPE") = 5S
        Assert.Throws(Of DBConcurrencyException)(Function() Adapter.Update(table))
    End Sub

    <Fact>
    Public Sub DeleteWithNoProcessIdThrowsArgumentNullException()
        ' A missing PROCESS_ID is rejected by the adapter itself with ArgumentNullException.
        Assert.Throws(Of ArgumentNullException)(Function() Adapter.Delete(Nothing, 1D, Now, {1}, "Invoice approval", 1S))
    End Sub
End Class
