' Typed report class for CrysBestSeller.rpt (the .rpt file is absent).
Imports CrystalDecisions.CrystalReports.Engine

Public Class CrysBestSeller
    Inherits ReportClass

    Public Overrides ReadOnly Property ResourceName() As String
        Get
            Return "CrysBestSeller.rpt"
        End Get
    End Property
End Class
