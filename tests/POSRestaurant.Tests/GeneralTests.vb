Imports POS_Restaurant

Public Class GeneralTests
    <Fact>
    Public Sub ChgDate_TurnsThaiDateIntoSqlText()
        Dim gen As New General
        Assert.Equal("2024-03-05 15:05:00", gen.ChgDate("5/3/2567 3:05:00 PM", 0))
        Assert.Equal("2024-03-05", gen.ChgDate("05/03/2567", 0))
        Assert.Equal("20240305", gen.ChgDate("5/3/2567 0:10:00", 2))
    End Sub
End Class
