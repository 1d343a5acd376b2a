' Stand-in for the Crystal Reports engine: a report keeps only the table it was given, for
' CrystalReportViewer to show. The typed reports derive from ReportClass.
Imports System.ComponentModel

Namespace CrystalDecisions.CrystalReports.Engine
    Public Class ReportDocument
        Inherits Component

        Friend Table As DataTable

        Public Sub SetDataSource(ByVal dataTable As DataTable)
            Table = dataTable
        End Sub

        Public Sub SetDataSource(ByVal dataSet As DataSet)
            Table = dataSet.Tables(0)
        End Sub

        Public Sub Close()
            Table = Nothing
        End Sub
    End Class

    Public MustInherit Class ReportClass
        Inherits ReportDocument

        Public MustOverride ReadOnly Property ResourceName() As String
    End Class
End Namespace
