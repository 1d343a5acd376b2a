' Typed report class for CrysAccAnnual.rpt (the .rpt file is absent).
Imports CrystalDecisions.CrystalReports.Engine

Public Class CrysAccAnnual
    Inherits ReportClass

    Public Overrides ReadOnly Property ResourceName() As String
        Get
            Return "CrysAccAnnual.rpt"
        End Get
    End Property
End Class
