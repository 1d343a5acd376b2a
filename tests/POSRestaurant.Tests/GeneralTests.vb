Imports POS_Restaurant

Public Class GeneralTests
    <Fact>
    Public Sub ChgDate_TurnsThaiDateIntoSqlText()
        Dim gen As New General
        ' ChgDate reads day/month/Buddhist-era text: 2567 − 543 gives 2024, and 3:05 PM becomes
        ' 15:05. Mode 0 gives SQL date-time text, or the date alone when no time is given. Mode 2
        ' gives compact yyyyMMdd without the time.
        Assert.Equal("2024-03-05 15:05:00", gen.ChgDate("5/3/2567 3:05:00 PM", 0))
        Assert.Equal("2024-03-05", gen.ChgDate("05/03/2567", 0))
        Assert.Equal("20240305", gen.ChgDate("5/3/2567 0:10:00", 2))
    End Sub

    <Fact>
    Public Sub DecimalDivision_ReadsEveryRow()
        ' 0.01 / 2 must come back as 0.005, so every row's decimal quotient is read in full.
        Pos.Query("pos_admin", "insert into Inventory (item_id, Real_Qty) values (1, 100), (2, 0.01), (3, 3.5)")
        Dim dt As DataTable = Pos.Query("pos_admin", "select Real_Qty/2 from Inventory order by item_id")
        Assert.Equal({50D, 0.005D, 1.75D}, dt.Rows.Cast(Of DataRow)().Select(Function(r) CDec(r(0))))
    End Sub
End Class
