' Typed report class for CrystalSale_currenttime.rpt (the .rpt file is absent).
Imports CrystalDecisions.CrystalReports.Engine

Public Class CrystalSale_currenttime
    Inherits ReportClass

    Public Overrides ReadOnly Property ResourceName() As String
        Get
            Return "CrystalSale_currenttime.rpt"
        End Get
    End Property
End Class
