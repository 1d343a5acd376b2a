' Typed report class for CrysAccMonth.rpt (the .rpt file is absent).
Imports CrystalDecisions.CrystalReports.Engine

Public Class CrysAccMonth
    Inherits ReportClass

    Public Overrides ReadOnly Property ResourceName() As String
        Get
            Return "CrysAccMonth.rpt"
        End Get
    End Property
End Class
