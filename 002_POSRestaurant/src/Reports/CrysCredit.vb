' Typed report class for CrysCredit.rpt (the .rpt file is absent).
Imports CrystalDecisions.CrystalReports.Engine

Public Class CrysCredit
    Inherits ReportClass

    Public Overrides ReadOnly Property ResourceName() As String
        Get
            Return "CrysCredit.rpt"
        End Get
    End Property
End Class
