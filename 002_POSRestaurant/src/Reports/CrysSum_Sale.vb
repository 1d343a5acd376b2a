' Typed report class for CrysSum_Sale.rpt (the .rpt file is absent).
Imports CrystalDecisions.CrystalReports.Engine

Public Class CrysSum_Sale
    Inherits ReportClass

    Public Overrides ReadOnly Property ResourceName() As String
        Get
            Return "CrysSum_Sale.rpt"
        End Get
    End Property
End Class
