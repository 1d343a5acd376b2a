' Typed report class for CrystalSale3.rpt (the .rpt file is absent).
Imports CrystalDecisions.CrystalReports.Engine

Public Class CrystalSale3
    Inherits ReportClass

    Public Overrides ReadOnly Property ResourceName() As String
        Get
            Return "CrystalSale3.rpt"
        End Get
    End Property
End Class
