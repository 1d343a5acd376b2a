' Typed report class for CrystalSale2.rpt (the .rpt file is absent).
Imports CrystalDecisions.CrystalReports.Engine

Public Class CrystalSale2
    Inherits ReportClass

    Public Overrides ReadOnly Property ResourceName() As String
        Get
            Return "CrystalSale2.rpt"
        End Get
    End Property
End Class
